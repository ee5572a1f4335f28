' Starts, stops or queries a Windows service on one or more hosts while impersonating the domain
' account typed into the main form. do_service copies the form's credentials into a NewUserContext
' and activates it. It then calls operate_service either for each ticked row of the server grid or
' for the single host in the combo box. Its Finally block deactivates the context whenever
' activation succeeded. operate_service resolves the host through DNS, performs the operation and
' returns the resulting status name, or "Error" when anything fails.
Imports System.ServiceProcess
Imports System.Net.Dns

Module serviceoperations
    Public Function operate_service(ByVal operation As String, ByVal svcname As String, ByVal machine As String, ByVal showmsg As Boolean) As String

        ' An operation word other than START, STOP or STATUS matches no Case, so "Error" is
        ' returned for it as well.
        Dim ret As String = "Error"
        Dim sc As New ServiceController()

        Try

            ' The machine is addressed by its DNS host name, and a name that cannot be resolved
            ' throws into the Catch.
            sc.MachineName = GetHostEntry(machine).HostName
            sc.ServiceName = svcname

            Select Case UCase(operation)
                Case "START"
                    sc.Start()
                    ' A service that has not reached the state after 30 seconds ends in the catch.
                    sc.WaitForStatus(ServiceControllerStatus.Running, New TimeSpan(0, 0, 30))
                    ret = sc.Status.ToString
                Case "STOP"
                    sc.Stop()
                    ' If the service is not Stopped within 30 seconds, WaitForStatus throws, the
                    ' Catch logs it, and ret stays "Error".
                    sc.WaitForStatus(ServiceControllerStatus.Stopped, New TimeSpan(0, 0, 30))
                    ret = sc.Status.ToString
                Case "STATUS"
                    ret = sc.Status.ToString
            End Select

            ' Only the single-host path passes True, so the grid loop never shows this box.
            If showmsg And UCase(operation) <> "STATUS" Then
                MsgBox(operation & "service " & svcname & " on " & machine)
            End If

            writeLog(operation & ": " & svcname & " on " & machine, False)

        Catch ex As Exception
            writeLog("operate_service (" & operation & ") failed! Host : " & sc.MachineName & " Service    : " & sc.ServiceName & " Error        : " & ex.Message.ToString, True)
        End Try
        ' Placed after the Try block so the controller is disposed on both success and failure.
        sc.Dispose()
        Return ret
    End Function

    Public Function do_service(ByVal operation As String, ByVal multiple As Boolean) As String
        Dim hname As String
        Dim lastrow As Integer
        Dim stat As String = ""
        Dim i As Integer
        Dim newUser As New NewUserContext

        ' For an empty grid this is -1, but the RowCount check below skips the loop in that case
        ' anyway.
        lastrow = formMain.DataGridViewServers.RowCount - 1

        Try

            newUser.Username = formMain.txtUsername.Text
            newUser.Domainname = formMain.txtDomain.Text
            newUser.Password = formMain.txtPassword.Text
            newUser.activate()

            If newUser.activated Then

                If multiple Then

                    If formMain.DataGridViewServers.RowCount <> 0 Then
                        For i = 0 To lastrow
                            ' Column 0 is the tick box, and its value is converted to Boolean, so
                            ' an empty cell counts as unticked.
                            If formMain.DataGridViewServers.Rows(i).Cells(0).Value Then
                                hname = formMain.DataGridViewServers.Rows(i).Cells(1).Value.ToString
                                formMain.lblStatus.Text = operation & " service on server " & hname
                                ' stat is overwritten for each host, so the result is the status
                                ' of the last ticked host, or "" if none is ticked.
                                stat = operate_service(operation, formMain.txtServiceName.Text, hname, False)
                            End If
                        Next
                    End If
                Else
                    stat = operate_service(operation, formMain.txtServiceName.Text, formMain.comboSingleHost.Text, True)
                End If

            End If

        Catch ex As Exception
            writeLog("do_service failed! Error : " & ex.Message.ToString, True)
        Finally
            ' deactivate is called only after a successful logon, so its Undo has a context to
            ' reverse.
            If newUser.activated Then newUser.deactivate()
        End Try

        Return stat

    End Function

End Module
