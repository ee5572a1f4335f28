Imports System.IO
Imports Xunit

''' <summary>
''' Jobs on remote hosts: a host's C$ share is the folder /host/c$ (MONO_IOMAP=all), logons and
''' drive mappings come from the stand-in in stubs/.
''' </summary>
Public Class RemoteHostTests
    Inherits WindowTest

    Private ReadOnly user As String = Environment.UserName

    Public Sub New()
        Directory.CreateDirectory(local & "/plugins")
        Directory.CreateDirectory(local & "/bin")
        File.WriteAllText(local & "/nsc.ini", "config")
        File.WriteAllText(local & "/plugins/check_disk.cmd", "plugin")
        File.WriteAllText(local & "/bin/agent.exe", "binary")
        Directory.CreateDirectory(local & "/scripts/lib")
        File.WriteAllText(local & "/scripts/lib/helper.txt", "helper")
        For Each host As String In {"nagtest1", "nagtest2"}
            Directory.CreateDirectory("/" & host & "/c$/agent/plugins")
            Directory.CreateDirectory("/" & host & "/c$/agent/bin")
        Next
        main.txtLocalNagiosDir.Text = local
        main.txtPath.Text = "\c$\agent"
        main.txtCfgFile.Text = "nsc.ini"
        main.txtPluginPath.Text = "plugins"
        main.txtBinaryPath.Text = "bin"
        main.txtServiceFilename.Text = "agent.exe"
        main.txtServiceName.Text = "NSClientpp"
        main.txtlogfile.Text = "agent.log"
        main.cmbUseDriveLetter.Text = ""
        main.chkDelDestDir.Checked = False
        main.txtUsername.Text = user
        main.txtDomain.Text = "WORKGROUP"
        main.txtPassword.Text = "secret"
        main.radioUpdateMultipleHosts.Checked = True
        main.DataGridViewServers.Rows.Add(True, "nagtest1", True, user, "WORKGROUP", "secret", "", "")
        main.DataGridViewServers.Rows.Add(True, "nagtest2", False, user, "WORKGROUP", "secret", "", "")
        main.tabstripMain.SelectedTab = main.tabUpdate
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Directory.Delete("/nagtest1", True)
        Directory.Delete("/nagtest2", True)
    End Sub

    Private Function OnHost(ByVal host As String, ByVal file As String) As String
        Return "/" & host & "/c$/agent/" & file
    End Function

    <Fact>
    Public Sub UpdateConfigurationReachesMembersDirectlyAndOthersThroughAMappedDrive()
        main.radioUpdateConfig.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.Equal("config", File.ReadAllText(OnHost("nagtest1", "nsc.ini")))
        Assert.Equal("config", File.ReadAllText(OnHost("nagtest2", "nsc.ini")))
        Assert.True(Logged("Autoselect driveletter A:"))
        Assert.True(Logged("Drive A: unmapped"))
        Assert.False(File.Exists("A:"))
    End Sub

    <Fact>
    Public Sub UpdateAllCopiesTheWholeTreeToMembersAndOthersAndStopsAndStartsTheService()
        main.radioUpdateAll.Checked = True
        main.btnPerformUpdate.PerformClick()
        For Each host As String In {"nagtest1", "nagtest2"}
            Assert.Equal("plugin", File.ReadAllText(OnHost(host, "plugins/check_disk.cmd")))
            Assert.Equal("binary", File.ReadAllText(OnHost(host, "bin/agent.exe")))
            Assert.Equal("helper", File.ReadAllText(OnHost(host, "scripts/lib/helper.txt")))
        Next
        Assert.Empty(Directory.GetFileSystemEntries(Environment.CurrentDirectory, "A:*"))
        Assert.True(Logged("operate_service (STOP) failed! "))
        Assert.True(Logged("operate_service (START) failed! "))
    End Sub

    <Fact>
    Public Sub UpdatePluginsAndServiceOnASingleHost()
        main.radioUpdateSingleHost.Checked = True
        main.chkSingleIsMember.Checked = True
        main.comboSingleHost.Text = "nagtest2"
        main.radioUpdatePlugins.Checked = True
        main.btnPerformUpdate.PerformClick()
        main.radioUpdateService.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.Equal("plugin", File.ReadAllText(OnHost("nagtest2", "plugins/check_disk.cmd")))
        Assert.Equal("binary", File.ReadAllText(OnHost("nagtest2", "bin/agent.exe")))
        Assert.False(File.Exists(OnHost("nagtest1", "bin/agent.exe")))
    End Sub

    <Fact>
    Public Sub AnUnknownUserIsRefusedAndNothingIsCopied()
        main.DataGridViewServers.Rows(0).Cells(3).Value = "no-such-user"
        main.DataGridViewServers.Rows(1).Cells(0).Value = False
        main.radioUpdateConfig.Checked = True
        main.btnPerformUpdate.PerformClick()
        Assert.True(Logged("LogonUser failed with error code : 1326"))
        Assert.False(File.Exists(OnHost("nagtest1", "nsc.ini")))
    End Sub

    <Fact>
    Public Sub ClearLogfilesOnMultipleHostsDeletesEachHostsLogInTheRootDirectory()
        For Each host As String In {"nagtest1", "nagtest2"}
            File.WriteAllText(OnHost(host, "agent.log"), "log")
            File.WriteAllText(OnHost(host, "keep.txt"), "keep")
        Next
        main.btnClearLogfiles.PerformClick()
        Assert.False(File.Exists(OnHost("nagtest1", "agent.log")))
        Assert.False(File.Exists(OnHost("nagtest2", "agent.log")))
        Assert.True(File.Exists(OnHost("nagtest1", "keep.txt")))
        Assert.True(File.Exists(OnHost("nagtest2", "keep.txt")))
    End Sub

    <Fact>
    Public Sub ClearLogfileOnASingleHostAsksFirst()
        File.WriteAllText(OnHost("nagtest1", "agent.log"), "log")
        main.radioUpdateSingleHost.Checked = True
        main.chkSingleIsMember.Checked = True
        main.comboSingleHost.Text = "nagtest1"
        Using New Dialogs(Dialogs.Press("No"))
            main.btnClearLogfiles.PerformClick()
        End Using
        Assert.True(File.Exists(OnHost("nagtest1", "agent.log")))
        Using New Dialogs(Dialogs.Press("Yes"))
            main.btnClearLogfiles.PerformClick()
        End Using
        Assert.False(File.Exists(OnHost("nagtest1", "agent.log")))
    End Sub

    <Fact>
    Public Sub StatusOfAllUsesEachTickedRowsOwnCredentials()
        main.txtUsername.Text = ""
        main.DataGridViewServers.Rows(0).Cells(4).Value = ""
        main.DataGridViewServers.Rows(1).Cells(0).Value = False
        main.tabstripMain.SelectedTab = main.tabServers
        main.btnStatusAll.PerformClick()
        Assert.Equal("Error", main.DataGridViewServers.Rows(0).Cells(7).Value)
        Assert.Equal("", main.DataGridViewServers.Rows(1).Cells(7).Value)
    End Sub

    <Fact>
    Public Sub TheProgramRunsUnderItsOwnAccountAgainAfterEachRow()
        Dim own As String = Security.Principal.WindowsIdentity.GetCurrent().Name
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
    Public Sub StartAndStopServicesReachEveryTickedHost()
        main.btnStartService.PerformClick()
        Assert.Equal(2, main.lstLog.Items.Cast(Of String)().Count(Function(entry) entry.Contains("operate_service (START) failed!")))
        main.radioUpdateSingleHost.Checked = True
        main.chkSingleIsMember.Checked = False
        main.comboSingleHost.Text = "nagtest1"
        main.lstLog.Items.Clear()
        Dim refused As New Dialogs(Dialogs.Press("OK"))
        Using refused
            main.btnStopService.PerformClick()
        End Using
        Assert.Equal(0, refused.Left)
        Assert.False(Logged("operate_service"))
        main.chkSingleIsMember.Checked = True
        main.btnStopService.PerformClick()
        Assert.True(Logged("operate_service (STOP) failed! "))
    End Sub
End Class
