''' <summary>
''' Answers the modal dialogs that a job opens, one answer a dialog in the order given, from a
''' timer on the UI thread, as a user would. A dialog beyond the answers is closed with its first
''' button and counted in Unexpected.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 50}
    Public Unexpected As Integer

    Public Sub New(ByVal ParamArray answerList() As Action(Of Form))
        For Each answer As Action(Of Form) In answerList
            answers.Enqueue(answer)
        Next
        ticker.Start()
    End Sub

    Public ReadOnly Property Left() As Integer
        Get
            Return answers.Count
        End Get
    End Property

    ''' <summary>Clicks the dialog's button with this text (Yes, No, Cancel, OK).</summary>
    Public Shared Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(dialog) FindButton(dialog, text).PerformClick()
    End Function

    ''' <summary>Types the path into a file dialog and presses Open or Save.</summary>
    Public Shared Function Choose(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>Selects the folder shown under this name, at the top or one level down, and presses OK.</summary>
    Public Shared Function Folder(ByVal name As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim tree As TreeView = dialog.Controls.OfType(Of TreeView)().First()
                   Dim nodes As IEnumerable(Of TreeNode) = tree.Nodes.Cast(Of TreeNode)()
                   tree.SelectedNode = nodes.Concat(nodes.SelectMany(Function(node) node.Nodes.Cast(Of TreeNode)())).First(Function(node) node.Text = name)
                   FindButton(dialog, "OK").PerformClick()
               End Sub
    End Function

    Private Shared Function FindButton(ByVal dialog As Form, ByVal text As String) As Button
        Return dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = text)
    End Function

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If dialog.Modal AndAlso dialog.Visible AndAlso handled.Add(dialog) Then
                If answers.Count > 0 Then
                    answers.Dequeue()(dialog)
                Else
                    Unexpected += 1
                    dialog.Controls.OfType(Of Button)().First().PerformClick()
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Stop()
    End Sub
End Class
