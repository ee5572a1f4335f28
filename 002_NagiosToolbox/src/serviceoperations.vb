Imports System
Imports System.DirectoryServices
Imports System.ServiceProcess
Imports System.Security.Principal

Module serviceoperations

#Region " Sub Operate_Service "
	''' <summary>
	''' Resolves the machine name through DNS to its full host name, then matches the operation
	''' without regard to case. START and STOP wait up to 30 seconds for the target state, and
	''' STATUS shows the current state. Any other value only writes the log entry. Every exception,
	''' including a failed DNS lookup or a wait timeout, is shown and logged rather than thrown, so
	''' batch callers go on to the next host.
	''' </summary>
	Public Sub operate_service(ByVal operation As String, ByVal svcname As String, ByVal machine As String, ByVal showmsg As Boolean)
		Dim svCntrl As New ServiceController

		formMain.Cursor = Cursors.WaitCursor
			Try
				svCntrl.MachineName = System.Net.Dns.GetHostEntry(machine).HostName
				svCntrl.ServiceName = svcname
				Select Case UCase(operation)
					Case "START"
						svCntrl.Start()
						svCntrl.WaitForStatus(ServiceControllerStatus.Running, New TimeSpan(0, 0, 30))
					Case "STOP"
						svCntrl.Stop()
						svCntrl.WaitForStatus(ServiceControllerStatus.Stopped, New TimeSpan(0, 0, 30))
					Case "STATUS"
						MsgBox(svCntrl.Status.ToString)
				End Select
				' STATUS has already shown its own message box, so the confirmation is only for
				' START and STOP.
				If showmsg = True And Not UCase(operation) = "STATUS" Then
					MsgBox(operation & "service " & svcname & " on " & machine)
				End If
				Log.writeLog(operation & ": " & svcname & " on " & machine)
			Catch ex As Exception
				MsgBox("Operation " & operation & "_SERVICE: " & svCntrl.MachineName & vbNewLine & _
						 "Service    : " & svCntrl.ServiceName & vbNewLine & _
						 "Error        : " & ex.Message.ToString)
				Log.writeLog("Operation " & operation & "_SERVICE: " & svCntrl.MachineName & vbNewLine & _
						 "Service    : " & svCntrl.ServiceName & vbNewLine & _
						 "Error        : " & ex.Message.ToString)
			End Try
		' Dispose and the cursor reset sit after the Try, so they run whether or not the operation
		' failed.
		svCntrl.Dispose()

		formMain.Cursor = Cursors.Default
	End Sub
#End Region

#Region " Sub do_Service"
	''' <summary>
	''' Impersonates the credentials typed on the form once for the whole run. With multiple set, it
	''' runs the operation on every server row whose first cell is checked, taking the host from the
	''' second cell. Otherwise it runs it on the single-host combo's text and shows a confirmation.
	''' </summary>
	Public Sub do_service(ByVal operation As String, ByVal multiple As Boolean)

		Dim i As Integer
		Dim servername As String
		Dim context As New NewUserContext
		Dim liMax As Integer = formMain.DataGridViewServers.RowCount - 1

		Try
			context.Username = formMain.txtUsername.Text
			context.Domainname = formMain.txtDomain.Text
			context.Password = formMain.txtPassword.Text

			context.activate()

			If multiple = True Then
				formMain.progress1.Minimum = 0
				' Maximum is the last row index, so with 3 rows the bar reaches 2 when i is 2 on
				' the final row.
				formMain.progress1.Maximum = liMax
				formMain.progress1.Step = 1
				formMain.progress1.Visible = True
				formMain.lblprogress1.Visible = True
				If formMain.DataGridViewServers.RowCount <> 0 Then
					For i = 0 To liMax
						formMain.progress1.Value = i
						If CBool(formMain.DataGridViewServers.Rows(i).Cells(0).Value) = True Then
							servername = formMain.DataGridViewServers.Rows(i).Cells(1).Value.ToString
							formMain.lblprogress1.Text = "Working on server " & servername
							operate_service(operation, formMain.txtServiceName.Text, servername, False)
						End If
					Next
				End If
			Else
				operate_service(operation, formMain.txtServiceName.Text, formMain.comboSingleHost.Text, True)
			End If
		Catch ex As Exception
			MsgBox("DO_SERVICE failed Error : " & ex.Message.ToString)
			Log.writeLog("DO_SERVICE failed Error : " & ex.Message.ToString)
		Finally
			' In the Finally block the impersonation is undone even if activate or the loop threw.
			context.deactivate()
		End Try
		formMain.progress1.Visible = False
		formMain.lblprogress1.Visible = False
	End Sub
#End Region

End Module
