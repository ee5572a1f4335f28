Imports System.IO
Imports Xunit

''' <summary>
''' The window's local jobs: single-host mode, the copy tool, backups, definition files, kept
''' settings, the log and the browse buttons. The copy and compression tools are this machine's
''' cp and tar.
''' </summary>
Public Class WindowJobsTests
    Inherits WindowTest


    ''' <summary>
    ''' The base constructor runs first and creates the folder. This adds a server subfolder and an
    ''' nsc.ini for the copy tool to fetch, then points the local directory box at the folder.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(local & "/server")
        File.WriteAllText(local & "/nsc.ini", "config")
        main.txtLocalNagiosDir.Text = local
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' Backup archives are named from the folder text plus a date and .zip, so they land beside
        ' the folder in the temp directory and survive its deletion. The pattern matches only this
        ' test's folder name.
        For Each archive As String In Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(local) & "*.zip")
            File.Delete(archive)
        Next
    End Sub

    ''' <summary>The tools run on their own, so their result is awaited (ten seconds at most).</summary>
    Private Function Arrives(ByVal file As String) As Boolean
        ' Returns on the first check that finds the file; 100 checks spaced 100 ms apart set the
        ' limit.
        For i As Integer = 1 To 100
            If IO.File.Exists(file) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    <Fact>
    Public Sub SingleHostModeListsTheTickedServersAndShowsTheStatus()
        ' Cells are use, host, member, then credential and status cells. srv3 is unticked, so it
        ' must not be listed.
        main.DataGridViewServers.Rows.Add(True, "srv2", True, "", "", "", "", "")
        main.DataGridViewServers.Rows.Add(False, "srv3", True, "", "", "", "", "")
        main.DataGridViewServers.Rows.Add(True, "localhost", True, "", "", "", "", "")
        main.tabstripMain.SelectedTab = main.tabUpdate
        ' Checking the radio button fires radioUpdateSingleHost_CheckedChanged, which enables the
        ' combobox and the status button.
        main.radioUpdateSingleHost.Checked = True
        Assert.True(main.comboSingleHost.Enabled)
        Assert.True(main.btnSingleStatus.Enabled)
        ' Focus raises comboSingleHost_Enter, which refills the list from ticked rows only.
        main.comboSingleHost.Focus()
        Assert.Equal({"localhost", "srv2"}, main.comboSingleHost.Items.Cast(Of String)().ToArray())

        Directory.CreateDirectory("/localhost/services")
        ' ServiceOn gives the path that the status of NSClientpp on this host is read from, so it
        ' must exist before the click.
        File.WriteAllText(ServiceOn("localhost"), "Running")
        main.txtServiceName.Text = "NSClientpp"
        main.comboSingleHost.Text = "localhost"
        main.txtUsername.Text = Environment.UserName
        main.txtDomain.Text = "WORKGROUP"
        main.txtPassword.Text = "secret"
        ' Left at 0 after the click shows the queued OK was taken, so btnSingleStatus_Click did
        ' show its MsgBox.
        Dim shown As New Dialogs(Dialogs.Press("OK"))
        Using shown
            main.btnSingleStatus.PerformClick()
        End Using
        Assert.Equal(0, shown.Left)
        Directory.Delete("/localhost", True)
        Assert.True(Logged("STATUS: NSClientpp on localhost"))
        ' Switching back runs the same CheckedChanged handler, which disables both controls.
        main.radioUpdateMultipleHosts.Checked = True
        Assert.False(main.comboSingleHost.Enabled)
        Assert.False(main.btnSingleStatus.Enabled)
    End Sub

    <Fact>
    Public Sub CopyToolRunsWithThePlaceholdersReplacedAndThePasswordMasked()
        main.txtCopyEXELocation.Text = "/bin/cp"
        main.txtCopyEXEUser.Text = "nagios"
        main.txtCopyEXEPassword.Text = "secret"
        main.txtNagiosServer.Text = "monitor"
        main.txtLinuxPath.Text = local & "/server"
        ' cp copies the first path to the second, so the target name shows each substitution:
        ' %user% nagios, %server% monitor, %password% secret, %serverpath% the server folder and
        ' %localpath% the local folder.
        main.txtCopyEXECommandlineGET.Text = "%localpath%/nsc.ini %serverpath%/%user%@%server%-%password%"
        main.txtCopyEXECommandlinePUT.Text = "%serverpath%/%user%@%server%-%password% %localpath%/put-%user%"
        ' With backup unticked, Get goes straight to the copy and shows no wait message box.
        main.chkBackupLocalNagiosDir.Checked = False
        main.tabstripMain.SelectedTab = main.tabUpdate
        main.btnGetLatest.PerformClick()
        ' The file server/nagios@monitor-secret arriving proves all four placeholders were
        ' replaced in the GET line.
        Assert.True(Arrives(local & "/server/nagios@monitor-secret"))
        main.btnPutlatest.PerformClick()
        ' PUT copies that file back as put-nagios inside the local folder.
        Assert.True(Arrives(local & "/put-nagios"))
        ' The logged command line carries asterisks where the password was, and the plain password
        ' appears nowhere in the log.
        Assert.True(Logged("-********"))
        Assert.False(Logged("secret"))
    End Sub

    <Fact>
    Public Sub GetIsRefusedWithoutCredentialsAndBacksUpFirstWhenTicked()
        main.txtCopyEXELocation.Text = "/bin/cp"
        main.txtCopyEXEUser.Text = "nagios"
        ' With an empty password destinationCredentialsGiven refuses, so neither the backup nor
        ' the copy starts. The queued OK answers any message box the refusal shows.
        main.txtCopyEXEPassword.Text = ""
        main.txtCopyEXECommandlineGET.Text = "%localpath%/nsc.ini %localpath%/got"
        main.txtCompressionTool.Text = "/bin/tar"
        main.txtCompressionCommandline.Text = "-cf"
        main.chkBackupLocalNagiosDir.Checked = True
        main.tabstripMain.SelectedTab = main.tabUpdate
        Using New Dialogs(Dialogs.Press("OK"))
            main.btnGetLatest.PerformClick()
        End Using
        Assert.False(Logged("Backup started"))
        Assert.False(Logged("Update ressources started"))

        main.txtCopyEXEPassword.Text = "secret"
        ' With a password the backup runs first. The wait MsgBox in btnGetLatest_Click then takes
        ' this OK, and only then does the copy start.
        Dim waited As New Dialogs(Dialogs.Press("OK"))
        Using waited
            main.btnGetLatest.PerformClick()
        End Using
        Assert.Equal(0, waited.Left)
        Assert.True(Arrives(local & "/got"))
        ' Exactly one archive named after this folder exists, made by the backup before the copy.
        Assert.Single(Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(local) & "*.zip"))
    End Sub

    <Fact>
    Public Sub BackupNowArchivesTheLocalDirectoryUnderTodaysDate()
        main.txtCompressionTool.Text = "/bin/tar"
        main.txtCompressionCommandline.Text = "-cf"
        main.tabstripMain.SelectedTab = main.tabSettings
        main.tabSettingsSub.SelectedTab = main.TabSettingsApplication
        ' The archive name is the folder text followed by the yyyyMMdd digits and .zip, so it sits
        ' beside the folder.
        main.btnBackupNow.PerformClick()
        Dim today As String = DateTime.Now.ToString("yyyyMMdd")
        Assert.True(Arrives(local & today & ".zip"))
        ' A folder name with a space; its archive must still arrive as the full text plus date.
        Directory.CreateDirectory(local & "/agent files")
        main.txtLocalNagiosDir.Text = local & "/agent files"
        main.btnBackupNow.PerformClick()
        Assert.True(Arrives(local & "/agent files" & today & ".zip"))
    End Sub

    <Fact>
    Public Sub DefinitionFileIsWrittenAndReadBack()
        Dim definition As String = local & "/agent.def"
        ' Each of the ten boxes gets a value built from its own name, so fields swapped on reading
        ' back show up as a mismatch.
        Dim boxes() As TextBox = {main.txtServiceName, main.txtServiceFilename, main.txtlogfile, main.txtCfgFile, main.txtPath, main.txtPluginPath, main.txtBinaryPath, main.txtLinuxPath, main.txtUserNonMember, main.txtCopyEXEUser}
        For Each box As TextBox In boxes
            box.Text = box.Name & "-value"
        Next
        main.tabstripMain.SelectedTab = main.tabSettings
        main.tabSettingsSub.SelectedTab = main.TabSettingsDestinationHost
        ' Choose answers the save dialog with the definition path.
        Using New Dialogs(Dialogs.Choose(definition))
            main.btnSaveSettings.PerformClick()
        End Using
        ' Lines are key=value, and txtServiceName is stored under servicename.
        Assert.Contains("servicename=txtServiceName-value", File.ReadAllLines(definition))
        For Each box As TextBox In boxes
            box.Text = ""
        Next
        ' Cleared as well, to show that loading restores the local directory, although it is not
        ' among the ten boxes.
        main.txtLocalNagiosDir.Text = ""
        Using New Dialogs(Dialogs.Choose(definition))
            main.btnLoadSettings.PerformClick()
        End Using
        Assert.Equal(boxes.Select(Function(box) box.Name & "-value").ToArray(), boxes.Select(Function(box) box.Text).ToArray())
        Assert.Equal(local, main.txtLocalNagiosDir.Text)
        ' The path of the loaded file is shown in lblDefinitionFile.
        Assert.Equal(definition, main.lblDefinitionFile.Text)
    End Sub

    <Fact>
    Public Sub BoundSettingsAreKeptAfterSavingAndLoadingAgain()
        Dim settings As Nagios_Toolbox.My.MySettings = Nagios_Toolbox.My.MySettings.Default
        Try
            ' Typing into the box alone must change nagios_server_address, which shows the box is
            ' bound to it. app_nagiospath already holds the folder set in the constructor.
            main.txtNagiosServer.Text = "monitor.example"
            settings.Save()
            settings.Reload()
            Assert.Equal("monitor.example", settings.nagios_server_address)
            Assert.Equal(local, settings.app_nagiospath)
        Finally
            ' MySettings.Default is shared by the whole program. Resetting it keeps later tests
            ' from seeing these values.
            settings.Reset()
        End Try
    End Sub

    <Fact>
    Public Sub LogShowsEntriesWritesTheFileWhenTickedAndPopsUpOnlyWithNotifications()
        Dim logfile As String = local & "/toolbox.log"
        main.txtLocalLogfile.Text = logfile
        main.chkWriteLogfile.Checked = True
        main.tabstripMain.SelectedTab = main.tabServers
        ' With an empty grid no dialog opens. The abort is logged, and the tick makes writeLog
        ' append it to the file too.
        main.btnWriteListfile.PerformClick()
        Assert.Contains(" - Server list is empty. Saving file aborted", File.ReadAllText(logfile))
        main.chkWriteLogfile.Checked = False
        main.chkNotifications.Checked = True
        ' With notifications on, the abort entry, logged with True, pops up a message box that
        ' this OK closes.
        Dim popup As New Dialogs(Dialogs.Press("OK"))
        Using popup
            main.btnWriteListfile.PerformClick()
        End Using
        main.chkNotifications.Checked = False
        Assert.Equal(0, popup.Left)
        ' The file holds the first click's two lines, abort and end. The second click ran with the
        ' file unticked.
        Assert.Equal(2, File.ReadAllLines(logfile).Length)
        ' The list gets both entries of each click, four in all, whether or not the file is
        ' written.
        Assert.Equal(4, main.lstLog.Items.Count)
        main.tabstripMain.SelectedTab = main.tabLog
        ' This empties only the list in the window.
        main.btnClearLogfile.PerformClick()
        Assert.Equal(0, main.lstLog.Items.Count)
    End Sub

    <Fact>
    Public Sub BrowseButtonsAndTheDriveLetterList()
        Dim chosen As String = local & "/nsc.ini"
        main.tabstripMain.SelectedTab = main.tabLog
        Using New Dialogs(Dialogs.Choose(chosen))
            main.btnBrowseLogfile.PerformClick()
        End Using
        Assert.Equal(chosen, main.txtLocalLogfile.Text)
        main.tabstripMain.SelectedTab = main.tabSettings
        main.tabSettingsSub.SelectedTab = main.TabSettingsApplication
        ' Answers are taken in order: the file dialog for the compression tool first, then the
        ' folder dialog for the local directory, answered with the Personal folder.
        Using New Dialogs(Dialogs.Choose(chosen), Dialogs.Folder("Personal"))
            main.btnBrowseCompressionTool.PerformClick()
            main.btnBrowseLocalNagiosDirectory.PerformClick()
        End Using
        Assert.Equal(chosen, main.txtCompressionTool.Text)
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal), main.txtLocalNagiosDir.Text)
        main.cmbUseDriveLetter.Focus()
        ' Changing pages moves focus away, so the next Focus raises Enter again.
        main.tabSettingsSub.SelectedTab = main.TabSettingsNagiosserver
        Using New Dialogs(Dialogs.Choose(chosen))
            main.btnBrowseForPSCP.PerformClick()
        End Using
        Assert.Equal(chosen, main.txtCopyEXELocation.Text)
        main.tabSettingsSub.SelectedTab = main.TabSettingsApplication
        main.cmbUseDriveLetter.Focus()
        ' Each of the 26 letters appears once, A to Z, after two Enter events. The Contains check
        ' keeps the second event from adding them again, and here no letter counts as used.
        Assert.Equal(Enumerable.Range(Asc("A"), 26).Select(Function(c) Chr(c)).ToArray(), main.cmbUseDriveLetter.Items.Cast(Of Object)().Select(Function(letter) CChar(letter)).ToArray())
    End Sub
End Class
