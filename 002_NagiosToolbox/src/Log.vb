Module Log
    Public Sub writeLog(ByVal text As String)
        Dim sDate As String = DateTime.Now.ToString
        formMain.lstLog.Items.Add(sDate & " - " & text)
        If formMain.chkWriteLogfile.Checked = True Then
            Try
                IO.File.AppendAllText(formMain.txtLocalLogfile.Text, sDate & " - " & text & vbNewLine)
            Catch ex As Exception
                ' Reports only to the list, not through writeLog, which would try the file again.
                formMain.lstLog.Items.Add("Write to logfile failed! Error : " & ex.Message.ToString)
            End Try
        End If
    End Sub
End Module
