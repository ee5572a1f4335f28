''' <summary>
''' Records timestamped messages in formMain.lstLog and, when chkWriteLogfile is checked, appends
''' them to the file named in txtLocalLogfile. writeLog is the entry point, and the private helpers
''' do the writing.
''' </summary>
Module logsubs
    Sub writeLog(ByVal text As String, ByVal displaymessage As Boolean)
        Dim date_time As String
        Dim logtxt As String = ""

        date_time = DateTime.Now.ToString

        If displaymessage Then
            If formMain.chkNotifications.Checked Then MsgBox(text)
        End If

        logtxt = date_time & " - " & text
        writeLogText(logtxt)

        If formMain.chkWriteLogfile.Checked Then writeToLogFile(formMain.txtLocalLogfile.Text.ToString, logtxt)
    End Sub

    ''' <summary>
    ''' The file is reopened in append mode for each line. A failure is reported only to the list,
    ''' not back through writeLog.
    ''' </summary>
    Private Sub writeToLogFile(ByVal filename As String, ByVal txt As String)
        Try
            Dim writer As New System.IO.StreamWriter(filename, True)
            writer.WriteLine(txt)
            writer.Close()
        Catch ex As Exception
            writeLogText("Write to logfile failed! Error : " & ex.Message.ToString)
        End Try
    End Sub

    Private Sub writeLogText(ByVal txt As String)
        Try
            formMain.lstLog.Items.Add(txt)
        Catch ex As Exception
            MsgBox("Failed to write to log control : " & ex.Message.ToString)
        End Try
    End Sub
End Module
