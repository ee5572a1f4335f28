''' <summary>
''' Copies files from a local directory to remote hosts through the C$ administrative share,
''' stopping and restarting the service where the operation needs it. do_update chooses the hosts
''' and credentials, impersonates, and calls update_operation for each host. update_operation builds
''' paths from form fields and calls operate_service and the copy helpers. With multiple set, each
''' checked server row supplies its own host, user, domain and password in cells 1 to 4, and
''' impersonation is started and undone per row. Otherwise the form's credential fields and
''' single-host combo are used. A host's copy errors are caught inside update_operation, so the loop
''' keeps going.
''' </summary>
Module update
    '********************************************************
#Region "M Update_all "
    Public Sub do_update(ByVal operation As Integer, ByVal multiple As Boolean)
        Dim i As Integer
        Dim servername As String
        Dim context As New NewUserContext
        ' Last row index, used both as the loop bound and as the progress bar maximum.
        Dim limax As Integer = formMain.DataGridViewServers.RowCount - 1

        Try
            If multiple = True Then

                formMain.progress1.Minimum = 0
                formMain.progress1.Maximum = limax
                formMain.progress1.Step = 1
                formMain.progress1.Visible = True
                formMain.lblprogress1.Visible = True
                If formMain.DataGridViewServers.RowCount <> 0 Then
                    For i = 0 To limax
                        formMain.progress1.Value = i
                        If CBool(formMain.DataGridViewServers.Rows(i).Cells(0).Value) = True Then
                            servername = formMain.DataGridViewServers.Rows(i).Cells(1).Value.ToString
                            context.Username = formMain.DataGridViewServers.Rows(i).Cells(2).Value.ToString
                            context.Domainname = formMain.DataGridViewServers.Rows(i).Cells(3).Value.ToString
                            context.Password = formMain.DataGridViewServers.Rows(i).Cells(4).Value.ToString
                            context.activate()
                            formMain.lblprogress1.Text = "Working on server " & servername
                            update_operation(operation, servername)
                            ' Undone before the next row, so the thread reverts and this row's
                            ' token is closed before activate logs on with the next row's
                            ' credentials.
                            context.deactivate()
                        End If

                    Next
                End If
            Else
                context.Username = formMain.txtUsername.Text
                context.Domainname = formMain.txtDomain.Text
                context.Password = formMain.txtPassword.Text
                context.activate()
                update_operation(operation, formMain.comboSingleHost.Text.ToString)
            End If
            ' In multiple mode the last row has already been deactivated, so this call finds both
            ' fields cleared and does nothing.
            context.deactivate()
        Catch ex As Exception
            MsgBox("DO_SERVICE failed Error : " & ex.Message.ToString)
            Log.writeLog("DO_SERVICE failed Error : " & ex.Message.ToString)
        End Try
        formMain.progress1.Visible = False
        formMain.lblprogress1.Visible = False
    End Sub
#End Region

#Region "M update_operation"
    ''' <summary>
    ''' Operation codes: 1 copies the whole local directory recursively while the service is
    ''' stopped; 2 copies the file named in txtCfgFile from the local bin folder to the remote bin
    ''' folder; 3 copies every file from the local plugins folder; 4 stops the service, copies the
    ''' file named in txtServiceFilename, and restarts it. Any other value does nothing.
    ''' </summary>
    Private Sub update_operation(ByVal operation As Integer, ByVal host As String)
        Dim myPlugInsPath As String
        Dim localNagiosDir As String
        Dim localSourcePath As String
        Dim remoteTargetPath As String
        Dim remoteNagiosPath As String

        localNagiosDir = formMain.txtLocalNagiosDir.Text.ToString

        ' Despite its name, this is a local path: for a local directory C:\N it becomes C:\N\bin\.
        remoteNagiosPath = localNagiosDir & "\bin\"
        myPlugInsPath = localNagiosDir & "\plugins\"
        Try
            Select Case operation
                Case 1 ' read customized directory and copy
                    localSourcePath = localNagiosDir
                    ' txtPath is appended directly after C$, so it needs a leading backslash: host
                    ' srv1 with \Agent gives \\srv1\C$\Agent.
                    remoteTargetPath = "\\" & host & "\C$" & formMain.txtPath.Text.ToString
                    operate_service("STOP", formMain.txtServiceName.Text.ToString, host, False)
                    Try
                        RecursiveCopyFiles(localSourcePath, remoteTargetPath, True, True)
                    Finally
                        operate_service("START", formMain.txtServiceName.Text.ToString, host, False)
                    End Try
                Case 2
                    localSourcePath = remoteNagiosPath & formMain.txtCfgFile.Text.ToString
                    remoteTargetPath = "\\" & host & "\C$" & formMain.txtPath.Text.ToString & "\bin\" & formMain.txtCfgFile.Text.ToString
                    copyFile(localSourcePath, remoteTargetPath, True)
                Case 3
                    localSourcePath = myPlugInsPath
                    remoteTargetPath = "\\" & host & "\C$" & formMain.txtPath.Text.ToString & "\plugins"
                    copyAllFiles(localSourcePath, remoteTargetPath, True)

                Case 4
                    ' operate_service catches and logs its own errors, so the copy goes ahead even
                    ' if the stop failed.
                    operate_service("STOP", formMain.txtServiceName.Text, host, False)
                    localSourcePath = remoteNagiosPath & formMain.txtServiceFilename.Text.ToString
                    remoteTargetPath = "\\" & host & "\C$" & formMain.txtPath.Text.ToString & "\bin\" & formMain.txtServiceFilename.Text.ToString
                    copyFile(localSourcePath, remoteTargetPath, True)
                    operate_service("START", formMain.txtServiceName.Text, host, False)
            End Select

        Catch ex As Exception
            MsgBox("Update operation error : " & ex.Message.ToString)
            Log.writeLog("Update operation error : " & ex.Message.ToString)
        End Try
    End Sub
#End Region
End Module
