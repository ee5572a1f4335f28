Imports System.IO
Imports Xunit

''' <summary>The Servers tab: rows, the server list file, the column menus and Get IPs.</summary>
Public Class ServersTabTests
    Inherits WindowTest

    Private ReadOnly listFile As String = local & "/servers.txt"

    Public Sub New()
        main.tabstripMain.SelectedTab = main.tabServers
    End Sub

    ''' <summary>
    ''' Returns one column's cell values across all rows.
    ''' </summary>
    Private Function Column(ByVal index As Integer) As Object()
        Return main.DataGridViewServers.Rows.Cast(Of DataGridViewRow)().Select(Function(row) row.Cells(index).Value).ToArray()
    End Function

    ''' <summary>
    ''' Returns a row's first six cells, from use through password, leaving out the IP and status
    ''' columns.
    ''' </summary>
    Private Function Row(ByVal index As Integer) As Object()
        Return Enumerable.Range(0, 6).Select(Function(i) main.DataGridViewServers.Rows(index).Cells(i).Value).ToArray()
    End Function

    <Fact>
    Public Sub AddDeleteAndClearRows()
        main.btnAddServer.PerformClick()
        main.btnAddServer.PerformClick()
        ' A new row holds False, empty text, False, then empty text in every later cell except
        ' status, which stays Nothing.
        Assert.Equal(New Object() {False, "", False, "", "", "", "", Nothing}, main.DataGridViewServers.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(cell) cell.Value).ToArray())
        main.btnDeleteServer.PerformClick()
        Assert.Equal(1, main.DataGridViewServers.RowCount)
        main.btnClearServers.PerformClick()
        Assert.Equal(0, main.DataGridViewServers.RowCount)
    End Sub

    <Fact>
    Public Sub ServerListIsSavedAndReadBack()
        main.DataGridViewServers.Rows.Add(True, "srv1", True, "admin", "DOMAIN", "pw1", "", "")
        main.DataGridViewServers.Rows.Add(False, "srv2", False, "local", "", "pw2", "", "")
        ' A row added with four values leaves domain and password unset; they are saved as empty
        ' fields. The IP and status columns are never saved.
        main.DataGridViewServers.Rows.Add(True, "srv3", False, "local")
        Using New Dialogs(Dialogs.Choose(listFile))
            main.btnWriteListfile.PerformClick()
        End Using
        Assert.Equal({"True,srv1,True,admin,DOMAIN,pw1", "False,srv2,False,local,,pw2", "True,srv3,False,local,,"}, File.ReadAllLines(listFile))
        Using New Dialogs(Dialogs.Press("Yes"), Dialogs.Choose(listFile))
            ' Yes replaces the three rows, No appends a second copy (six rows), and both Cancel
            ' paths leave the grid unchanged.
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(New Object() {"srv1", "srv2", "srv3"}, Column(1))
        Using New Dialogs(Dialogs.Press("No"), Dialogs.Choose(listFile))
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(6, main.DataGridViewServers.RowCount)
        Using New Dialogs(Dialogs.Press("Cancel"))
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(6, main.DataGridViewServers.RowCount)
        Using New Dialogs(Dialogs.Press("Yes"), Dialogs.Press("Cancel"))
            main.btnOpenServerList.PerformClick()
        End Using
        Assert.Equal(6, main.DataGridViewServers.RowCount)
    End Sub

    <Fact>
    Public Sub ReadingCorrectsShortLinesAndBadCheckBoxValues()
        ' The first line has only two fields and a tick written in capitals; the second has an
        ' unreadable use value, an empty host and an unreadable member value.
        File.WriteAllLines(listFile, {"TRUE,srv1", "maybe,,perhaps,admin,DOMAIN,pw"})
        Using New Dialogs(Dialogs.Choose(listFile))
            ' The grid is empty, so no replace-or-append question comes before the file dialog.
            main.btnOpenServerList.PerformClick()
        End Using
        ' Use is read without regard to case. The four missing fields are filled with
        ' "!!corrected!!", unreadable ticks become False, and an empty host becomes "!! EMPTY !!".
        ' Each fix is logged with a row number counted from 1.
        Assert.Equal(New Object() {True, "srv1", False, "!!corrected!!", "!!corrected!!", "!!corrected!!"}, Row(0))
        Assert.Equal(New Object() {False, "!! EMPTY !!", False, "admin", "DOMAIN", "pw"}, Row(1))
        Assert.True(Logged("Row 1 - correct number of entries from 2 to 6 items."))
        Assert.True(Logged("Row 2 - auto correct use entry."))
        Assert.True(Logged("Row 2 - auto correct member entry"))
    End Sub

    <Fact>
    Public Sub AnEmptyGridIsNotSaved()
        Dim nothingAsked As New Dialogs()
        Using nothingAsked
            ' No dialog at all may open here: the abort is only logged.
            main.btnWriteListfile.PerformClick()
        End Using
        Assert.Equal(0, nothingAsked.Unexpected)
        Assert.False(File.Exists(listFile))
        Assert.True(Logged("Server list is empty. Saving file aborted"))
    End Sub

    <Fact>
    Public Sub UseAndMemberMenusSetTheirColumns()
        main.DataGridViewServers.Rows.Add(True, "srv1", False, "", "", "", "", "Running")
        main.DataGridViewServers.Rows.Add(False, "srv2", True, "", "", "", "", "Error")
        main.tsToggleAllUse.PerformClick()
        Assert.Equal(New Object() {False, True}, Column(0))
        main.tsSetAllUse.PerformClick()
        Assert.Equal(New Object() {True, True}, Column(0))
        main.tsClearUse.PerformClick()
        Assert.Equal(New Object() {False, False}, Column(0))
        ' Ticks exactly the rows whose status is Running, so srv1 is ticked and srv2, in Error, is
        ' not.
        main.tsToggleNonErrorUse.PerformClick()
        Assert.Equal(New Object() {True, False}, Column(0))
        ' The member menu's toggle, set and clear items act the same way on column 2.
        main.tsToggleAllMember.PerformClick()
        Assert.Equal(New Object() {True, False}, Column(2))
        main.tsSetAllMember.PerformClick()
        Assert.Equal(New Object() {True, True}, Column(2))
        main.tsClearAllmember.PerformClick()
        Assert.Equal(New Object() {False, False}, Column(2))
    End Sub

    ''' <summary>A mouse button pressed and released over the cell, as the window system sends it: &H204 for the right button, &H201 for the left one.</summary>
    Private Sub ClickCell(ByVal column As Integer, ByVal row As Integer, Optional ByVal press As Integer = &H204)
        Dim cell As Drawing.Rectangle = main.DataGridViewServers.GetCellDisplayRectangle(column, row, False)
        ' lParam packs x into the low word and y into the high word at the cell's centre: a cell
        ' at X 10, width 40, Y 20, height 20 gives 30 + 30 * 65536 = 1966110.
        Dim at As New IntPtr(cell.X + cell.Width \ 2 + (cell.Y + cell.Height \ 2) * &H10000)
        ' Sends the down message and then the up message, which is the next number.
        For Each button As Integer In {press, press + 1}
            ' wParam 2 marks the right button as held and 1 the left one.
            Dim sent As Message = Message.Create(main.DataGridViewServers.Handle, button, New IntPtr(If(press = &H204, 2, 1)), at)
            ' WndProc is protected, so it is reached through reflection to put the message through
            ' the grid's own handling.
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main.DataGridViewServers, New Object() {sent})
        Next
    End Sub

    <Fact>
    Public Sub RightClickOnAUseOrMemberCellOpensThatColumnsMenuAndLeavesTheTickToIt()
        main.DataGridViewServers.Rows.Add(True, "srv1", True, "", "", "", "", "")
        main.DataGridViewServers.Rows.Add(False, "srv2", False, "", "", "", "", "")
        ' A right click on a Use cell opens the Use menu, and one on a Member cell opens the
        ' Member menu. A right click on the host cell opens neither.
        ClickCell(0, 0)
        Assert.True(main.ContextMenuGridUse.Visible)
        main.tsSetAllUse.PerformClick()
        main.ContextMenuGridUse.Close()
        ClickCell(2, 0)
        Assert.True(main.ContextMenuGridMember.Visible)
        main.ContextMenuGridMember.Close()
        ClickCell(1, 1)
        Assert.False(main.ContextMenuGridUse.Visible Or main.ContextMenuGridMember.Visible)
        Assert.Equal(New Object() {True, True}, Column(0))
        ' The right click on the ticked Member cell left its tick as it was.
        Assert.Equal(New Object() {True, False}, Column(2))
        ' A left click afterwards unticks the box that was ticked before the right click
        ClickCell(2, 0, &H201)
        ' Moving the current cell away ends the check box edit, so the untick from the left click
        ' appears in the column.
        main.DataGridViewServers.CurrentCell = main.DataGridViewServers.Rows(1).Cells(1)
        Assert.Equal(New Object() {False, False}, Column(2))
    End Sub

    <Fact>
    Public Sub InsertAdminFillsAdministratorDomainAndPasswordOfTheCurrentRow()
        main.DataGridViewServers.Rows.Add(True, "srv1", True, "", "", "", "", "")
        main.DataGridViewServers.Rows.Add(True, "srv2", True, "", "", "", "", "")
        main.txtUsername.Text = "administrator"
        main.txtDomain.Text = "DOMAIN"
        main.txtPassword.Text = "secret"
        main.DataGridViewServers.CurrentCell = main.DataGridViewServers.Rows(1).Cells(1)
        main.tsInsertAdminUse.PerformClick()
        Assert.Equal(New Object() {True, "srv2", True, "administrator", "DOMAIN", "secret"}, Row(1))
        ' Only the current row is filled; the other row's user stays empty.
        Assert.Equal("", main.DataGridViewServers.Rows(0).Cells(3).Value)
    End Sub

    <Fact>
    Public Sub GetIPsFillsTheTickedRowsOrError()
        main.DataGridViewServers.Rows.Add(True, "localhost", False, "", "", "", "", "")
        main.DataGridViewServers.Rows.Add(True, "no-such-host.invalid", False, "", "", "", "", "")
        main.DataGridViewServers.Rows.Add(False, "localhost", False, "", "", "", "", "")
        main.btnGetIPs.PerformClick()
        ' Each ticked row gets its host's first address, or "Error" when the name cannot be
        ' resolved. The unticked row keeps its empty IP.
        Assert.Equal(New Object() {Net.Dns.GetHostAddresses("localhost")(0).ToString(), "Error", ""}, Column(6))
    End Sub
End Class
