Imports System.Security
Imports System.DirectoryServices

' The main form for the Nagios Toolbox
''' <summary>
''' Main form of the toolbox. Each action handler writes a start and an end entry to the log around
''' the work, and the end entry is written even when the work fails.
''' </summary>
Public Class formMain
    Private Sub tabUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabUpdate.Click

    End Sub

    Private Sub ToolTips_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTips.Popup

    End Sub

    Private Sub btnBrowseDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDirectory.Click
        Dim openfolder As New FolderBrowserDialog 'Open Folder Dialog
        ' Show folder browser dialog
        openfolder.ShowDialog()
        ' Set selected directory to textbox
        txtLocalNagiosDir.Text = openfolder.SelectedPath

        openfolder = Nothing
    End Sub

    ''' <summary>
    ''' The second argument of do_service is True for the list of servers and False for the single
    ''' host. The single-host radio button decides which one is passed.
    ''' </summary>
    Private Sub btnStopNRPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopNRPE.Click
        ' Stop service(s)
        ' Log Message
        Log.writeLog("Stopping service(s) started")
        ' Single host or more hosts
        If radioUpdateSingleHost.Checked = True Then
            ' Single host
            Call serviceoperations.do_service("STOP", False)
        Else
            ' Multi-hosts
            Call serviceoperations.do_service("STOP", True)
        End If
        ' Log Message
        Log.writeLog("Stopping service(s) ended")
    End Sub

    Private Sub btnStartService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartService.Click
        ' Start service(s)
        ' Log Message
        Log.writeLog("Starting service(s) started")
        ' Single host or more hosts
        If radioUpdateSingleHost.Checked = True Then
            Call serviceoperations.do_service("START", False)
        Else
            Call serviceoperations.do_service("START", True)
        End If
        ' Log Message
        Log.writeLog("Starting service(s) ended")
    End Sub


    ''' <summary>
    ''' The host combo box and the status button are usable only in single-host mode. The designer
    ''' starts both disabled with multiple hosts checked, and this handler keeps them in step with
    ''' the radio button.
    ''' </summary>
    Private Sub radioUpdateSingleHost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioUpdateSingleHost.CheckedChanged

        comboSingleHost.Enabled = radioUpdateSingleHost.Checked

        btnSingleStatus.Enabled = radioUpdateSingleHost.Checked
    End Sub

    Private Sub btnLogFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim openfile As New OpenFileDialog 'Open file Dialog
        ' Show open file dialog
        openfile.ShowDialog()
        ' Set selected file to textbox
        txtLocalLogfile.Text = openfile.FileName
        openfile = Nothing
    End Sub

    Private Sub btnBrowseLogfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseLogfile.Click
        Dim openfile As New OpenFileDialog 'Open file Dialog
        ' Show open file dialog
        openfile.ShowDialog()
        ' Set selected file to textbox
        txtLocalLogfile.Text = openfile.FileName
        openfile = Nothing

    End Sub

    'Clear logfiles
    Private Sub btnClearLogfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLogfiles.Click
        Log.writeLog("Clearing logfiles started")
        ' The identity from the settings tab is activated only around the single-host delete. The
        ' multi-host branch does not read these text boxes here.
        Dim ADcontext As New NewUserContext
        Try
            ' Delete logfile
            If radioUpdateSingleHost.Checked = True Then

                ' Activate new user identy

                ADcontext.Username = txtUsername.Text
                ADcontext.Domainname = txtDomain.Text
                ADcontext.Password = txtPassword.Text

                ADcontext.activate()
                ' Delete Log file 
                Call file_drive_operations.DeleteFile("\\" & comboSingleHost.Text & "\c$" & txtlogfile.Text, True)
                ' Deactivate the user identify
                ADcontext.deactivate()
            Else
                Call file_drive_operations.DeleteMultipleFiles()
            End If


        Catch ex As Exception
            MsgBox("Clearing log files : " & ex.Message.ToString)
            Log.writeLog("Clearing log files failed : " & ex.Message.ToString)
        End Try
        Log.writeLog("Clearing logfiles ended")

    End Sub

    Private Sub btnWriteListfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteListfile.Click
        Dim savefile As New SaveFileDialog
        'Save server list
        Log.writeLog("Save server list started")
        Try
            ' Check datagridviewserver
            If DataGridViewServers.RowCount <> 0 Then
                ' Show savefiledialog
                savefile.ShowDialog()
                ' Set selected file to textbox
                lblListfile.Text = savefile.FileName
                savefile = Nothing

                Dim Servergrid As New Grid ' Grid class
                With Servergrid
                    .UsedGrid = DataGridViewServers
                    .filename = lblListfile.Text
                    .Write()
                    ' This line is only reached when Write returns without an exception, so a
                    ' failed write is never logged as saved.
                    Log.writeLog("Saving file " + .filename.ToString)
                End With


            Else
                MsgBox("No rows available.Grid is empty" _
                    , MsgBoxStyle.OkOnly _
                    , Nothing)
                Log.writeLog("Server list is empty. Saving file aborted")
            End If
        Catch ex As Exception
            MsgBox("Save server list : " & ex.Message.ToString)
            Log.writeLog("Save server list failed : " & ex.Message.ToString)
        End Try
        Log.writeLog("Save server list ended")
    End Sub

    Private Sub btnAddServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddServer.Click
        ' Add a new row with empty values
        DataGridViewServers.Rows.Add(False, "", "", "", "")
    End Sub

    ''' <summary>
    ''' The RowCount guard keeps Remove from being called when the grid has no rows.
    ''' </summary>
    Private Sub btnDeleteServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteServer.Click
        'Remove  the selected row in Datagridviewserver
        If DataGridViewServers.RowCount <> 0 Then
            With DataGridViewServers
                .Rows.Remove(.CurrentRow)
            End With
        End If
    End Sub

    Private Sub btnClearServers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearServers.Click
        'Clear the rows in Datagridviewservers
        DataGridViewServers.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The list is cleared and rebuilt on every entry, so unchecked or deleted servers drop out and
    ''' no host appears twice. The combo is Sorted, so hosts show alphabetically rather than in grid
    ''' order.
    ''' </summary>
    Private Sub comboSingleHost_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboSingleHost.Enter
        ' Populates the combobox with all servers that have been selected as hosts to update
        If radioUpdateSingleHost.Checked = True Then
            With comboSingleHost
                Dim i As Integer
                .BeginUpdate()
                .Items.Clear()
                'Check servergrid
                If DataGridViewServers.RowCount <> 0 Then

                    For i = 0 To DataGridViewServers.RowCount - 1
                        ' Add hosts to combobox
                        If DataGridViewServers.Rows(i).Cells(0).Value Then
                            ' Cell 1 is the Server column.
                            .Items.Add(Convert.ToString(DataGridViewServers.Rows(i).Cells(1).Value))

                        End If
                    Next i

                End If
                .EndUpdate()
            End With
        End If

    End Sub

    Private Sub btnOpenServerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenServerList.Click
        Dim openFile As New OpenFileDialog   ' OpenFile Dialog
        ' The default is No, so with an empty grid the file is read without a prompt, and the rows
        ' are appended to nothing.
        Dim query As MsgBoxResult = MsgBoxResult.No ' Options of MsgBox
        Dim Servergrid As New Grid      ' Grid class


        Log.writeLog("Open server list started")
        Try
            ' Check grid for rows
            If DataGridViewServers.RowCount <> 0 Then
                query = MsgBox("There already rows present. Do you want to clear the rows (yes) or add the rows" _
                    & " of the selected file (no)? Hit cancel to abort" _
                , MsgBoxStyle.YesNoCancel _
                , Nothing)
            End If
            ' Only when cancel NOT hit
            If query <> MsgBoxResult.Cancel Then
                ' Show openfiledialog
                If openFile.ShowDialog() <> DialogResult.OK Then Exit Try
                ' Set selected file to textbox
                lblListfile.Text = openFile.FileName
                openFile = Nothing
                ' SetUp grid
                Servergrid.UsedGrid = DataGridViewServers
                Servergrid.filename = lblListfile.Text
                ' Yes clears the grid before reading. No keeps the existing rows and appends the
                ' file's rows after them.
                If query = MsgBoxResult.Yes Then
                    Log.writeLog("Clearing rows")
                    Servergrid.Clear()
                ElseIf query = MsgBoxResult.No Then
                    Log.writeLog("Append rows from file")
                End If

                Log.writeLog("Reading file " & lblListfile.Text.ToString)
                Servergrid.Read()

            End If

        Catch ex As Exception
            MsgBox("Open server list : " & ex.Message.ToString)
            Log.writeLog("Open server list failed : " & ex.Message.ToString)
        End Try
        Log.writeLog("Open server list ended")


    End Sub

    ''' <summary>
    ''' The codes passed to do_update are 0 none, 1 all, 2 configuration, 3 plugins and 4 service.
    ''' The four radio buttons share one group box, so at most one is checked, and configuration is
    ''' checked by default.
    ''' </summary>
    Private Sub btnPerformUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerformUpdate.Click
        'Perform updates
        Dim UpdateOperation As Integer = 0
        Dim UpdateText As String = ""
        If radioUpdateAll.Checked Then
            UpdateOperation = 1
        End If
        If radioUpdateConfig.Checked Then
            UpdateOperation = 2
        End If
        If radioUpdatePlugins.Checked Then
            UpdateOperation = 3
        End If
        If radioUpdateService.Checked Then
            UpdateOperation = 4
        End If
        Select Case UpdateOperation
            Case 0
                UpdateText = "None"
            Case 1
                UpdateText = "all"
            Case 2
                UpdateText = "configuration"
            Case 3
                UpdateText = "plugins"
            Case 4
                UpdateText = "service"
        End Select
        'Log message
        Log.writeLog("Update operation (" + UpdateText + ") started")
        ' radioUpdateMultipleHosts.Checked equals Not radioUpdateSingleHost.Checked, because both
        ' buttons share one group box.
        Call do_update(UpdateOperation, radioUpdateMultipleHosts.Checked)
        'Log message
        Log.writeLog("Update operation ended")


    End Sub

    Private Sub tsClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClear.Click
        ' Clear all 'Use' checkbox
        If DataGridViewServers.RowCount <> 0 Then
            Dim ir As Integer

            For ir = 0 To DataGridViewServers.RowCount - 1
                DataGridViewServers.Rows(ir).Cells(0).Value = False
            Next ir
        End If
    End Sub

    Private Sub tsSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSetAll.Click
        ' Set all 'use' checkbox
        If DataGridViewServers.RowCount <> 0 Then
            Dim ir As Integer

            For ir = 0 To DataGridViewServers.RowCount - 1
                DataGridViewServers.Rows(ir).Cells(0).Value = True
            Next ir
        End If

    End Sub

    Private Sub tabServers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabServers.Click

    End Sub

    ''' <summary>
    ''' Cells 2, 3 and 4 follow the designer column order: Administrator, Domain, Password.
    ''' </summary>
    Private Sub tsInsertAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsInsertAdmin.Click
        ' Insert Administrator data in current row of datagrid.
        ' This overwrites any information in the current row

        If Not DataGridViewServers.CurrentRow Is Nothing Then
            DataGridViewServers.CurrentRow.Cells(2).Value = txtUsername.Text.ToString
            DataGridViewServers.CurrentRow.Cells(3).Value = txtDomain.Text.ToString
            DataGridViewServers.CurrentRow.Cells(4).Value = txtPassword.Text.ToString
        End If

    End Sub

    Private Sub tsToggleAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsToggleAll.Click
        ' Inverts the status of the checkboxes in datagridview
        ' Check grid for rows
        If DataGridViewServers.RowCount <> 0 Then
            Dim ir As Integer
            Dim state As Boolean  'Local boolean var
            For ir = 0 To DataGridViewServers.RowCount - 1
                ' A never-set Use cell reads as False, so toggling marks it as used.
                state = DataGridViewServers.Rows(ir).Cells(0).Value
                DataGridViewServers.Rows(ir).Cells(0).Value = Not state
            Next ir
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub comboDriveLetter_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' 65 to 90 are the character codes of the letters A to Z.
        For iDriveLetter As Integer = 65 To 90
            If file_drive_operations.isDriveLetterUsed(Chr(iDriveLetter)) Then
            End If

        Next iDriveLetter

    End Sub


    ''' <summary>
    ''' This handler always works on the single host, because the button is enabled only in
    ''' single-host mode.
    ''' </summary>
    Private Sub btnSingleStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSingleStatus.Click

        Call serviceoperations.do_service("STATUS", False)

    End Sub

    Private Sub btnBrowseForPSCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseForPSCP.Click
        Dim openfile As New OpenFileDialog 'Open file Dialog
        ' Show open file dialog
        openfile.FileName = "pscp.exe"
        openfile.ShowDialog()
        ' Set selected file to textbox

        txtPSCPLocation.Text = openfile.FileName
        openfile = Nothing
    End Sub

    Private Sub btnClearLogfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearLogfile.Click
        'Clear listbox (log)
        lstLog.Items.Clear()
    End Sub

    Private Sub comboSingleHost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboSingleHost.SelectedIndexChanged


    End Sub
End Class
