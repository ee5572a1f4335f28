''' <summary>
''' Deletes a file from disk, optionally after a Yes/No message box confirmation.
''' </summary>
Module fileoperations
    Public Function DeleteFile(ByVal filename As String, ByVal ask As Boolean) As Boolean
        Dim answer As MsgBoxResult
        If ask = True Then
            answer = MsgBox("Really delete file : " & filename, MsgBoxStyle.YesNo)
        End If
        ' A skipped prompt or a Yes proceeds; a No answer or a missing file falls through and
        ' returns the default False.
        If ask = False OrElse answer = MsgBoxResult.Yes Then
            If IO.File.Exists(filename) Then
                IO.File.Delete(filename)
                Return True
            End If
        End If
    End Function
    Public Function DeleteMultipleFiles() As Integer

    End Function
End Module
