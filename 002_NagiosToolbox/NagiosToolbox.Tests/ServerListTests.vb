Imports System.IO
Imports Xunit

''' <summary>The Servers tab: rows, the server list file and the grid's context menu.</summary>
Public Class ServerListTests
    Inherits WindowTest

    ''' <summary>
    ''' The list file lives in the test's local folder.
    ''' </summary>
    Private ReadOnly listFile As String = local & "/servers.txt"

    ''' <summary>
    ''' Selects the Servers tab so that its buttons respond to PerformClick.
    ''' </summary>
    Public Sub New()
        main.tabstripMain.SelectedTab = main.tabServers
    End Sub

    <Fact>
    Public Sub AddDeleteAndClearRows()
        main.btnAddServer.PerformClick()
        main.btnAddServer.PerformClick()
        main.btnAddServer.PerformClick()
        ' Deletes the current row, the second of three, leaving two.
        main.DataGridViewServers.CurrentCell = main.DataGridViewServers.Rows(1).Cells(1)
        main.btnDeleteServer.PerformClick()
        Assert.Equal(2, main.DataGridViewServers.RowCount)
        main.btnClearServers.PerformClick()
        Assert.Equal(0, main.DataGridViewServers.RowCount)
        ' Deleting on an empty grid must not throw.
        main.btnDeleteServer.PerformClick()
    End Sub

    <Fact>
    Public Sub SavedListIsReadBackClearedAppendedOrNotAtAll()
        main.DataGridViewServers.Rows.Add(True, "srv1", "admin", "DOMAIN", "pw1")
        main.DataGridViewServers.Rows.Add(False, "srv2", "admin", "DOMAIN", "pw2")
        Using New Dialogs(Dialogs.Choose(listFile))
            main.btnWriteListfile.PerformClick()
        End Using
        ' Each row is saved as one comma-separated line in grid order, with the tick written as
        ' True or False.
        Assert.Equal({"True,srv1,admin,DOMAIN,pw1", "False,srv2,admin,DOMAIN,pw2"}, File.ReadAllLines(listFile))

        ' With rows present the program first asks whether to replace them: Yes replaces the rows
        ' (two stay two); No below appends (two become four, srv2 last).
        Using New Dialogs(Dialogs.Press("Yes"), Dialogs.Choose(listFile))
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(2, main.DataGridViewServers.RowCount)
        Using New Dialogs(Dialogs.Press("No"), Dialogs.Choose(listFile))
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(4, main.DataGridViewServers.RowCount)
        Assert.Equal("srv2", main.DataGridViewServers.Rows(3).Cells(1).Value)
        ' Cancel at the first question ends the open with no file dialog, so nothing is left
        ' unanswered.
        Dim cancelled As New Dialogs(Dialogs.Press("Cancel"))
        Using cancelled
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(0, cancelled.Unexpected)
        Assert.Equal(4, main.DataGridViewServers.RowCount)
        ' Yes followed by Cancel in the file dialog leaves the grid as it was.
        Using New Dialogs(Dialogs.Press("Yes"), Dialogs.Press("Cancel"))
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(4, main.DataGridViewServers.RowCount)
    End Sub

    <Fact>
    Public Sub AnAddedRowWithOnlyANameIsSavedAndReadBackTicksAsBooleans()
        main.btnAddServer.PerformClick()
        main.DataGridViewServers.Rows(0).Cells(1).Value = "srv1"
        main.DataGridViewServers.Rows.Add(True, "srv2")
        Using New Dialogs(Dialogs.Choose(listFile))
            main.btnWriteListfile.PerformClick()
        End Using
        ' Empty cells are saved as empty fields, and the new row's unset tick is saved as False.
        Assert.Equal({"False,srv1,,,", "True,srv2,,,"}, File.ReadAllLines(listFile))
        Using New Dialogs(Dialogs.Press("Yes"), Dialogs.Choose(listFile))
            main.btnOpenServerList.PerformClick()
        End Using
        ' Read back, the ticks are Boolean values, not the text "True" or "False".
        Assert.Equal(New Object() {False, True}, main.DataGridViewServers.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value).ToArray())
        Assert.Equal("srv1", main.DataGridViewServers.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub AnEmptyGridIsNotSavedAndAMissingFileIsReported()
        ' Saving an empty grid shows one dialog, answered OK, writes no file and logs the abort.
        Dim refused As New Dialogs(Dialogs.Press("OK"))
        Using refused
            main.btnWriteListfile.PerformClick()
        End Using
        Assert.Equal(0, refused.Left)
        Assert.False(File.Exists(listFile))
        Assert.True(Logged("Server list is empty. Saving file aborted"))

        ' A Grid bound to the servers grid and pointed at a file that was never written; reading
        ' it shows one dialog and adds no rows.
        Dim servers As New Grid
        servers.UsedGrid = main.DataGridViewServers
        servers.filename = listFile
        Dim reported As New Dialogs(Dialogs.Press("OK"))
        Using reported
            servers.Read()
        End Using
        Assert.Equal(0, reported.Left)
        Assert.Equal(0, main.DataGridViewServers.RowCount)
    End Sub

    <Fact>
    Public Sub ContextMenuSetsTheUseColumnAndInsertsTheAdministrator()
        ' The menu item is clicked first with no rows, where it must not throw.
        main.tsInsertAdmin.PerformClick()
        main.DataGridViewServers.Rows.Add(True, "srv1", "", "", "")
        main.DataGridViewServers.Rows.Add(False, "srv2", "", "", "")
        main.tsToggleAll.PerformClick()
        ' Toggle flips each tick, Set ticks all, Clear unticks all.
        Assert.Equal({False, True}, UseColumn())
        main.tsSetAll.PerformClick()
        Assert.Equal({True, True}, UseColumn())
        main.tsClear.PerformClick()
        Assert.Equal({False, False}, UseColumn())

        main.txtUsername.Text = "administrator"
        main.txtDomain.Text = "DOMAIN"
        main.txtPassword.Text = "secret"
        main.DataGridViewServers.CurrentCell = main.DataGridViewServers.Rows(1).Cells(1)
        ' Copies the user, domain and password boxes into cells 2 to 4 of the current row and
        ' keeps its host name.
        main.tsInsertAdmin.PerformClick()
        Dim row As DataGridViewRow = main.DataGridViewServers.Rows(1)
        Assert.Equal({"srv2", "administrator", "DOMAIN", "secret"}, {row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value, row.Cells(4).Value})
    End Sub

    Private Function UseColumn() As Boolean()
        ' CBool turns each Use cell into a Boolean for the comparison.
        Return main.DataGridViewServers.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CBool(r.Cells(0).Value)).ToArray()
    End Function
End Class
