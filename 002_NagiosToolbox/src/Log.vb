Module Log
    Public Sub writeLog(ByVal text As String)
        Dim sDate As String = DateTime.Now.ToString
        formMain.lstLog.Items.Add(sDate & " - " & text)
        If formMain.chkWriteLogfile.Checked = True Then
            IO.File.AppendAllText(formMain.txtLocalLogfile.Text, sDate & " - " & text & vbNewLine)
        End If
    End Sub
End Module
