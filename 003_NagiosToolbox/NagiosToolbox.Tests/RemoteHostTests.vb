Imports System.IO
Imports Xunit

''' <summary>
''' Jobs on remote hosts: a host's C$ share is the folder /host/c$ (MONO_IOMAP=all), logons,
''' drive mappings and the hosts' services come from the stand-ins in stubs/. The first host is a
''' domain member, the second is reached through a mapped drive; each host's service runs at the
''' start of a test.
''' </summary>
Public Class RemoteHostTests
    Inherits WindowTest

    ''' <summary>
    ''' Every row logs on as the account running the tests.
    ''' </summary>
    Private ReadOnly user As String = Environment.UserName

    ''' <summary>
    ''' Unlike the update tests in the other project, nsc.ini sits at the local root, and
    ''' scripts/lib holds a nested file to show that copies recurse. Each host gets its c$/agent
    ''' plugins and bin folders and a running service.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(local & "/plugins")
        Directory.CreateDirectory(local & "/bin")
        File.WriteAllText(local & "/nsc.ini", "config")
        File.WriteAllText(local & "/plugins/check_disk.cmd", "plugin")
        File.WriteAllText(local & "/bin/agent.exe", "binary")
        Directory.CreateDirectory(local & "/scripts/lib")
        File.WriteAllText(local & "/scripts/lib/helper.txt", "helper")
        For Each host As String In hosts
            Directory.CreateDirectory("/" & host & "/c$/agent/plugins")
            Directory.CreateDirectory("/" & host & "/c$/agent/bin")
            Directory.CreateDirectory("/" & host & "/services")
            File.WriteAllText(ServiceOn(host), "Running")
        Next
        main.txtLocalNagiosDir.Text = local
        ' Here the share is part of the remote path.
        main.txtPath.Text = "\c$\agent"
        main.txtCfgFile.Text = "nsc.ini"
        main.txtPluginPath.Text = "plugins"
        main.txtBinaryPath.Text = "bin"
        main.txtServiceFilename.Text = "agent.exe"
        main.txtServiceName.Text = "NSClientpp"
        main.txtlogfile.Text = "agent.log"
        ' An empty drive letter makes the program pick one itself, as the "Autoselect driveletter
        ' A:" log entry shows.
        main.cmbUseDriveLetter.Text = ""
        main.chkDelDestDir.Checked = False
        main.txtUsername.Text = user
        main.txtDomain.Text = "WORKGROUP"
        main.txtPassword.Text = "secret"
        main.radioUpdateMultipleHosts.Checked = True
        ' Row cells: use, host, member tick, user, domain, password, then IP and status. The first
        ' host is a member and the second is not.
        main.DataGridViewServers.Rows.Add(True, hosts(0), True, user, "WORKGROUP", "secret", "", "")
        main.DataGridViewServers.Rows.Add(True, hosts(1), False, user, "WORKGROUP", "secret", "", "")
        main.tabstripMain.SelectedTab = main.tabUpdate
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        For Each host As String In hosts
            ' No existence check is needed here because the constructor always creates each host's
            ' folder.
            Directory.Delete("/" & host, True)
        Next
    End Sub

    Private Function OnHost(ByVal host As String, ByVal file As String) As String
        Return "/" & host & "/c$/agent/" & file
    End Function

    <Fact>
    Public Sub UpdateConfigurationReachesMembersDirectlyAndOthersThroughAMappedDrive()
        main.radioUpdateConfig.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.Equal("config", File.ReadAllText(OnHost(hosts(0), "nsc.ini")))
        Assert.Equal("config", File.ReadAllText(OnHost(hosts(1), "nsc.ini")))
        Assert.True(Logged("Autoselect driveletter A:"))
        Assert.True(Logged("Drive A: unmapped"))
        Assert.False(File.Exists("A:"))
    End Sub

    <Fact>
    Public Sub UpdateAllCopiesTheWholeTreeToMembersAndOthersAndStopsAndStartsTheService()
        main.radioUpdateAll.Checked = True
        main.btnPerformUpdate.PerformClick()
        For Each host As String In hosts
            Assert.Equal("plugin", File.ReadAllText(OnHost(host, "plugins/check_disk.cmd")))
            Assert.Equal("binary", File.ReadAllText(OnHost(host, "bin/agent.exe")))
            Assert.Equal("helper", File.ReadAllText(OnHost(host, "scripts/lib/helper.txt")))
        Next
        Assert.Empty(Directory.GetFileSystemEntries(Environment.CurrentDirectory, "A:*"))
        Assert.True(Logged("STOP: NSClientpp on " & hosts(1)))
        Assert.False(Logged("operate_service"))
        Assert.Equal({"Running", "Running"}, Services())
        ' With the source missing, the services still end up running.
        main.txtLocalNagiosDir.Text = local & "/missing"
        main.btnPerformUpdate.PerformClick()
        Assert.Equal({"Running", "Running"}, Services())
    End Sub

    <Fact>
    Public Sub UpdatePluginsAndServiceOnASingleHost()
        main.radioUpdateSingleHost.Checked = True
        ' The single-host member box decides how the host is reached, even though this host's row
        ' says it is not a member.
        main.chkSingleIsMember.Checked = True
        main.comboSingleHost.Text = hosts(1)
        main.radioUpdatePlugins.Checked = True
        main.btnPerformUpdate.PerformClick()
        main.radioUpdateService.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.Equal("plugin", File.ReadAllText(OnHost(hosts(1), "plugins/check_disk.cmd")))
        Assert.Equal("binary", File.ReadAllText(OnHost(hosts(1), "bin/agent.exe")))
        Assert.False(File.Exists(OnHost(hosts(0), "bin/agent.exe")))
        Assert.True(Logged("START: NSClientpp on " & hosts(1)))
        Assert.Equal({"Running", "Running"}, Services())
        ' As a non-member, the single host is reached with the non-member user and password; the
        ' general user box is blank, and no mapped-drive entry remains afterwards.
        main.chkSingleIsMember.Checked = False
        main.txtUsername.Text = ""
        main.txtUserNonMember.Text = user
        main.txtPasswordNonMember.Text = "secret"
        main.radioUpdateConfig.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.Equal("config", File.ReadAllText(OnHost(hosts(1), "nsc.ini")))
        Assert.Empty(Directory.GetFileSystemEntries(Environment.CurrentDirectory, "A:*"))
    End Sub

    <Fact>
    Public Sub AnUnknownUserIsRefusedAndNothingIsCopied()
        ' The first row's unknown user fails at logon with error 1326, and the second row is
        ' unticked, so nothing is copied anywhere.
        main.DataGridViewServers.Rows(0).Cells(3).Value = "no-such-user"
        main.DataGridViewServers.Rows(1).Cells(0).Value = False
        main.radioUpdateConfig.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.True(Logged("LogonUser failed with error code : 1326"))
        Assert.False(File.Exists(OnHost(hosts(0), "nsc.ini")))
    End Sub

    <Fact>
    Public Sub ClearLogfilesOnMultipleHostsDeletesEachHostsLogInTheRootDirectory()
        For Each host As String In hosts
            File.WriteAllText(OnHost(host, "agent.log"), "log")
            File.WriteAllText(OnHost(host, "keep.txt"), "keep")
        Next
        main.btnClearLogfiles.PerformClick()
        Assert.False(File.Exists(OnHost(hosts(0), "agent.log")))
        Assert.False(File.Exists(OnHost(hosts(1), "agent.log")))
        Assert.True(File.Exists(OnHost(hosts(0), "keep.txt")))
        Assert.True(File.Exists(OnHost(hosts(1), "keep.txt")))
        Assert.Equal(2, main.lstLog.Items.Cast(Of String)().Count(Function(entry) entry.Contains("START: NSClientpp")))
        Assert.Equal({"Running", "Running"}, Services())
        For Each host As String In hosts
            File.WriteAllText(OnHost(host, "agent.log"), "log")
        Next
        ' A failed logon on the first row leaves that host's log but does not stop the job from
        ' clearing the second host's log.
        main.DataGridViewServers.Rows(0).Cells(3).Value = "no-such-user"
        main.btnClearLogfiles.PerformClick()
        Assert.True(File.Exists(OnHost(hosts(0), "agent.log")))
        Assert.False(File.Exists(OnHost(hosts(1), "agent.log")))
    End Sub

    <Fact>
    Public Sub ClearLogfileOnASingleHostAsksFirst()
        File.WriteAllText(OnHost(hosts(0), "agent.log"), "log")
        main.radioUpdateSingleHost.Checked = True
        main.chkSingleIsMember.Checked = True
        main.comboSingleHost.Text = hosts(0)
        ' No keeps the log; Yes deletes it and restarts the service on that host.
        Using New Dialogs(Dialogs.Press("No"))
            main.btnClearLogfiles.PerformClick()
        End Using
        Assert.True(File.Exists(OnHost(hosts(0), "agent.log")))
        Using New Dialogs(Dialogs.Press("Yes"))
            main.btnClearLogfiles.PerformClick()
        End Using
        Assert.False(File.Exists(OnHost(hosts(0), "agent.log")))
        Assert.True(Logged("START: NSClientpp on " & hosts(0)))
        Assert.Equal({"Running", "Running"}, Services())
    End Sub

    <Fact>
    Public Sub StatusOfAllUsesEachTickedRowsOwnCredentialsAndRunningTicksOnlyThoseRows()
        ' The second host's service is stopped. The general user box and the first row's password
        ' are blanked, so each row is checked with the credentials still in that row, and column 7
        ' receives each host's status.
        File.WriteAllText(ServiceOn(hosts(1)), "Stopped")
        main.txtUsername.Text = ""
        main.DataGridViewServers.Rows(0).Cells(4).Value = ""
        main.tabstripMain.SelectedTab = main.tabServers
        main.btnStatusAll.PerformClick()
        Assert.Equal({"Running", "Stopped"}, {main.DataGridViewServers.Rows(0).Cells(7).Value, main.DataGridViewServers.Rows(1).Cells(7).Value})
        ' The menu ticks exactly the rows whose status is Running and unticks the rest.
        main.tsToggleNonErrorUse.PerformClick()
        Assert.Equal({True, False}, {main.DataGridViewServers.Rows(0).Cells(0).Value, main.DataGridViewServers.Rows(1).Cells(0).Value})
    End Sub

    <Fact>
    Public Sub TheProgramRunsUnderItsOwnAccountAgainAfterEachRow()
        Dim own As String = Security.Principal.WindowsIdentity.GetCurrent().Name
        ' The first row logs on as a different account; after both the status job and the update
        ' the program's identity must be the captured one.
        main.DataGridViewServers.Rows(0).Cells(3).Value = "nobody"
        main.DataGridViewServers.Rows(1).Cells(0).Value = False
        main.tabstripMain.SelectedTab = main.tabServers
        main.btnStatusAll.PerformClick()
        Assert.Equal(own, Security.Principal.WindowsIdentity.GetCurrent().Name)
        main.tabstripMain.SelectedTab = main.tabUpdate
        main.radioUpdateConfig.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.Equal(own, Security.Principal.WindowsIdentity.GetCurrent().Name)
    End Sub

    <Fact>
    Public Sub StartAndStopServicesReachEveryTickedHostOrTheSingleHost()
        main.btnStopService.PerformClick()
        Assert.Equal({"Stopped", "Stopped"}, Services())
        main.btnStartService.PerformClick()
        Assert.Equal({"Running", "Running"}, Services())
        main.radioUpdateSingleHost.Checked = True
        main.chkSingleIsMember.Checked = False
        main.comboSingleHost.Text = hosts(0)
        ' In non-member single-host mode with no non-member credentials set, the stop is refused
        ' with one dialog and no service changes.
        Dim refused As New Dialogs(Dialogs.Press("OK"))
        Using refused
            main.btnStopService.PerformClick()
        End Using
        Assert.Equal(0, refused.Left)
        Assert.Equal({"Running", "Running"}, Services())
        main.chkSingleIsMember.Checked = True
        ' As a member the single host's service stops, confirmed by one dialog, and the other
        ' host's service keeps running.
        Dim done As New Dialogs(Dialogs.Press("OK"))
        Using done
            main.btnStopService.PerformClick()
        End Using
        Assert.Equal(0, done.Left)
        Assert.Equal({"Stopped", "Running"}, Services())
        Assert.False(Logged("operate_service"))
    End Sub

    <Fact>
    Public Sub AnUnknownServiceEndsInTheErrorPath()
        main.txtServiceName.Text = "NoSuchService"
        main.btnStartService.PerformClick()
        ' Each of the two ticked hosts logs one START failure, and no service changes state.
        Assert.Equal(2, main.lstLog.Items.Cast(Of String)().Count(Function(entry) entry.Contains("operate_service (START) failed!")))
        Assert.Equal({"Running", "Running"}, Services())
    End Sub
End Class
