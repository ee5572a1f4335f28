Imports System.IO

Public Class Grid

    Dim dgv As System.Windows.Forms.DataGridView
    Dim fn As String
    Public Property UsedGrid() As DataGridView
        Get
            Return dgv
        End Get
        Set(ByVal value As DataGridView)
            dgv = value
        End Set
    End Property
    Public Property filename()
        Get
            Return fn
        End Get
        Set(ByVal value)
            fn = value
        End Set
    End Property
    Public Sub Read()

        ' This procedure reads data from a comma 
        ' delimited file into fields. Next, it creates a row for the data and 
        ' adds the row to the DataGrid.
        Dim sa(5) As String
        Dim sr As StreamReader
        Try
            If File.Exists(fn) Then
                sr = New StreamReader(fn)
                Do While sr.Peek <> -1
                    ' Fields split on every comma with no quoting, so a value holding a comma
                    ' pushes the line into the old-format branch.
                    sa = sr.ReadLine.Split(",")

                    ' Only five-field lines are kept as they stand; any other line keeps just its
                    ' second field as the key path, and a line without one is skipped.
                    If sa.Length = 5 Then
                        ' The first column must read True or False in any case; anything else
                        ' becomes False.
                        If UCase(sa(0)) <> "TRUE" And UCase(sa(0)) <> "FALSE" Then sa(0) = "FALSE"
                        dgv.Rows.Add(sa(0), sa(1), sa(2), sa(3), sa(4))
                    ElseIf sa.Length > 1 Then
                        ' if an old format use - enabled, xml key path only 
                        dgv.Rows.Add("True", sa(1), "", "", "")
                    End If
                Loop
                sr.Close()
            Else
                MsgBox("File " & fn & " does not exist", MsgBoxStyle.Critical)
            End If
        Catch e As Exception
            writeLog("Grid read failed : " & e.Message.ToString, True)
        Finally
            If Not sr Is Nothing Then sr.Close()
        End Try
    End Sub

    Public Sub Write()

        'This routine writes the contents
        ' of the DataGrid to a comma delimited file
        Dim tempstr, value As String
        Dim cell As Integer
        Try
            ' The file is overwritten, not appended.
            Using writeFile As New StreamWriter(fn)
                For row As Integer = 0 To dgv.Rows.Count - 1
                    tempstr = ""
                    For cell = 0 To 4
                        value = Convert.ToString(dgv.Rows(row).Cells(cell).Value)
                        tempstr = tempstr & value & ","
                    Next
                    ' Drop the trailing comma, so True,a,b,c,d, becomes True,a,b,c,d.
                    tempstr = Left(tempstr, Len(tempstr) - 1)
                    writeFile.WriteLine(tempstr)
                Next
            End Using
        Catch e As Exception
            If formMain.chkNotifications.Checked Then MsgBox("Grid write failed : " & e.Message.ToString)
            writeLog("Grid write failed : " & e.Message.ToString, True)
        End Try

    End Sub

    Public Sub Clear()
        Me.dgv.Rows.Clear()
    End Sub
End Class
