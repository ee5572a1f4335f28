''' <summary>
''' Stamps a message with the current time, adds it to the main form's log list and, when file
''' logging is checked, appends it to the file named on the form. A message box shows it only when
''' both the caller and the form's notification setting ask for one.
''' </summary>
Module Log

    Public Sub writeLog(ByVal text As String, ByVal displaymessage As Boolean)
        Dim timestr As String
        Dim tmptext As String = ""
        timestr = Date.Now.ToString
        If displaymessage Then
            If formMain.chkNotifications.Checked Then MsgBox(text)
        End If
        tmptext = timestr & " - " & text
        writeLogText(tmptext)
        If formMain.chkWriteLogfile.Checked Then writeToLogFile(formMain.txtLocalLogfile.Text.ToString, tmptext)

    End Sub

    Private Sub writeToLogFile(ByVal filename As String, ByVal txt As String)
        Try
            ' True opens the file in append mode, creating it if absent.
            Dim fs As New System.IO.StreamWriter(filename, True)
            fs.WriteLine(txt)
            fs.Close()
        Catch ex As Exception
            ' Calling writeLogText rather than writeLog keeps a failing file write from retrying
            ' the file.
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
