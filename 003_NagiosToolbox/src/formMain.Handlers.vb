Imports System
Imports System.IO
Imports System.Net
Imports System.Security.Principal
Imports System.Windows.Forms
Imports System.Windows.Forms.Control
Imports System.IO.File
Imports System.Net.Dns
Imports System.Runtime.InteropServices
Imports System.Array
Imports System.Diagnostics
Imports System.ServiceProcess
Imports System.ServiceProcess.ServiceControllerStatus
Imports Nagios_Toolbox.subsandfunctions
Imports Nagios_Toolbox.file_drive_operations
Imports Nagios_Toolbox.logsubs
Imports Nagios_Toolbox.serviceoperations
Imports Nagios_Toolbox.update
Imports Nagios_Toolbox.gridsubs


Partial Public Class formMain

#Region "Class-wide definitions"

    Inherits System.Windows.Forms.Form
    'To add a variable class-wide, define it here

#End Region

#Region "Form handling"

    'browse folder for saving configuraiton
    Private Sub btnBrowseDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub radioUpdateSingleHost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioUpdateSingleHost.CheckedChanged

        comboSingleHost.Enabled = radioUpdateSingleHost.Checked

        btnSingleStatus.Enabled = radioUpdateSingleHost.Checked
    End Sub

    Private Sub btnLogFile(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnBrowseLogfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseLogfile.Click
        txtLocalLogfile.Text = browseFileDialog(False, False, "Select log file ...", txtLocalLogfile.Text.ToString)
    End Sub

    ''' <summary>
    ''' The list is rebuilt on every focus, but only in single-host mode. Otherwise the items stay
    ''' as they were last filled.
    ''' </summary>
    Private Sub comboSingleHost_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboSingleHost.Enter
        'Enter will be invoked when the combobox receives focus
        'Clear the entries of the combobox and re-fill it from the datagridview,
        'but only use rows marked with a tick in the leftmost column, i.e. if the row should be used for the backup
        If radioUpdateSingleHost.Checked Then
            ' BeginUpdate/EndUpdate suppress redrawing while the list is refilled row by row.
            comboSingleHost.BeginUpdate()
            ' Clearing first keeps entries from being duplicated on repeated focus. It also drops
            ' hosts whose tick was removed since the last fill.
            comboSingleHost.Items.Clear()
            If Not DataGridViewServers.RowCount = 0 Then
                For I As Integer = 0 To (DataGridViewServers.RowCount - 1)
                    ' CBool turns an unset cell (Nothing) into False, so such rows are left out.
                    ' Only ticked rows reach the combobox, and their host name is taken from
                    ' column 1.
                    If CBool(DataGridViewServers.Rows(I).Cells(0).Value) = True Then
                        comboSingleHost.Items.Add(DataGridViewServers.Rows(I).Cells(1).Value.ToString())
                    End If
                Next
            End If
            comboSingleHost.EndUpdate()
        Else
        End If
    End Sub

    Private Sub tsInsertAdmin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsInsertAdminUse.Click
        'insert admin into currently used row
        If Not DataGridViewServers.RowCount = 0 Then
            DataGridViewServers.CurrentRow.Cells(3).Value = txtUsername.Text.ToString
            DataGridViewServers.CurrentRow.Cells(4).Value = txtDomain.Text.ToString
            DataGridViewServers.CurrentRow.Cells(5).Value = txtPassword.Text.ToString
        End If

    End Sub

    ''' <summary>
    ''' Status on a single host runs without a credential check. The returned text is shown as is.
    ''' </summary>
    Private Sub btnSingleStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSingleStatus.Click
        'Gets status of service on the host used in the combobox
        MsgBox(do_service("STATUS", False))
    End Sub

    ''' <summary>
    ''' Letters are only ever added here, never removed. A letter that was free when listed stays in
    ''' the list even if it is mapped later. The Contains check keeps repeated focus from adding it
    ''' twice.
    ''' </summary>
    Private Sub cmbUseDriveLetter_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUseDriveLetter.Enter
        'This function  defines the drive letters for mapping
        'it will be invoked when the combobox receives focus
        'Mapping will be usable from A to Z
        'This function will be run once for each drive letter (A to Z)
        For I As Integer = Asc("A") To Asc("Z")
            'If the drive letter is in use or already listed, jump to next drive letter
            If Not isDriveLetterUsed(Chr(I)) = True AndAlso Not cmbUseDriveLetter.Items.Contains(Chr(I)) Then
                'Write empty/free drive letter to
                'combobox for mapping (see above)
                cmbUseDriveLetter.Items.Add(Chr(I))
            End If
        Next
    End Sub
#End Region

#Region "Form Load and Close"

    Private Sub formMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'This sub will be run, when the program closes
    End Sub

    Private Sub formMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This sub will be run, when the program starts up
    End Sub

#End Region

#Region "Browse buttons"

    ''' <summary>
    ''' VB identifiers are case-insensitive, so txtLocalNagiosdir here is the txtLocalNagiosDir
    ''' field declared above.
    ''' </summary>
    Private Sub btnBrowseLocalNagiosDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseLocalNagiosDirectory.Click
        'Name for selected dir is written to the TextBox on the Form
        txtLocalNagiosdir.Text = browseFolderDialog("Select local nagios directory...", txtLocalNagiosdir.Text.ToString)
    End Sub

    Private Sub btnBrowseCompressionTool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseCompressionTool.Click
        'Name for selected file is written to the TextBox on the Form
        txtCompressionTool.Text = browseFileDialog(True, True, "Select compression tool...", txtCompressionTool.Text.ToString)
    End Sub

    Private Sub btnBrowseForPSCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseForPSCP.Click
        'Name for selected file is written to the TextBox on the Form
        txtCopyEXELocation.Text = browseFileDialog(True, True, "Select file for data transfer...", txtCopyEXELocation.Text.ToString)
    End Sub
#End Region

#Region "Button subs"


    'Subs for normal operation

    Private Sub btnBackupNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackupNow.Click
        'backups a folder by zipping a directory local
        'creating a zip file containing the current date in the name
        Dim zipyear As String = DateTime.Now.Year.ToString
        ' Month and day are zero-padded, so the suffix is the four-digit year followed by 4 more
        ' digits; month 3 and day 5 give the year followed by "0305". The archive name is
        ' appended directly to the folder text, so "C:\nagios" becomes "C:\nagios" plus that
        ' suffix plus ".zip", next to the folder rather than inside it.
        Dim zipdate As String = zipyear + DateTime.Now.Month.ToString("00") + DateTime.Now.Day.ToString("00")
        backup(txtLocalNagiosDir.Text, txtLocalNagiosDir.Text + zipdate + ".zip", _
               txtCompressionTool.Text, txtCompressionCommandline.Text)
    End Sub

    ''' <summary>
    ''' The array order must match the grid column order. The two False entries fill the checkbox
    ''' columns at indices 0 (use) and 2 (member), which the context menu routines address by
    ''' number.
    ''' </summary>
    Private Sub btnAddServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddServer.Click
        'Fill new row with empty values
        Dim cellValues() As Object = New Object() {False, "", False, "", "", "", ""}
        'Write row with empty values to bottom of datagrid
        DataGridViewServers.Rows.Add(cellValues)
    End Sub

    Private Sub btnDeleteServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteServer.Click
        'Delete selected row
        'If datagrid is empty, do nothing
        If Not DataGridViewServers.RowCount = 0 Then
            DataGridViewServers.Rows.Remove(DataGridViewServers.CurrentRow)
        End If
    End Sub

    Private Sub btnClearServers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearServers.Click
        'Clears the datagrid
        DataGridViewServers.Rows.Clear()
    End Sub

    Private Sub btnStatusAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatusAll.Click
        'Fills the status column with the status of all services, where
        'a host is defined on the grid
        fillGridStatus()
    End Sub

    Private Sub btnOpenServerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenServerList.Click
        'Opens the serverlist - asks whether to clear the grid, or to append the list to the list in the grid
        Dim delRows As MsgBoxResult = MsgBoxResult.No
        writeLog("Open server list started", False)
        Try
            'ask whether rows schould be deleted from grid or not, but only if the datagrid is not empty
            If Not DataGridViewServers.RowCount = 0 Then
                delRows = MsgBox("There already rows present. Do you want to clear the rows (yes) or add the rows of the selected file (no)? Hit cancel to abort", MsgBoxStyle.YesNoCancel)
            End If
            'If cancel was not clicked, continue
            If Not delRows = MsgBoxResult.Cancel Then
                '(Re-) Open dialog
                Dim chosen As String = browseFileDialog(True, True, "Select server list ...", "")
                If chosen = "" Then Exit Try
                lblListFile.Text = chosen

                'Clear rows if yes was clicked
                If delRows = MsgBoxResult.Yes Then
                    writeLog("Clearing rows", False)
                    ' Clearing happens only after a file has been chosen in the dialog above, so
                    ' Yes followed by the dialog still clears the grid before reading.
                    clearGrid(DataGridViewServers)
                Else
                    If delRows = MsgBoxResult.No Then
                        'Otherwise just append and don't clear the rows
                        writeLog("Append rows from file", False)
                    End If

                End If
                'Open listfile
                writeLog("Reading file " + lblListFile.Text.ToString, False)
                readGrid(DataGridViewServers, lblListFile.Text)
            End If
        Catch ex As Exception
            writeLog("Open server list failed : " + ex.Message.ToString, True)
        End Try
        writeLog("Open server list ended", False)
    End Sub

    Private Sub btnWriteListfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteListfile.Click
        'Writes the serverlist from grid into a file
        Try
            ' With an empty grid no dialog opens and nothing is written. This case is logged with
            ' the flag set to True, as on the failure paths.
            If Not DataGridViewServers.RowCount = 0 Then
                '(Re-) open dialog
                lblListFile.Text = writeFileDialog("Write server list file ...", lblListFile.Text.ToString)
                writeGrid(DataGridViewServers, lblListFile.Text)
                ' This is logged after writeGrid returns, so it appears only when the write did
                ' not throw. Otherwise the Catch logs the failure.
                writeLog("Saving file " + lblListFile.Text.ToString, False)
            Else

                writeLog("Server list is empty. Saving file aborted", True)

            End If
        Catch ex As Exception
            writeLog("Save server list failed : " + ex.Message.ToString, True)
        End Try
        writeLog("Save server list ended", False)
    End Sub

    Private Sub btnPerformUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerformUpdate.Click
        Dim updatechoice As Integer = 0
        'Identify the update choice made and write in clear text to log file
        Dim textToWrite As String = ""
        ' The checks run in order, so if more than one button were checked, the last one wins.
        ' With none checked, 0 ("None") is still logged and passed on to do_update.
        If radioUpdateAll.Checked Then updatechoice = 1
        If radioUpdateConfig.Checked Then updatechoice = 2
        If radioUpdatePlugins.Checked Then updatechoice = 3
        If radioUpdateService.Checked Then updatechoice = 4
        ' Only values 0 to 4 can reach here, so there is no Case Else.
        Select Case updatechoice
            Case 0
                textToWrite = "None"
            Case 1
                textToWrite = "all"
            Case 2
                textToWrite = "configuration"
            Case 3
                textToWrite = "plugins"
            Case 4
                textToWrite = "service"
        End Select
        writeLog("Update operation (" + textToWrite + ") started", False)
        'Perform update (all subs, see modules)
        'The call of the update function invokes the according module
        'and depending on the update choice either updates all, updates 
        'all but the plugins directory (configuration), updates only
        'the plugins, or stopps and starts the service
        'The check for multiple or single hosts should be done in the 
        'respective module files, as different update operations are used
        'for multiple or single hosts. For debugging purposes, multiple and 
        'single host updates can be distinguished as a lot of functions do
        'create a log entry
        do_update(updatechoice, radioUpdateMultipleHosts.Checked)
        writeLog("Update operation ended", False)
    End Sub

    Private Sub btnSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSettings.Click
        'Save settings to definition file
        writeDefFile()
    End Sub

    Private Sub btnLoadSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSettings.Click
        'Load settings from definition file
        readDefFile()
    End Sub

    Private Sub btnStopService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopService.Click
        'Stops Service on one or multiple hosts
        writeLog("Stopping service(s) started", False)
        Dim result As String = "none"
        'Check whether single host or multiple hosts are used
        If radioUpdateSingleHost.Checked Then
            'Call service operation on single hosts
            If CredentialsGiven(chkSingleIsMember.Checked) Then
                result = do_service("STOP", False)
            End If
        Else
            'Call service operation on multiplehosts
            result = do_service("STOP", True)
        End If
        writeLog("Stopping service(s) ended", False)
    End Sub

    Private Sub btnStartService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartService.Click
        'Starts service as single or multiple hosts
        writeLog("Starting service(s) started", False)
        Dim result As String = "none"
        'Check whether single host or multiple hosts are used
        If radioUpdateSingleHost.Checked Then
            'call service operation on single hosts
            If CredentialsGiven(chkSingleIsMember.Checked) Then
                result = do_service("START", False)
            End If
        Else
            result = do_service("START", True)
        End If

        writeLog("Starting service(s) ended", False)
    End Sub

    Private Sub btnClearLogfiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearLogfiles.Click

        'Clears logfiles
        writeLog("Clearing logfiles started", False)
        'Add new credentials to put client connection onto the respective host
        Dim credentials As New NewUserContext
        'Variable for result string of mission (not used, yet)
        Dim operateResult As String = ""
        Try
            'Check whether update on single host or multiplehosts is intended
            If radioUpdateSingleHost.Checked Then
                'Check whether credentials are given or not. If so, proceed
                If CredentialsGiven(chkSingleIsMember.Checked) Then
                    ' The fields are filled before activate(), and the stop, delete and start
                    ' calls sit between activate() and deactivate(), so all three run in that
                    ' context.
                    credentials.Username = txtUsername.Text
                    credentials.Domainname = txtDomain.Text
                    credentials.Password = txtPassword.Text
                    credentials.activate()
                    If Not credentials.activated Then Exit Try
                    'stop service (not necessary, but safe)
                    operateResult = operate_service("STOP", txtServiceName.Text, comboSingleHost.Text, False)
                    'delte logfile
                    DeleteFile("\\" + comboSingleHost.Text + txtPath.Text + "\" + txtlogfile.Text, True)
                    'start service (not necessary, but safe)
                    operateResult = operate_service("START", txtServiceName.Text, comboSingleHost.Text, False)
                    'deactivate credentials
                    credentials.deactivate()
                End If
            Else
                'if multiple hosts are given, iterate through server list and 
                'stop service, delete log and restart service accorcing to the server list
                DeleteMultipleFiles()
            End If
        Catch ex As Exception
            writeLog("Clearing log files failed : " + ex.Message.ToString, True)
        End Try
        writeLog("Clearing logfiles ended", False)
    End Sub

    Private Sub btnGetLatest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetLatest.Click
        'this function gets the latest configuration from
        'the master (means the defined source directory)
        'versioning will be applied. The functions destinationCredentialsGiven
        'check whether credentials are given if localnagiosdir is not on the same 
        'machine as the program. If it is not on the same machine, remote credentials
        'will be used
        If destinationCredentialsGiven() Then
            'Backup if backup check box is checked
            If chkBackupLocalNagiosDir.Checked Then
                ' This must build the name the same way as btnBackupNow_Click, so both buttons
                ' produce archives named alike for the same day.
                Dim zipyear As String = DateTime.Now.Year.ToString
                Dim zipdate As String = zipyear + DateTime.Now.Month.ToString("00") + DateTime.Now.Day.ToString("00")
                backup(txtLocalNagiosDir.Text, txtLocalNagiosDir.Text + zipdate + ".zip", _
                       txtCompressionTool.Text, txtCompressionCommandline.Text)
                ' The message box blocks until the user confirms. This keeps updateLocalNagiosDir
                ' from starting on the folder while the compression tool may still be reading it.
                MsgBox("Wait until backup is finished an then press ok!")
            End If
            updateLocalNagiosDir(txtCopyEXELocation.Text, txtCopyEXECommandlineGET.Text)
        End If
        'txtCopyEXECommandline holds the commandline for for the respective update
        'command. It doesn't matter whether psc for ssh(scp) is used, as they use
        'nearly the same syntax. There are textboxes for the commandline
        'for put and get.

    End Sub

    Private Sub btnPutlatest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPutlatest.Click
        'This function takes the latest configuration on the master, i.e.
        'the local nagios directory on the defined machine  and puts it
        'to the source folder
        'txtCopyEXECommandline is the commandline holding the commandline
        'for the respective update commands. It doesn't matter whether 
        'pscp or ssh(scp) is used, as they have nearly the same syntax. 
        'There are textboxes for the commandline for put and get.
        updateLocalNagiosDir(txtCopyEXELocation.Text, txtCopyEXECommandlinePUT.Text)

    End Sub

#End Region

#Region "Grid handling"
    'This section contains the subroutines to handle clicks within the datagrid
    'There are routines for the context menu (tsToggleAllMember_Click(), ...)
    'These subroutines are very simple and can be distinguished by their eventparameters

    Private Sub DataGridViewServers_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DataGridViewServers.CellMouseUp
        'Opens the context menu of the clicked column (Use, Member) at the mouse on a right click; the click leaves the check box as it was
        If e.Button = MouseButtons.Right AndAlso e.ColumnIndex >= 0 AndAlso DataGridViewServers.Columns(e.ColumnIndex).ContextMenuStrip IsNot Nothing Then
            DataGridViewServers.CancelEdit()
            If e.RowIndex >= 0 Then CType(DataGridViewServers(e.ColumnIndex, e.RowIndex), IDataGridViewEditingCell).EditingCellValueChanged = False
            DataGridViewServers.Columns(e.ColumnIndex).ContextMenuStrip.Show(MousePosition)
        End If
    End Sub

#Region "Context menu service host column"
    ''' <summary>
    ''' Index 2 must stay the member checkbox column. btnAddServer_Click seeds that position with
    ''' False.
    ''' </summary>
    Private Sub tsToggleAllMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsToggleAllMember.Click
        'Toggles all checkboxes in column 2 (host is member of cluster)
        toggleAllChkRows(2)
    End Sub

    Private Sub tsClearAllmember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClearAllmember.Click
        'Sets all checkboxes in column 2 (host is member of cluster) to unchecked
        setAllChkRows(2, False)

    End Sub

    Private Sub tsSetAllMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSetAllMember.Click
        'Sets all checkboxes in column 2 (host is member of cluster) to checked
        setAllChkRows(2, True)
    End Sub

#End Region

#Region "Context menu use column"
    ''' <summary>
    ''' Index 0 must stay the use checkbox column. comboSingleHost_Enter also reads index 0 to
    ''' decide which hosts to list.
    ''' </summary>
    Private Sub tsToggleAllUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsToggleAllUse.Click
        'Toggles all checkboxes in column 0 (use host)
        toggleAllChkRows(0)
    End Sub

    Private Sub tsClearUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClearUse.Click
        'Release all checkboxes in column 0 (use host)
        setAllChkRows(0, False)
    End Sub

    Private Sub tsSetAllUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSetAllUse.Click
        'Sets all checkboxes in column 0 (use host)
        setAllChkRows(0, True)

    End Sub

    Private Sub tsToggleNonErrorUse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsToggleNonErrorUse.Click
        'Toggles all checkboxes in column 0 (use host), where
        'status text in column 7 is empty
        toggleNonError()
    End Sub
#End Region

#End Region

#Region "Toolbox links"

    Private Sub linkSourceforge_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles linkSourceforge.LinkClicked
        Process.Start("http://www.sourceforge.net/projects/ngtbx")
    End Sub

    Private Sub btnClearLogfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearLogfile.Click
        'Clear listbox (log)
        lstLog.Items.Clear()
    End Sub

    Private Sub btnGetIPs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetIPs.Click
        'Fill IP colum with IP addresses by asking the DNS
        getIPs()
    End Sub

    Private Sub linkBrowseNagios_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkBrowseNagios.LinkClicked
        Process.Start("http://" + txtNagiosServer.Text.ToString + "/nagios")
    End Sub
#End Region

End Class
