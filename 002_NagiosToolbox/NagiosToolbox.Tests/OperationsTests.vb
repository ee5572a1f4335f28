Imports System.IO
Imports Xunit

''' <summary>
''' The Update tab's jobs on the hosts of the Servers tab. A host's C$ share is the folder
''' /host/c$ (MONO_IOMAP=all); logons and the hosts' services come from the stand-ins in stubs/:
''' each host's service runs at the start of a test.
''' </summary>
Public Class OperationsTests
    Inherits WindowTest

    ''' <summary>
    ''' Gives the local tree a file in bin and in plugins whose contents ("config", "binary",
    ''' "plugin") identify what was copied. Each host gets a ticked row and a service file set to
    ''' Running. A last, unticked row is added, and no folders or service file are made for its
    ''' host.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(local & "/plugins")
        Directory.CreateDirectory(local & "/bin")
        File.WriteAllText(local & "/bin/nsc.ini", "config")
        File.WriteAllText(local & "/bin/agent.exe", "binary")
        File.WriteAllText(local & "/plugins/check_disk.cmd", "plugin")
        For Each host As String In hosts
            ' Row cells in grid order: use tick, host, user, domain, password.
            main.DataGridViewServers.Rows.Add(True, host, Environment.UserName, "WORKGROUP", "secret")
            Directory.CreateDirectory("/" & host & "/services")
            File.WriteAllText(ServiceOn(host), "Running")
        Next
        main.DataGridViewServers.Rows.Add(False, "unused", Environment.UserName, "WORKGROUP", "secret")
        main.txtLocalNagiosDir.Text = local
        ' The remote path is relative to the share root, so copies land under /host/C$/agent as
        ' OnHost expects.
        main.txtPath.Text = "\agent"
        main.txtCfgFile.Text = "nsc.ini"
        main.txtServiceName.Text = "NSClientpp"
        main.txtServiceFilename.Text = "agent.exe"
        ' Matches LogOf, so a clear-log job finds the file that MakeShares writes.
        main.txtlogfile.Text = "\agent\agent.log"
        main.txtUsername.Text = Environment.UserName
        main.txtDomain.Text = "WORKGROUP"
        main.txtPassword.Text = "secret"
        ' The single-host asserts treat localhost as the first entry of hosts and expect the
        ' second host to be left alone.
        main.comboSingleHost.Text = "localhost"
        main.radioUpdateMultipleHosts.Checked = True
        ' Button.PerformClick raises Click only when the button can be selected, so the tab
        ' holding a test's buttons must be selected first; the other tests switch tabs for the
        ' same reason.
        main.tabstripMain.SelectedTab = main.tabUpdate
    End Sub

    ''' <summary>
    ''' Removes each host's folder tree recursively after the base cleanup, so shares, logs and
    ''' service files do not carry over into the next test.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        For Each host As String In hosts
            If Directory.Exists("/" & host) Then Directory.Delete("/" & host, True)
        Next
    End Sub

    ''' <summary>
    ''' Updates write to \\host\C$ and the log is cleared in \\host\c$, as the code names them: one
    ''' share on Windows, two folders here, so each test makes only the one that its job uses.
    ''' </summary>
    Private Sub MakeShares(ByVal share As String)
        ' Both target folders are made for every host up front. Only the lower-case c$ variant
        ' gets a log file, for the clear-log tests to delete.
        For Each host As String In hosts
            Directory.CreateDirectory("/" & host & "/" & share & "/agent/bin")
            Directory.CreateDirectory("/" & host & "/" & share & "/agent/plugins")
            If share = "c$" Then File.WriteAllText(LogOf(host), "log")
        Next
    End Sub

    ''' <summary>
    ''' Upper-case C$ here and lower-case c$ in LogOf match the argument given to MakeShares for
    ''' each kind of job.
    ''' </summary>
    Private Function OnHost(ByVal host As String, ByVal file As String) As String
        Return "/" & host & "/C$/agent/" & file
    End Function

    Private Function LogOf(ByVal host As String) As String
        Return "/" & host & "/c$/agent/agent.log"
    End Function

    ''' <summary>
    ''' Counts the log entries that contain the text as a substring, so "STOP: NSClientpp" matches
    ''' that entry for every host.
    ''' </summary>
    Private Function Entries(ByVal text As String) As Integer
        Return main.lstLog.Items.Cast(Of String)().Count(Function(entry) entry.Contains(text))
    End Function

    ''' <summary>
    ''' Every modal dialog the click opens gets the next answer in order. With no answers given, any
    ''' dialog is closed with its first button and counted as unexpected. Leaving the Using block
    ''' stops the answering timer.
    ''' </summary>
    Private Sub Click(ByVal button As Button, ByVal ParamArray answers() As Action(Of Form))
        Using New Dialogs(answers)
            button.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SingleHostRadioEnablesTheHostComboListingTheTickedServers()
        main.radioUpdateSingleHost.Checked = True
        Assert.True(main.comboSingleHost.Enabled)
        Assert.True(main.btnSingleStatus.Enabled)
        ' Adds a ticked row with no host name, so the refreshed list must hold an empty entry as
        ' well.
        main.DataGridViewServers.Rows.Add(True)
        main.comboSingleHost.Focus()
        ' The expected list is the empty name followed by the hosts in ascending order, without
        ' the unticked row's host. The empty string sorts before any text.
        Assert.Equal({""}.Concat(hosts.OrderBy(Function(h) h)).ToArray(), main.comboSingleHost.Items.Cast(Of String)().ToArray())
        main.radioUpdateMultipleHosts.Checked = True
        Assert.False(main.comboSingleHost.Enabled)
        Assert.False(main.btnSingleStatus.Enabled)
    End Sub

    <Fact>
    Public Sub ServiceOperationsReachEveryTickedHostOrTheSingleHost()
        ' In multiple-host mode one click stops the service on every ticked host, and no dialog is
        ' answered.
        Click(main.btnStopNRPE)
        Assert.Equal({"Stopped", "Stopped"}, Services())
        Click(main.btnStartService)
        Assert.Equal({"Running", "Running"}, Services())
        main.radioUpdateSingleHost.Checked = True
        ' In single-host mode a confirmation dialog is answered OK and only the first host's
        ' service stops.
        Click(main.btnStopNRPE, Dialogs.Press("OK"))
        Assert.Equal({"Stopped", "Running"}, Services())
        Click(main.btnSingleStatus, Dialogs.Press("OK"))
        Assert.True(Logged("STATUS: NSClientpp on localhost"))
        ' No entry of the "Operation ..._SERVICE" form seen on failures was logged.
        Assert.Equal(0, Entries("_SERVICE"))
    End Sub

    <Fact>
    Public Sub AFailedLogonStopsTheJobAndAFailedJobEndsUnderTheProgramsOwnAccount()
        ' The current identity is captured before the job, to be compared after a job that fails
        ' partway.
        Dim own As String = Security.Principal.WindowsIdentity.GetCurrent().Name
        ' A logon that fails stops the job before any service is touched.
        main.txtUsername.Text = "no-such-user"
        Click(main.btnStopNRPE)
        Assert.Equal({"Running", "Running"}, Services())
        main.txtUsername.Text = "nobody"
        ' The extra ticked row without a host name makes the job fail after logging on; the
        ' program's identity must afterwards be the one captured above.
        main.DataGridViewServers.Rows.Add(True)
        Click(main.btnStopNRPE)
        Assert.Equal(own, Security.Principal.WindowsIdentity.GetCurrent().Name)
    End Sub

    <Fact>
    Public Sub AnUnknownServiceEndsInTheErrorMessage()
        main.txtServiceName.Text = "NoSuchService"
        ' Each ticked host fails once, and each failure opens one dialog answered OK and logs one
        ' "Operation START_SERVICE" entry, so there are two of each; no service changes state.
        Click(main.btnStartService, Dialogs.Press("OK"), Dialogs.Press("OK"))
        Assert.Equal(2, Entries("Operation START_SERVICE"))
        Assert.Equal({"Running", "Running"}, Services())
    End Sub

    <Fact>
    Public Sub ClearLogfilesStopsDeletesAndStartsOnEveryTickedHost()
        ' The job deletes each ticked host's log between one stop and one start logged per host,
        ' and leaves every service running.
        MakeShares("c$")
        Click(main.btnClearLogfiles)
        Assert.False(File.Exists(LogOf(hosts(0))))
        Assert.False(File.Exists(LogOf(hosts(1))))
        Assert.Equal(2, Entries("STOP: NSClientpp"))
        Assert.Equal(2, Entries("START: NSClientpp"))
        Assert.Equal({"Running", "Running"}, Services())
    End Sub

    <Fact>
    Public Sub ClearLogfileOnASingleHostAsksFirst()
        MakeShares("c$")
        main.radioUpdateSingleHost.Checked = True
        ' No keeps the log; Yes deletes only the single host's log, and the second host's log
        ' stays.
        Click(main.btnClearLogfiles, Dialogs.Press("No"))
        Assert.True(File.Exists(LogOf("localhost")))
        Click(main.btnClearLogfiles, Dialogs.Press("Yes"))
        Assert.False(File.Exists(LogOf("localhost")))
        Assert.True(File.Exists(LogOf(hosts(1))))
    End Sub

    <Fact>
    Public Sub UpdateConfigurationOnMultipleHosts()
        ' The configuration update copies bin/nsc.ini from the local tree into each ticked host's
        ' agent folder.
        MakeShares("C$")
        main.radioUpdateConfig.Checked = True
        Click(main.btnPerformUpdate)
        Assert.Equal("config", File.ReadAllText(OnHost(hosts(0), "bin/nsc.ini")))
        Assert.Equal("config", File.ReadAllText(OnHost(hosts(1), "bin/nsc.ini")))
    End Sub

    <Fact>
    Public Sub UpdateAllCopiesTheTreeBetweenStopAndStart()
        MakeShares("C$")
        main.radioUpdateSingleHost.Checked = True
        ' Single-host mode plus Update all: the whole tree reaches localhost between one stop and
        ' one start, and the second host gets nothing.
        main.radioUpdateAll.Checked = True
        Click(main.btnPerformUpdate)
        Assert.Equal("binary", File.ReadAllText(OnHost("localhost", "bin/agent.exe")))
        Assert.Equal("plugin", File.ReadAllText(OnHost("localhost", "plugins/check_disk.cmd")))
        Assert.Equal(1, Entries("STOP: NSClientpp on localhost"))
        Assert.Equal(1, Entries("START: NSClientpp on localhost"))
        Assert.Equal(0, Entries("_SERVICE"))
        Assert.Equal({"Running", "Running"}, Services())
        Assert.False(File.Exists(OnHost(hosts(1), "bin/agent.exe")))
        ' With the source folder missing, one dialog is answered OK and both services are still
        ' running after the failed job.
        main.txtLocalNagiosDir.Text = local & "/missing"
        Click(main.btnPerformUpdate, Dialogs.Press("OK"))
        Assert.Equal({"Running", "Running"}, Services())
    End Sub

    <Fact>
    Public Sub UpdatePluginsAndServiceOnASingleHost()
        MakeShares("C$")
        main.radioUpdateSingleHost.Checked = True
        main.radioUpdatePlugins.Checked = True
        Click(main.btnPerformUpdate)
        Assert.Equal("plugin", File.ReadAllText(OnHost("localhost", "plugins/check_disk.cmd")))
        ' The service update copies the agent binary and logs a start for the single host.
        main.radioUpdateService.Checked = True
        Click(main.btnPerformUpdate)
        Assert.Equal("binary", File.ReadAllText(OnHost("localhost", "bin/agent.exe")))
        Assert.Equal(1, Entries("START: NSClientpp on localhost"))
        Assert.Equal({"Running", "Running"}, Services())
    End Sub

    <Fact>
    Public Sub LogIsWrittenToTheFileOnlyWhenTickedAndClearEmptiesTheList()
        Dim logfile As String = local & "/toolbox.log"
        ' While the box is ticked, each log line is also appended to this file. Update
        ' configuration is the choice when no update radio has been set.
        main.txtLocalLogfile.Text = logfile
        main.chkWriteLogfile.Checked = True
        Click(main.btnPerformUpdate)
        Assert.Contains(" - Update operation (configuration) started", File.ReadAllText(logfile))
        main.chkWriteLogfile.Checked = False
        ' With the box unticked the file's line count must stay the same after another update.
        Dim written As Integer = File.ReadAllLines(logfile).Length
        Click(main.btnPerformUpdate)
        Assert.Equal(written, File.ReadAllLines(logfile).Length)
        main.txtLocalLogfile.Text = local & "/no-such-folder/toolbox.log"
        main.chkWriteLogfile.Checked = True
        ' The list is emptied so that the checks below see only this run, in which the log file's
        ' folder does not exist.
        main.lstLog.Items.Clear()
        Click(main.btnPerformUpdate)
        main.chkWriteLogfile.Checked = False
        ' A failed write is reported in the list and the update still runs to its end.
        Assert.True(Logged("Write to logfile failed!"))
        Assert.True(Logged("Update operation ended"))
        Assert.NotEqual(0, main.lstLog.Items.Count)
        main.tabstripMain.SelectedTab = main.tabLog
        ' The Log tab's clear button empties the in-window log list.
        main.btnClearLogfile.PerformClick()
        Assert.Equal(0, main.lstLog.Items.Count)
    End Sub

    <Fact>
    Public Sub BrowseButtonsFillTheirBoxes()
        Dim chosen As String = local & "/bin/agent.exe"
        main.tabstripMain.SelectedTab = main.tabLog
        ' The Log tab is selected first so that its browse button can be clicked. The chosen path
        ' goes into the logfile box.
        Click(main.btnBrowseLogfile, Dialogs.Choose(chosen))
        Assert.Equal(chosen, main.txtLocalLogfile.Text)
        main.tabstripMain.SelectedTab = main.tabSettings
        main.tabSettingsSub.SelectedTab = main.TabSettingsNagiosserver
        Click(main.btnBrowseForPSCP, Dialogs.Choose(chosen))
        Assert.Equal(chosen, main.txtPSCPLocation.Text)
        main.tabSettingsSub.SelectedTab = main.TabSettingsApplication
        ' Selects the Desktop node in the folder dialog; the box must then hold the Desktop
        ' special folder path.
        Click(main.btnBrowseDirectory, Dialogs.Folder("Desktop"))
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), main.txtLocalNagiosDir.Text)
    End Sub
End Class
