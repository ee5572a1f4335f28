''' <summary>
''' Loads and saves a DataGridView's rows as comma-separated lines in a text file, five fields per
''' row: a Boolean flag followed by four text values. UsedGrid and filename must be set before Read,
''' Write or Clear, because those methods use the fields directly. Read appends to the rows the grid
''' already holds; it skips lines with fewer than five fields and ignores any fields past the fifth.
''' Write overwrites the file with the first five cells of each row, and a Nothing cell becomes an
''' empty field. Errors go to a message box and Log.writeLog instead of being thrown.
''' </summary>
Public Class Grid

    Dim dgv As DataGridView
    Dim fn As String
    Public Property UsedGrid() As DataGridView
        Get
            Return dgv
        End Get
        Set(ByVal Value As DataGridView)
            dgv = Value
        End Set
    End Property
    Public Property filename() As Object
        Get
            Return fn
        End Get
        Set(ByVal Value As Object)
            fn = Value
        End Set
    End Property
    Public Sub Read()
        'Einlesen der Datei
        Dim s(5) As String
        Dim objReader As IO.StreamReader
        Try
            If System.IO.File.Exists(fn) Then
                objReader = New IO.StreamReader(fn)
                Do While objReader.Peek() <> -1
                    s = objReader.ReadLine.Split(CChar(","))
                    If s.Length < 5 Then Continue Do
                    dgv.Rows.Add(CBool(s(0)), s(1), s(2), s(3), s(4))
                Loop
                objReader.Close()
            Else
                MsgBox("File " & fn & " does not exist", MsgBoxStyle.Critical)
            End If

        Catch ex As Exception

            MsgBox("GRID read : " & ex.Message.ToString)
            Log.writeLog("GRID read : " & ex.Message.ToString)
        Finally
            If Not objReader Is Nothing Then objReader.Close()
        End Try

    End Sub

    Public Sub Write()
        Try
            Dim line As String
            Dim entry As String
            Using objWriter As New System.IO.StreamWriter(fn)
                For j = 0 To dgv.Rows.Count - 1 'Zeilen
                    line = ""
                    For i = 0 To 4 ' zu übertragende Spalten
                        entry = Convert.ToString(dgv.Rows(j).Cells(i).Value)
                        line = line & entry & ","
                    Next
                    line = Left(line, Len(line) - 1)
                    objWriter.WriteLine(line)
                Next
            End Using
        Catch ex As Exception
            MsgBox("GRID write : " & ex.Message.ToString)
            Log.writeLog("GRID write : " & ex.Message.ToString)
        End Try
    End Sub
    Public Sub Clear()
        dgv.Rows.Clear()
    End Sub
End Class
