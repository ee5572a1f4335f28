Imports System.ComponentModel

Partial Public Class formMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tabstripMain = New System.Windows.Forms.TabControl
        Me.tabUpdate = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnPutlatest = New System.Windows.Forms.Button
        Me.btnGetLatest = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.grpUpdateAmount = New System.Windows.Forms.GroupBox
        Me.chkSingleIsMember = New System.Windows.Forms.CheckBox
        Me.btnStartService = New System.Windows.Forms.Button
        Me.btnStopService = New System.Windows.Forms.Button
        Me.btnClearLogfiles = New System.Windows.Forms.Button
        Me.btnSingleStatus = New System.Windows.Forms.Button
        Me.comboSingleHost = New System.Windows.Forms.ComboBox
        Me.radioUpdateMultipleHosts = New System.Windows.Forms.RadioButton
        Me.radioUpdateSingleHost = New System.Windows.Forms.RadioButton
        Me.UpdateWhat = New System.Windows.Forms.GroupBox
        Me.btnPerformUpdate = New System.Windows.Forms.Button
        Me.radioUpdateService = New System.Windows.Forms.RadioButton
        Me.radioUpdatePlugins = New System.Windows.Forms.RadioButton
        Me.radioUpdateConfig = New System.Windows.Forms.RadioButton
        Me.radioUpdateAll = New System.Windows.Forms.RadioButton
        Me.tabSettings = New System.Windows.Forms.TabPage
        Me.tabSettingsSub = New System.Windows.Forms.TabControl
        Me.TabSettingsAccount = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtPasswordNonMember = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtUserNonMember = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDomain = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabSettingsDestinationHost = New System.Windows.Forms.TabPage
        Me.lblDefinitionFile = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnLoadSettings = New System.Windows.Forms.Button
        Me.btnSaveSettings = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtBinaryPath = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtPluginPath = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtServiceFilename = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCfgFile = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtlogfile = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtServiceName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabSettingsApplication = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkUseVersioning = New System.Windows.Forms.CheckBox
        Me.chkDelDestDir = New System.Windows.Forms.CheckBox
        Me.chkWriteLogfile = New System.Windows.Forms.CheckBox
        Me.btnBackupNow = New System.Windows.Forms.Button
        Me.txtCompressionCommandline = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnBrowseCompressionTool = New System.Windows.Forms.Button
        Me.txtCompressionTool = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.chkBackupLocalNagiosDir = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbUseDriveLetter = New System.Windows.Forms.ComboBox
        Me.btnBrowseLocalNagiosDirectory = New System.Windows.Forms.Button
        Me.txtLocalNagiosDir = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkNotifications = New System.Windows.Forms.CheckBox
        Me.TabSettingsNagiosserver = New System.Windows.Forms.TabPage
        Me.linkBrowseNagios = New System.Windows.Forms.LinkLabel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCopyEXECommandlinePUT = New System.Windows.Forms.TextBox
        Me.txtCopyEXECommandlineGET = New System.Windows.Forms.TextBox
        Me.txtLinuxPath = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCopyEXEPassword = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCopyEXEUser = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnBrowseForPSCP = New System.Windows.Forms.Button
        Me.txtCopyEXELocation = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNagiosServer = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabLog = New System.Windows.Forms.TabPage
        Me.btnClearLogfile = New System.Windows.Forms.Button
        Me.btnBrowseLogfile = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLocalLogfile = New System.Windows.Forms.TextBox
        Me.lstLog = New System.Windows.Forms.ListBox
        Me.tabServers = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.btnGetIPs = New System.Windows.Forms.Button
        Me.btnStatusAll = New System.Windows.Forms.Button
        Me.btnClearServers = New System.Windows.Forms.Button
        Me.btnDeleteServer = New System.Windows.Forms.Button
        Me.btnAddServer = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblListFile = New System.Windows.Forms.Label
        Me.btnOpenServerList = New System.Windows.Forms.Button
        Me.btnWriteListfile = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.DataGridViewServers = New System.Windows.Forms.DataGridView
        Me.colUse = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ContextMenuGridUse = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsToggleAllUse = New System.Windows.Forms.ToolStripMenuItem
        Me.tsClearUse = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSetAllUse = New System.Windows.Forms.ToolStripMenuItem
        Me.tsToggleNonErrorUse = New System.Windows.Forms.ToolStripMenuItem
        Me.tsseperator = New System.Windows.Forms.ToolStripSeparator
        Me.tsInsertAdminUse = New System.Windows.Forms.ToolStripMenuItem
        Me.colServer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMember1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ContextMenuGridMember = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsToggleAllMember = New System.Windows.Forms.ToolStripMenuItem
        Me.tsClearAllmember = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSetAllMember = New System.Windows.Forms.ToolStripMenuItem
        Me.colAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDomain = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPassword = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colIP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tabAbout = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.linkSourceforge = New System.Windows.Forms.LinkLabel
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.ADSearch = New System.DirectoryServices.DirectorySearcher
        Me.Label22 = New System.Windows.Forms.Label
        Me.testbox = New System.Windows.Forms.TextBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.FormMainBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabstripMain.SuspendLayout()
        Me.tabUpdate.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpUpdateAmount.SuspendLayout()
        Me.UpdateWhat.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tabSettingsSub.SuspendLayout()
        Me.TabSettingsAccount.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabSettingsDestinationHost.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabSettingsApplication.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabSettingsNagiosserver.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabLog.SuspendLayout()
        Me.tabServers.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridViewServers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGridUse.SuspendLayout()
        Me.ContextMenuGridMember.SuspendLayout()
        Me.tabAbout.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormMainBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabstripMain
        '
        Me.tabstripMain.Controls.Add(Me.tabUpdate)
        Me.tabstripMain.Controls.Add(Me.tabSettings)
        Me.tabstripMain.Controls.Add(Me.tabLog)
        Me.tabstripMain.Controls.Add(Me.tabServers)
        Me.tabstripMain.Controls.Add(Me.tabAbout)
        Me.tabstripMain.HotTrack = True
        Me.tabstripMain.Location = New System.Drawing.Point(0, 82)
        Me.tabstripMain.Name = "tabstripMain"
        Me.tabstripMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabstripMain.SelectedIndex = 0
        Me.tabstripMain.Size = New System.Drawing.Size(613, 337)
        Me.tabstripMain.TabIndex = 1
        '
        'tabUpdate
        '
        Me.tabUpdate.Controls.Add(Me.Label13)
        Me.tabUpdate.Controls.Add(Me.GroupBox6)
        Me.tabUpdate.Controls.Add(Me.lblStatus)
        Me.tabUpdate.Controls.Add(Me.grpUpdateAmount)
        Me.tabUpdate.Controls.Add(Me.UpdateWhat)
        Me.tabUpdate.Location = New System.Drawing.Point(4, 22)
        Me.tabUpdate.Name = "tabUpdate"
        Me.tabUpdate.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUpdate.Size = New System.Drawing.Size(605, 311)
        Me.tabUpdate.TabIndex = 0
        Me.tabUpdate.Text = "Operations"
        Me.tabUpdate.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 286)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(311, 15)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "* While updating, the service will be stopped and started again automatically!"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnPutlatest)
        Me.GroupBox6.Controls.Add(Me.btnGetLatest)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 200)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(237, 70)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Nagios server operations"
        '
        'btnPutlatest
        '
        Me.btnPutlatest.Location = New System.Drawing.Point(116, 19)
        Me.btnPutlatest.Name = "btnPutlatest"
        Me.btnPutlatest.Size = New System.Drawing.Size(101, 35)
        Me.btnPutlatest.TabIndex = 12
        Me.btnPutlatest.Text = "Put nagios data"
        Me.ToolTips.SetToolTip(Me.btnPutlatest, "Putting the nagios data folder from the nagios server via the selected tool.")
        Me.btnPutlatest.UseVisualStyleBackColor = True
        '
        'btnGetLatest
        '
        Me.btnGetLatest.Location = New System.Drawing.Point(9, 19)
        Me.btnGetLatest.Name = "btnGetLatest"
        Me.btnGetLatest.Size = New System.Drawing.Size(101, 35)
        Me.btnGetLatest.TabIndex = 11
        Me.btnGetLatest.Text = "Get nagios data"
        Me.ToolTips.SetToolTip(Me.btnGetLatest, "Getting the nagios data folder from the nagios server via the selected tool.")
        Me.btnGetLatest.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(16, 273)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblStatus.TabIndex = 9
        '
        'grpUpdateAmount
        '
        Me.grpUpdateAmount.Controls.Add(Me.chkSingleIsMember)
        Me.grpUpdateAmount.Controls.Add(Me.btnStartService)
        Me.grpUpdateAmount.Controls.Add(Me.btnStopService)
        Me.grpUpdateAmount.Controls.Add(Me.btnClearLogfiles)
        Me.grpUpdateAmount.Controls.Add(Me.btnSingleStatus)
        Me.grpUpdateAmount.Controls.Add(Me.comboSingleHost)
        Me.grpUpdateAmount.Controls.Add(Me.radioUpdateMultipleHosts)
        Me.grpUpdateAmount.Controls.Add(Me.radioUpdateSingleHost)
        Me.grpUpdateAmount.Location = New System.Drawing.Point(167, 27)
        Me.grpUpdateAmount.Name = "grpUpdateAmount"
        Me.grpUpdateAmount.Size = New System.Drawing.Size(353, 161)
        Me.grpUpdateAmount.TabIndex = 5
        Me.grpUpdateAmount.TabStop = False
        Me.grpUpdateAmount.Text = "Host operation"
        '
        'chkSingleIsMember
        '
        Me.chkSingleIsMember.AutoSize = True
        Me.chkSingleIsMember.Location = New System.Drawing.Point(6, 42)
        Me.chkSingleIsMember.Name = "chkSingleIsMember"
        Me.chkSingleIsMember.Size = New System.Drawing.Size(96, 17)
        Me.chkSingleIsMember.TabIndex = 14
        Me.chkSingleIsMember.Text = "Member server"
        Me.ToolTips.SetToolTip(Me.chkSingleIsMember, "Determines if the selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "single server is a member" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "server." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If not, the user is" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "asked for credentials.")
        Me.chkSingleIsMember.UseVisualStyleBackColor = True
        '
        'btnStartService
        '
        Me.btnStartService.Location = New System.Drawing.Point(235, 110)
        Me.btnStartService.Name = "btnStartService"
        Me.btnStartService.Size = New System.Drawing.Size(98, 35)
        Me.btnStartService.TabIndex = 13
        Me.btnStartService.Text = "Start service(s)"
        Me.ToolTips.SetToolTip(Me.btnStartService, "Start the service on the destination host(s)")
        Me.btnStartService.UseVisualStyleBackColor = True
        '
        'btnStopService
        '
        Me.btnStopService.Location = New System.Drawing.Point(131, 110)
        Me.btnStopService.Name = "btnStopService"
        Me.btnStopService.Size = New System.Drawing.Size(98, 35)
        Me.btnStopService.TabIndex = 12
        Me.btnStopService.Text = "Stop service(s)"
        Me.ToolTips.SetToolTip(Me.btnStopService, "Stop the service on the destination host(s).")
        Me.btnStopService.UseVisualStyleBackColor = True
        '
        'btnClearLogfiles
        '
        Me.btnClearLogfiles.Location = New System.Drawing.Point(27, 110)
        Me.btnClearLogfiles.Name = "btnClearLogfiles"
        Me.btnClearLogfiles.Size = New System.Drawing.Size(98, 35)
        Me.btnClearLogfiles.TabIndex = 11
        Me.btnClearLogfiles.Text = "Clear logfile(s)*"
        Me.ToolTips.SetToolTip(Me.btnClearLogfiles, "Delete the logfile on the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "destination host(s)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The service on the host(s) is stopped and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "started automatically." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnClearLogfiles.UseVisualStyleBackColor = True
        '
        'btnSingleStatus
        '
        Me.btnSingleStatus.Enabled = False
        Me.btnSingleStatus.Location = New System.Drawing.Point(260, 15)
        Me.btnSingleStatus.Name = "btnSingleStatus"
        Me.btnSingleStatus.Size = New System.Drawing.Size(84, 24)
        Me.btnSingleStatus.TabIndex = 10
        Me.btnSingleStatus.Text = "Service status"
        Me.ToolTips.SetToolTip(Me.btnSingleStatus, "Displays status of the nrpe service" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on the selected host.")
        Me.btnSingleStatus.UseVisualStyleBackColor = True
        '
        'comboSingleHost
        '
        Me.comboSingleHost.Enabled = False
        Me.comboSingleHost.FormattingEnabled = True
        Me.comboSingleHost.Location = New System.Drawing.Point(89, 18)
        Me.comboSingleHost.Name = "comboSingleHost"
        Me.comboSingleHost.Size = New System.Drawing.Size(162, 21)
        Me.comboSingleHost.Sorted = True
        Me.comboSingleHost.TabIndex = 9
        '
        'radioUpdateMultipleHosts
        '
        Me.radioUpdateMultipleHosts.AutoSize = True
        Me.radioUpdateMultipleHosts.Checked = My.MySettings.Default.multiplehosts
        Me.radioUpdateMultipleHosts.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "multiplehosts", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.radioUpdateMultipleHosts.Location = New System.Drawing.Point(6, 87)
        Me.radioUpdateMultipleHosts.Name = "radioUpdateMultipleHosts"
        Me.radioUpdateMultipleHosts.Size = New System.Drawing.Size(126, 17)
        Me.radioUpdateMultipleHosts.TabIndex = 3
        Me.radioUpdateMultipleHosts.TabStop = True
        Me.radioUpdateMultipleHosts.Text = "Update multiple hosts"
        Me.ToolTips.SetToolTip(Me.radioUpdateMultipleHosts, "Update all servers contained in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " the servers tab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uses credentials from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "servers tab.")
        Me.radioUpdateMultipleHosts.UseVisualStyleBackColor = False
        '
        'radioUpdateSingleHost
        '
        Me.radioUpdateSingleHost.AutoSize = True
        Me.radioUpdateSingleHost.Checked = My.MySettings.Default.singlehost
        Me.radioUpdateSingleHost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "singlehost", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.radioUpdateSingleHost.Location = New System.Drawing.Point(6, 19)
        Me.radioUpdateSingleHost.Name = "radioUpdateSingleHost"
        Me.radioUpdateSingleHost.Size = New System.Drawing.Size(77, 17)
        Me.radioUpdateSingleHost.TabIndex = 2
        Me.radioUpdateSingleHost.Text = "Single host"
        Me.ToolTips.SetToolTip(Me.radioUpdateSingleHost, "Update only one server." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uses credentials provided" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the settings tab.")
        Me.radioUpdateSingleHost.UseVisualStyleBackColor = False
        '
        'UpdateWhat
        '
        Me.UpdateWhat.Controls.Add(Me.btnPerformUpdate)
        Me.UpdateWhat.Controls.Add(Me.radioUpdateService)
        Me.UpdateWhat.Controls.Add(Me.radioUpdatePlugins)
        Me.UpdateWhat.Controls.Add(Me.radioUpdateConfig)
        Me.UpdateWhat.Controls.Add(Me.radioUpdateAll)
        Me.UpdateWhat.Location = New System.Drawing.Point(13, 27)
        Me.UpdateWhat.Name = "UpdateWhat"
        Me.UpdateWhat.Size = New System.Drawing.Size(130, 161)
        Me.UpdateWhat.TabIndex = 0
        Me.UpdateWhat.TabStop = False
        Me.UpdateWhat.Text = "Update operation"
        Me.ToolTips.SetToolTip(Me.UpdateWhat, "Select what you want to update.")
        '
        'btnPerformUpdate
        '
        Me.btnPerformUpdate.Location = New System.Drawing.Point(14, 110)
        Me.btnPerformUpdate.Name = "btnPerformUpdate"
        Me.btnPerformUpdate.Size = New System.Drawing.Size(98, 35)
        Me.btnPerformUpdate.TabIndex = 6
        Me.btnPerformUpdate.Text = "Perform update"
        Me.ToolTips.SetToolTip(Me.btnPerformUpdate, "Perform the update(s) on the selected host(s)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The service on the host(s) is stopped and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "started automatically.")
        Me.btnPerformUpdate.UseVisualStyleBackColor = True
        '
        'radioUpdateService
        '
        Me.radioUpdateService.AutoSize = True
        Me.radioUpdateService.Checked = My.MySettings.Default.update_service
        Me.radioUpdateService.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "update_service", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.radioUpdateService.Location = New System.Drawing.Point(6, 87)
        Me.radioUpdateService.Name = "radioUpdateService"
        Me.radioUpdateService.Size = New System.Drawing.Size(101, 17)
        Me.radioUpdateService.TabIndex = 5
        Me.radioUpdateService.TabStop = True
        Me.radioUpdateService.Text = "Update service*"
        Me.ToolTips.SetToolTip(Me.radioUpdateService, "Update only the service." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Data is taken from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "local nagios bin sub directory as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "given in the settings tab.")
        Me.radioUpdateService.UseVisualStyleBackColor = False
        '
        'radioUpdatePlugins
        '
        Me.radioUpdatePlugins.AutoSize = True
        Me.radioUpdatePlugins.Checked = My.MySettings.Default.update_plugins
        Me.radioUpdatePlugins.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "update_plugins", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.radioUpdatePlugins.Location = New System.Drawing.Point(6, 65)
        Me.radioUpdatePlugins.Name = "radioUpdatePlugins"
        Me.radioUpdatePlugins.Size = New System.Drawing.Size(96, 17)
        Me.radioUpdatePlugins.TabIndex = 4
        Me.radioUpdatePlugins.TabStop = True
        Me.radioUpdatePlugins.Text = "Update plugins"
        Me.ToolTips.SetToolTip(Me.radioUpdatePlugins, "Update only the contents of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the plugins subdirectory." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Copies the whole contents" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the local nagios plugins " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sub directory as given in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the settings tab.")
        Me.radioUpdatePlugins.UseVisualStyleBackColor = False
        '
        'radioUpdateConfig
        '
        Me.radioUpdateConfig.AutoSize = True
        Me.radioUpdateConfig.Checked = My.MySettings.Default.update_config
        Me.radioUpdateConfig.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "update_config", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.radioUpdateConfig.Location = New System.Drawing.Point(6, 42)
        Me.radioUpdateConfig.Name = "radioUpdateConfig"
        Me.radioUpdateConfig.Size = New System.Drawing.Size(124, 17)
        Me.radioUpdateConfig.TabIndex = 3
        Me.radioUpdateConfig.TabStop = True
        Me.radioUpdateConfig.Text = "Update configuration"
        Me.ToolTips.SetToolTip(Me.radioUpdateConfig, "Update only the nrpe.cfg file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Data is taken from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "local nagios bin sub directory as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "given in the settings tab.")
        Me.radioUpdateConfig.UseVisualStyleBackColor = False
        '
        'radioUpdateAll
        '
        Me.radioUpdateAll.AutoSize = True
        Me.radioUpdateAll.Checked = My.MySettings.Default.update_copyall
        Me.radioUpdateAll.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "update_copyall", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.radioUpdateAll.Location = New System.Drawing.Point(6, 19)
        Me.radioUpdateAll.Name = "radioUpdateAll"
        Me.radioUpdateAll.Size = New System.Drawing.Size(106, 17)
        Me.radioUpdateAll.TabIndex = 2
        Me.radioUpdateAll.TabStop = True
        Me.radioUpdateAll.Text = "Update/Copy all*"
        Me.ToolTips.SetToolTip(Me.radioUpdateAll, "Update the complete directory." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Copies the whole contents" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the local nagios directory as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "given in the settings tab.")
        Me.radioUpdateAll.UseVisualStyleBackColor = False
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.tabSettingsSub)
        Me.tabSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettings.Size = New System.Drawing.Size(605, 311)
        Me.tabSettings.TabIndex = 1
        Me.tabSettings.Text = "Settings"
        Me.tabSettings.UseVisualStyleBackColor = True
        '
        'tabSettingsSub
        '
        Me.tabSettingsSub.Controls.Add(Me.TabSettingsAccount)
        Me.tabSettingsSub.Controls.Add(Me.TabSettingsDestinationHost)
        Me.tabSettingsSub.Controls.Add(Me.TabSettingsApplication)
        Me.tabSettingsSub.Controls.Add(Me.TabSettingsNagiosserver)
        Me.tabSettingsSub.Location = New System.Drawing.Point(15, 17)
        Me.tabSettingsSub.Name = "tabSettingsSub"
        Me.tabSettingsSub.SelectedIndex = 0
        Me.tabSettingsSub.Size = New System.Drawing.Size(588, 288)
        Me.tabSettingsSub.TabIndex = 17
        '
        'TabSettingsAccount
        '
        Me.TabSettingsAccount.Controls.Add(Me.GroupBox8)
        Me.TabSettingsAccount.Controls.Add(Me.GroupBox1)
        Me.TabSettingsAccount.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsAccount.Name = "TabSettingsAccount"
        Me.TabSettingsAccount.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsAccount.Size = New System.Drawing.Size(580, 262)
        Me.TabSettingsAccount.TabIndex = 1
        Me.TabSettingsAccount.Text = "Account"
        Me.TabSettingsAccount.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtPasswordNonMember)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.txtUserNonMember)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Enabled = False
        Me.GroupBox8.Location = New System.Drawing.Point(257, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(224, 99)
        Me.GroupBox8.TabIndex = 12
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Non member credentials"
        Me.ToolTips.SetToolTip(Me.GroupBox8, "These credentials are " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for the single host check only.")
        '
        'txtPasswordNonMember
        '
        Me.txtPasswordNonMember.Location = New System.Drawing.Point(82, 51)
        Me.txtPasswordNonMember.Name = "txtPasswordNonMember"
        Me.txtPasswordNonMember.Size = New System.Drawing.Size(127, 20)
        Me.txtPasswordNonMember.TabIndex = 9
        Me.ToolTips.SetToolTip(Me.txtPasswordNonMember, "Password for the administrator for the destination server(s).")
        Me.txtPasswordNonMember.UseSystemPasswordChar = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(16, 54)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Password"
        '
        'txtUserNonMember
        '
        Me.txtUserNonMember.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "acc_nonmember_user", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtUserNonMember.Location = New System.Drawing.Point(82, 19)
        Me.txtUserNonMember.Name = "txtUserNonMember"
        Me.txtUserNonMember.Size = New System.Drawing.Size(127, 20)
        Me.txtUserNonMember.TabIndex = 7
        Me.txtUserNonMember.Text = My.MySettings.Default.acc_nonmember_user
        Me.ToolTips.SetToolTip(Me.txtUserNonMember, "Username of administrator for the destination server(s).")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Username"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDomain)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtUsername)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(215, 99)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Domain administrative account"
        Me.ToolTips.SetToolTip(Me.GroupBox1, "Enter the credentials used to gain" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "access to the remote host(s)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This is used for working" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with a single host only.")
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(75, 71)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(127, 20)
        Me.txtPassword.TabIndex = 5
        Me.ToolTips.SetToolTip(Me.txtPassword, "Password for the administrator for the destination server(s).")
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Password"
        '
        'txtDomain
        '
        Me.txtDomain.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "dom_domain", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDomain.Location = New System.Drawing.Point(75, 45)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(127, 20)
        Me.txtDomain.TabIndex = 3
        Me.txtDomain.Text = My.MySettings.Default.dom_domain
        Me.ToolTips.SetToolTip(Me.txtDomain, "Domain of administrator for the destination server(s).")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Domain"
        '
        'txtUsername
        '
        Me.txtUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "dom_username", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtUsername.Location = New System.Drawing.Point(75, 19)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(127, 20)
        Me.txtUsername.TabIndex = 1
        Me.txtUsername.Text = My.MySettings.Default.dom_username
        Me.ToolTips.SetToolTip(Me.txtUsername, "Username of administrator for the destination server(s).")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Username"
        '
        'TabSettingsDestinationHost
        '
        Me.TabSettingsDestinationHost.Controls.Add(Me.lblDefinitionFile)
        Me.TabSettingsDestinationHost.Controls.Add(Me.Label1)
        Me.TabSettingsDestinationHost.Controls.Add(Me.btnLoadSettings)
        Me.TabSettingsDestinationHost.Controls.Add(Me.btnSaveSettings)
        Me.TabSettingsDestinationHost.Controls.Add(Me.GroupBox2)
        Me.TabSettingsDestinationHost.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsDestinationHost.Name = "TabSettingsDestinationHost"
        Me.TabSettingsDestinationHost.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsDestinationHost.Size = New System.Drawing.Size(580, 262)
        Me.TabSettingsDestinationHost.TabIndex = 2
        Me.TabSettingsDestinationHost.Text = "Destination"
        Me.TabSettingsDestinationHost.UseVisualStyleBackColor = True
        '
        'lblDefinitionFile
        '
        Me.lblDefinitionFile.AutoSize = True
        Me.lblDefinitionFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefinitionFile.Location = New System.Drawing.Point(226, 239)
        Me.lblDefinitionFile.Name = "lblDefinitionFile"
        Me.lblDefinitionFile.Size = New System.Drawing.Size(0, 13)
        Me.lblDefinitionFile.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(122, 239)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Definitions file used"
        '
        'btnLoadSettings
        '
        Me.btnLoadSettings.Location = New System.Drawing.Point(517, 234)
        Me.btnLoadSettings.Name = "btnLoadSettings"
        Me.btnLoadSettings.Size = New System.Drawing.Size(52, 21)
        Me.btnLoadSettings.TabIndex = 21
        Me.btnLoadSettings.Text = "Load"
        Me.btnLoadSettings.UseVisualStyleBackColor = True
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.Location = New System.Drawing.Point(459, 234)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(52, 21)
        Me.btnSaveSettings.TabIndex = 20
        Me.btnSaveSettings.Text = "Save"
        Me.ToolTips.SetToolTip(Me.btnSaveSettings, "Saves several definitions." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not the complete application" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "data is saved. Only those" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "data used to perform operations" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with different clients." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e.g.: nrpe_nt or NSClient++")
        Me.btnSaveSettings.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtBinaryPath)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtPluginPath)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txtServiceFilename)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtCfgFile)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtPath)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtlogfile)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtServiceName)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(498, 180)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Destination host data"
        '
        'txtBinaryPath
        '
        Me.txtBinaryPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "destBinaryPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtBinaryPath.Location = New System.Drawing.Point(85, 149)
        Me.txtBinaryPath.Name = "txtBinaryPath"
        Me.txtBinaryPath.Size = New System.Drawing.Size(146, 20)
        Me.txtBinaryPath.TabIndex = 26
        Me.txtBinaryPath.Text = My.MySettings.Default.destBinaryPath
        Me.ToolTips.SetToolTip(Me.txtBinaryPath, "Path to the banary for the service (nrpe_nt)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 152)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(44, 13)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "Binaries"
        '
        'txtPluginPath
        '
        Me.txtPluginPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "destPluginsPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPluginPath.Location = New System.Drawing.Point(85, 123)
        Me.txtPluginPath.Name = "txtPluginPath"
        Me.txtPluginPath.Size = New System.Drawing.Size(146, 20)
        Me.txtPluginPath.TabIndex = 24
        Me.txtPluginPath.Text = My.MySettings.Default.destPluginsPath
        Me.ToolTips.SetToolTip(Me.txtPluginPath, "Path to the plugins (nrpe_nt)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or to the modules (NSClient++)")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 126)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 13)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "Plugins/DLLs"
        '
        'txtServiceFilename
        '
        Me.txtServiceFilename.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "dest_servicefile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtServiceFilename.Location = New System.Drawing.Point(305, 19)
        Me.txtServiceFilename.Name = "txtServiceFilename"
        Me.txtServiceFilename.Size = New System.Drawing.Size(174, 20)
        Me.txtServiceFilename.TabIndex = 22
        Me.txtServiceFilename.Text = My.MySettings.Default.dest_servicefile
        Me.ToolTips.SetToolTip(Me.txtServiceFilename, "Name of the service executable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "started from root.")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(237, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Service file"
        '
        'txtCfgFile
        '
        Me.txtCfgFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "dest_configfile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCfgFile.Location = New System.Drawing.Point(85, 97)
        Me.txtCfgFile.Name = "txtCfgFile"
        Me.txtCfgFile.Size = New System.Drawing.Size(146, 20)
        Me.txtCfgFile.TabIndex = 20
        Me.txtCfgFile.Text = My.MySettings.Default.dest_configfile
        Me.ToolTips.SetToolTip(Me.txtCfgFile, "Path of the configuration file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "started from root directory.")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Config file"
        '
        'txtPath
        '
        Me.txtPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "dest_path", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPath.Location = New System.Drawing.Point(85, 71)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(146, 20)
        Me.txtPath.TabIndex = 18
        Me.txtPath.Text = My.MySettings.Default.dest_path
        Me.ToolTips.SetToolTip(Me.txtPath, resources.GetString("txtPath.ToolTip"))
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Root directory"
        '
        'txtlogfile
        '
        Me.txtlogfile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "dest_logfile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtlogfile.Location = New System.Drawing.Point(85, 45)
        Me.txtlogfile.Name = "txtlogfile"
        Me.txtlogfile.Size = New System.Drawing.Size(146, 20)
        Me.txtlogfile.TabIndex = 16
        Me.txtlogfile.Text = My.MySettings.Default.dest_logfile
        Me.ToolTips.SetToolTip(Me.txtlogfile, resources.GetString("txtlogfile.ToolTip"))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Log file name"
        '
        'txtServiceName
        '
        Me.txtServiceName.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "dest_service", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtServiceName.Location = New System.Drawing.Point(85, 19)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(146, 20)
        Me.txtServiceName.TabIndex = 14
        Me.txtServiceName.Text = My.MySettings.Default.dest_service
        Me.ToolTips.SetToolTip(Me.txtServiceName, "Name of the service that accepts the nrpe connections.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Service name"
        '
        'TabSettingsApplication
        '
        Me.TabSettingsApplication.Controls.Add(Me.GroupBox5)
        Me.TabSettingsApplication.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsApplication.Name = "TabSettingsApplication"
        Me.TabSettingsApplication.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsApplication.Size = New System.Drawing.Size(580, 262)
        Me.TabSettingsApplication.TabIndex = 3
        Me.TabSettingsApplication.Text = "Application"
        Me.TabSettingsApplication.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkUseVersioning)
        Me.GroupBox5.Controls.Add(Me.chkDelDestDir)
        Me.GroupBox5.Controls.Add(Me.chkWriteLogfile)
        Me.GroupBox5.Controls.Add(Me.btnBackupNow)
        Me.GroupBox5.Controls.Add(Me.txtCompressionCommandline)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.btnBrowseCompressionTool)
        Me.GroupBox5.Controls.Add(Me.txtCompressionTool)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.chkBackupLocalNagiosDir)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.cmbUseDriveLetter)
        Me.GroupBox5.Controls.Add(Me.btnBrowseLocalNagiosDirectory)
        Me.GroupBox5.Controls.Add(Me.txtLocalNagiosDir)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.chkNotifications)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(547, 250)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Application settings"
        '
        'chkUseVersioning
        '
        Me.chkUseVersioning.AutoSize = True
        Me.chkUseVersioning.Checked = My.MySettings.Default.app_removeDestDir
        Me.chkUseVersioning.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "app_removeDestDir", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkUseVersioning.Enabled = False
        Me.chkUseVersioning.Location = New System.Drawing.Point(193, 199)
        Me.chkUseVersioning.Name = "chkUseVersioning"
        Me.chkUseVersioning.Size = New System.Drawing.Size(96, 17)
        Me.chkUseVersioning.TabIndex = 27
        Me.chkUseVersioning.Text = "Use versioning"
        Me.ToolTips.SetToolTip(Me.chkUseVersioning, resources.GetString("chkUseVersioning.ToolTip"))
        Me.chkUseVersioning.UseVisualStyleBackColor = True
        '
        'chkDelDestDir
        '
        Me.chkDelDestDir.AutoSize = True
        Me.chkDelDestDir.Checked = My.MySettings.Default.app_removeDestDir
        Me.chkDelDestDir.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "app_removeDestDir", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkDelDestDir.Location = New System.Drawing.Point(193, 222)
        Me.chkDelDestDir.Name = "chkDelDestDir"
        Me.chkDelDestDir.Size = New System.Drawing.Size(163, 17)
        Me.chkDelDestDir.TabIndex = 26
        Me.chkDelDestDir.Text = "Remove destination directory"
        Me.ToolTips.SetToolTip(Me.chkDelDestDir, resources.GetString("chkDelDestDir.ToolTip"))
        Me.chkDelDestDir.UseVisualStyleBackColor = True
        '
        'chkWriteLogfile
        '
        Me.chkWriteLogfile.AutoSize = True
        Me.chkWriteLogfile.Checked = My.MySettings.Default.log_writetofile
        Me.chkWriteLogfile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWriteLogfile.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "log_writetofile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkWriteLogfile.Location = New System.Drawing.Point(6, 176)
        Me.chkWriteLogfile.Name = "chkWriteLogfile"
        Me.chkWriteLogfile.Size = New System.Drawing.Size(93, 17)
        Me.chkWriteLogfile.TabIndex = 25
        Me.chkWriteLogfile.Text = "Write to logfile"
        Me.ToolTips.SetToolTip(Me.chkWriteLogfile, "Writes the contents of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the log also to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selected file.")
        Me.chkWriteLogfile.UseVisualStyleBackColor = True
        '
        'btnBackupNow
        '
        Me.btnBackupNow.Location = New System.Drawing.Point(423, 110)
        Me.btnBackupNow.Name = "btnBackupNow"
        Me.btnBackupNow.Size = New System.Drawing.Size(88, 24)
        Me.btnBackupNow.TabIndex = 24
        Me.btnBackupNow.Text = "Backup now..."
        Me.btnBackupNow.UseVisualStyleBackColor = True
        '
        'txtCompressionCommandline
        '
        Me.txtCompressionCommandline.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "app_compressioncommand", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCompressionCommandline.Location = New System.Drawing.Point(133, 118)
        Me.txtCompressionCommandline.Name = "txtCompressionCommandline"
        Me.txtCompressionCommandline.Size = New System.Drawing.Size(151, 20)
        Me.txtCompressionCommandline.TabIndex = 23
        Me.txtCompressionCommandline.Text = My.MySettings.Default.app_compressioncommand
        Me.ToolTips.SetToolTip(Me.txtCompressionCommandline, "Command line used" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to do the compression" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the backup file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Example (for 7-zip)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a -tzip -mx9")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(65, 121)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Arguments"
        '
        'btnBrowseCompressionTool
        '
        Me.btnBrowseCompressionTool.Location = New System.Drawing.Point(290, 90)
        Me.btnBrowseCompressionTool.Name = "btnBrowseCompressionTool"
        Me.btnBrowseCompressionTool.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowseCompressionTool.TabIndex = 21
        Me.btnBrowseCompressionTool.Text = "Browse..."
        Me.ToolTips.SetToolTip(Me.btnBrowseCompressionTool, "Browse for the local nagios folder.")
        Me.btnBrowseCompressionTool.UseVisualStyleBackColor = True
        '
        'txtCompressionTool
        '
        Me.txtCompressionTool.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "app_compressiontool", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCompressionTool.Location = New System.Drawing.Point(133, 92)
        Me.txtCompressionTool.Name = "txtCompressionTool"
        Me.txtCompressionTool.Size = New System.Drawing.Size(151, 20)
        Me.txtCompressionTool.TabIndex = 20
        Me.txtCompressionTool.Text = My.MySettings.Default.app_compressiontool
        Me.ToolTips.SetToolTip(Me.txtCompressionTool, "Path to the compression tool" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "used to do backups." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "I recommend 7Zip (7za.exe)")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 95)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 13)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Used compression utility"
        '
        'chkBackupLocalNagiosDir
        '
        Me.chkBackupLocalNagiosDir.AutoSize = True
        Me.chkBackupLocalNagiosDir.Checked = My.MySettings.Default.app_backup
        Me.chkBackupLocalNagiosDir.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "app_backup", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkBackupLocalNagiosDir.Location = New System.Drawing.Point(6, 222)
        Me.chkBackupLocalNagiosDir.Name = "chkBackupLocalNagiosDir"
        Me.chkBackupLocalNagiosDir.Size = New System.Drawing.Size(136, 17)
        Me.chkBackupLocalNagiosDir.TabIndex = 18
        Me.chkBackupLocalNagiosDir.Text = "Backup local nagios dir"
        Me.ToolTips.SetToolTip(Me.chkBackupLocalNagiosDir, "Enables/disables the automatic " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "backup of the local nagios" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "directory if new versions" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are taken from the nagios host.")
        Me.chkBackupLocalNagiosDir.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(44, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Use drive letter"
        '
        'cmbUseDriveLetter
        '
        Me.cmbUseDriveLetter.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "app_driveletter", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbUseDriveLetter.FormattingEnabled = True
        Me.cmbUseDriveLetter.Location = New System.Drawing.Point(133, 65)
        Me.cmbUseDriveLetter.Name = "cmbUseDriveLetter"
        Me.cmbUseDriveLetter.Size = New System.Drawing.Size(35, 21)
        Me.cmbUseDriveLetter.TabIndex = 16
        Me.cmbUseDriveLetter.Text = My.MySettings.Default.app_driveletter
        Me.ToolTips.SetToolTip(Me.cmbUseDriveLetter, "Select a free drive letter for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "establishing to non-domain " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "windows servers." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'btnBrowseLocalNagiosDirectory
        '
        Me.btnBrowseLocalNagiosDirectory.Location = New System.Drawing.Point(290, 38)
        Me.btnBrowseLocalNagiosDirectory.Name = "btnBrowseLocalNagiosDirectory"
        Me.btnBrowseLocalNagiosDirectory.Size = New System.Drawing.Size(75, 21)
        Me.btnBrowseLocalNagiosDirectory.TabIndex = 15
        Me.btnBrowseLocalNagiosDirectory.Text = "Browse..."
        Me.ToolTips.SetToolTip(Me.btnBrowseLocalNagiosDirectory, "Browse for the local nagios folder.")
        Me.btnBrowseLocalNagiosDirectory.UseVisualStyleBackColor = True
        '
        'txtLocalNagiosDir
        '
        Me.txtLocalNagiosDir.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "app_nagiospath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLocalNagiosDir.Location = New System.Drawing.Point(133, 39)
        Me.txtLocalNagiosDir.Name = "txtLocalNagiosDir"
        Me.txtLocalNagiosDir.Size = New System.Drawing.Size(151, 20)
        Me.txtLocalNagiosDir.TabIndex = 14
        Me.txtLocalNagiosDir.Text = My.MySettings.Default.app_nagiospath
        Me.ToolTips.SetToolTip(Me.txtLocalNagiosDir, "Local working directory." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This is the same mount point as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Destination / root directory" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Remember : The local path " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "structure and the structure on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the destination host should be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the same." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Local nagios directory"
        '
        'chkNotifications
        '
        Me.chkNotifications.AutoSize = True
        Me.chkNotifications.Checked = My.MySettings.Default.app_notifications
        Me.chkNotifications.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNotifications.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "app_notifications", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkNotifications.Location = New System.Drawing.Point(6, 199)
        Me.chkNotifications.Name = "chkNotifications"
        Me.chkNotifications.Size = New System.Drawing.Size(84, 17)
        Me.chkNotifications.TabIndex = 0
        Me.chkNotifications.Text = "Notifications"
        Me.ToolTips.SetToolTip(Me.chkNotifications, "Enables/disables the display" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of message boxes and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "user information.")
        Me.chkNotifications.UseVisualStyleBackColor = True
        '
        'TabSettingsNagiosserver
        '
        Me.TabSettingsNagiosserver.Controls.Add(Me.linkBrowseNagios)
        Me.TabSettingsNagiosserver.Controls.Add(Me.GroupBox4)
        Me.TabSettingsNagiosserver.Controls.Add(Me.txtNagiosServer)
        Me.TabSettingsNagiosserver.Controls.Add(Me.Label2)
        Me.TabSettingsNagiosserver.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsNagiosserver.Name = "TabSettingsNagiosserver"
        Me.TabSettingsNagiosserver.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsNagiosserver.Size = New System.Drawing.Size(580, 262)
        Me.TabSettingsNagiosserver.TabIndex = 4
        Me.TabSettingsNagiosserver.Text = "Nagios server"
        Me.TabSettingsNagiosserver.UseVisualStyleBackColor = True
        '
        'linkBrowseNagios
        '
        Me.linkBrowseNagios.AutoSize = True
        Me.linkBrowseNagios.Location = New System.Drawing.Point(308, 26)
        Me.linkBrowseNagios.Name = "linkBrowseNagios"
        Me.linkBrowseNagios.Size = New System.Drawing.Size(152, 13)
        Me.linkBrowseNagios.TabIndex = 20
        Me.linkBrowseNagios.TabStop = True
        Me.linkBrowseNagios.Text = "Start browser with nagios page"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.txtCopyEXECommandlinePUT)
        Me.GroupBox4.Controls.Add(Me.txtCopyEXECommandlineGET)
        Me.GroupBox4.Controls.Add(Me.txtLinuxPath)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.txtCopyEXEPassword)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.txtCopyEXEUser)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.btnBrowseForPSCP)
        Me.GroupBox4.Controls.Add(Me.txtCopyEXELocation)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Location = New System.Drawing.Point(20, 72)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(534, 160)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Remote ressource config"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(31, 123)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(97, 13)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "PUT command line"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(31, 97)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(97, 13)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "GET command line"
        '
        'txtCopyEXECommandlinePUT
        '
        Me.txtCopyEXECommandlinePUT.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "copyexe_commandlinePUT", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCopyEXECommandlinePUT.Location = New System.Drawing.Point(134, 120)
        Me.txtCopyEXECommandlinePUT.Name = "txtCopyEXECommandlinePUT"
        Me.txtCopyEXECommandlinePUT.Size = New System.Drawing.Size(376, 20)
        Me.txtCopyEXECommandlinePUT.TabIndex = 30
        Me.txtCopyEXECommandlinePUT.Text = My.MySettings.Default.copyexe_commandlinePUT
        Me.ToolTips.SetToolTip(Me.txtCopyEXECommandlinePUT, resources.GetString("txtCopyEXECommandlinePUT.ToolTip"))
        '
        'txtCopyEXECommandlineGET
        '
        Me.txtCopyEXECommandlineGET.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "copyexe_commandlineGET", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCopyEXECommandlineGET.Location = New System.Drawing.Point(134, 94)
        Me.txtCopyEXECommandlineGET.Name = "txtCopyEXECommandlineGET"
        Me.txtCopyEXECommandlineGET.Size = New System.Drawing.Size(376, 20)
        Me.txtCopyEXECommandlineGET.TabIndex = 28
        Me.txtCopyEXECommandlineGET.Text = My.MySettings.Default.copyexe_commandlineGET
        Me.ToolTips.SetToolTip(Me.txtCopyEXECommandlineGET, resources.GetString("txtCopyEXECommandlineGET.ToolTip"))
        '
        'txtLinuxPath
        '
        Me.txtLinuxPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "copyexe_sourcepath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLinuxPath.Location = New System.Drawing.Point(134, 42)
        Me.txtLinuxPath.Name = "txtLinuxPath"
        Me.txtLinuxPath.Size = New System.Drawing.Size(151, 20)
        Me.txtLinuxPath.TabIndex = 27
        Me.txtLinuxPath.Text = My.MySettings.Default.copyexe_sourcepath
        Me.ToolTips.SetToolTip(Me.txtLinuxPath, "Username to get data from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the linux box")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(61, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 13)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Path to data"
        '
        'txtCopyEXEPassword
        '
        Me.txtCopyEXEPassword.Location = New System.Drawing.Point(359, 68)
        Me.txtCopyEXEPassword.Name = "txtCopyEXEPassword"
        Me.txtCopyEXEPassword.Size = New System.Drawing.Size(151, 20)
        Me.txtCopyEXEPassword.TabIndex = 25
        Me.ToolTips.SetToolTip(Me.txtCopyEXEPassword, "Password for above user.")
        Me.txtCopyEXEPassword.UseSystemPasswordChar = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(298, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 13)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Password"
        '
        'txtCopyEXEUser
        '
        Me.txtCopyEXEUser.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "copyexe_username", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCopyEXEUser.Location = New System.Drawing.Point(134, 68)
        Me.txtCopyEXEUser.Name = "txtCopyEXEUser"
        Me.txtCopyEXEUser.Size = New System.Drawing.Size(151, 20)
        Me.txtCopyEXEUser.TabIndex = 23
        Me.txtCopyEXEUser.Text = My.MySettings.Default.copyexe_username
        Me.ToolTips.SetToolTip(Me.txtCopyEXEUser, "Username to get data from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the linux box")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(73, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Username"
        '
        'btnBrowseForPSCP
        '
        Me.btnBrowseForPSCP.Location = New System.Drawing.Point(291, 16)
        Me.btnBrowseForPSCP.Name = "btnBrowseForPSCP"
        Me.btnBrowseForPSCP.Size = New System.Drawing.Size(78, 22)
        Me.btnBrowseForPSCP.TabIndex = 21
        Me.btnBrowseForPSCP.Text = "Browse..."
        Me.ToolTips.SetToolTip(Me.btnBrowseForPSCP, "Browse for the used PSCP.exe." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnBrowseForPSCP.UseVisualStyleBackColor = True
        '
        'txtCopyEXELocation
        '
        Me.txtCopyEXELocation.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "copyexe_path", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCopyEXELocation.Location = New System.Drawing.Point(134, 16)
        Me.txtCopyEXELocation.Name = "txtCopyEXELocation"
        Me.txtCopyEXELocation.Size = New System.Drawing.Size(151, 20)
        Me.txtCopyEXELocation.TabIndex = 20
        Me.txtCopyEXELocation.Text = My.MySettings.Default.copyexe_path
        Me.ToolTips.SetToolTip(Me.txtCopyEXELocation, resources.GetString("txtCopyEXELocation.ToolTip"))
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(46, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Location of exe"
        '
        'txtNagiosServer
        '
        Me.txtNagiosServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "nagios_server_address", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtNagiosServer.Location = New System.Drawing.Point(148, 23)
        Me.txtNagiosServer.Name = "txtNagiosServer"
        Me.txtNagiosServer.Size = New System.Drawing.Size(151, 20)
        Me.txtNagiosServer.TabIndex = 11
        Me.txtNagiosServer.Text = My.MySettings.Default.nagios_server_address
        Me.ToolTips.SetToolTip(Me.txtNagiosServer, "IP or name of the nagios server.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Nagios Server address"
        '
        'tabLog
        '
        Me.tabLog.Controls.Add(Me.btnClearLogfile)
        Me.tabLog.Controls.Add(Me.btnBrowseLogfile)
        Me.tabLog.Controls.Add(Me.Label9)
        Me.tabLog.Controls.Add(Me.txtLocalLogfile)
        Me.tabLog.Controls.Add(Me.lstLog)
        Me.tabLog.Location = New System.Drawing.Point(4, 22)
        Me.tabLog.Name = "tabLog"
        Me.tabLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLog.Size = New System.Drawing.Size(605, 311)
        Me.tabLog.TabIndex = 2
        Me.tabLog.Text = "Log"
        Me.tabLog.UseVisualStyleBackColor = True
        '
        'btnClearLogfile
        '
        Me.btnClearLogfile.Location = New System.Drawing.Point(436, 248)
        Me.btnClearLogfile.Name = "btnClearLogfile"
        Me.btnClearLogfile.Size = New System.Drawing.Size(65, 21)
        Me.btnClearLogfile.TabIndex = 12
        Me.btnClearLogfile.Text = "Clear"
        Me.ToolTips.SetToolTip(Me.btnClearLogfile, "Clear log and/or log file contents.")
        Me.btnClearLogfile.UseVisualStyleBackColor = True
        '
        'btnBrowseLogfile
        '
        Me.btnBrowseLogfile.Location = New System.Drawing.Point(361, 248)
        Me.btnBrowseLogfile.Name = "btnBrowseLogfile"
        Me.btnBrowseLogfile.Size = New System.Drawing.Size(75, 21)
        Me.btnBrowseLogfile.TabIndex = 11
        Me.btnBrowseLogfile.Text = "Browse..."
        Me.ToolTips.SetToolTip(Me.btnBrowseLogfile, "Browse for log file.")
        Me.btnBrowseLogfile.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(92, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Logfile"
        '
        'txtLocalLogfile
        '
        Me.txtLocalLogfile.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "log_filename", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLocalLogfile.Location = New System.Drawing.Point(136, 248)
        Me.txtLocalLogfile.Name = "txtLocalLogfile"
        Me.txtLocalLogfile.Size = New System.Drawing.Size(219, 20)
        Me.txtLocalLogfile.TabIndex = 9
        Me.txtLocalLogfile.Text = My.MySettings.Default.log_filename
        Me.ToolTips.SetToolTip(Me.txtLocalLogfile, "Name of the log file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to write to.")
        '
        'lstLog
        '
        Me.lstLog.BackColor = System.Drawing.Color.White
        Me.lstLog.FormattingEnabled = True
        Me.lstLog.HorizontalScrollbar = True
        Me.lstLog.Location = New System.Drawing.Point(7, 8)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(589, 225)
        Me.lstLog.TabIndex = 0
        Me.lstLog.UseTabStops = False
        '
        'tabServers
        '
        Me.tabServers.Controls.Add(Me.GroupBox7)
        Me.tabServers.Controls.Add(Me.GroupBox3)
        Me.tabServers.Controls.Add(Me.DataGridViewServers)
        Me.tabServers.Location = New System.Drawing.Point(4, 22)
        Me.tabServers.Name = "tabServers"
        Me.tabServers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabServers.Size = New System.Drawing.Size(605, 311)
        Me.tabServers.TabIndex = 3
        Me.tabServers.Text = "Servers"
        Me.tabServers.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnGetIPs)
        Me.GroupBox7.Controls.Add(Me.btnStatusAll)
        Me.GroupBox7.Controls.Add(Me.btnClearServers)
        Me.GroupBox7.Controls.Add(Me.btnDeleteServer)
        Me.GroupBox7.Controls.Add(Me.btnAddServer)
        Me.GroupBox7.Location = New System.Drawing.Point(16, 212)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(580, 48)
        Me.GroupBox7.TabIndex = 20
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "List operations"
        '
        'btnGetIPs
        '
        Me.btnGetIPs.Location = New System.Drawing.Point(497, 17)
        Me.btnGetIPs.Name = "btnGetIPs"
        Me.btnGetIPs.Size = New System.Drawing.Size(57, 25)
        Me.btnGetIPs.TabIndex = 20
        Me.btnGetIPs.Text = "Get IPs"
        Me.ToolTips.SetToolTip(Me.btnGetIPs, "Gets IP addresses for selected servers.")
        Me.btnGetIPs.UseVisualStyleBackColor = True
        '
        'btnStatusAll
        '
        Me.btnStatusAll.Location = New System.Drawing.Point(201, 17)
        Me.btnStatusAll.Name = "btnStatusAll"
        Me.btnStatusAll.Size = New System.Drawing.Size(57, 25)
        Me.btnStatusAll.TabIndex = 19
        Me.btnStatusAll.Text = "Status"
        Me.ToolTips.SetToolTip(Me.btnStatusAll, "Gets status for selected servers.")
        Me.btnStatusAll.UseVisualStyleBackColor = True
        '
        'btnClearServers
        '
        Me.btnClearServers.Location = New System.Drawing.Point(138, 17)
        Me.btnClearServers.Name = "btnClearServers"
        Me.btnClearServers.Size = New System.Drawing.Size(57, 25)
        Me.btnClearServers.TabIndex = 17
        Me.btnClearServers.Text = "Clear"
        Me.ToolTips.SetToolTip(Me.btnClearServers, "Clear all servers")
        Me.btnClearServers.UseVisualStyleBackColor = True
        '
        'btnDeleteServer
        '
        Me.btnDeleteServer.Location = New System.Drawing.Point(75, 17)
        Me.btnDeleteServer.Name = "btnDeleteServer"
        Me.btnDeleteServer.Size = New System.Drawing.Size(57, 25)
        Me.btnDeleteServer.TabIndex = 14
        Me.btnDeleteServer.Text = "Delete"
        Me.ToolTips.SetToolTip(Me.btnDeleteServer, "Delete actual row")
        Me.btnDeleteServer.UseVisualStyleBackColor = True
        '
        'btnAddServer
        '
        Me.btnAddServer.Location = New System.Drawing.Point(12, 17)
        Me.btnAddServer.Name = "btnAddServer"
        Me.btnAddServer.Size = New System.Drawing.Size(57, 25)
        Me.btnAddServer.TabIndex = 13
        Me.btnAddServer.Text = "Add"
        Me.ToolTips.SetToolTip(Me.btnAddServer, "Add a new row.")
        Me.btnAddServer.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblListFile)
        Me.GroupBox3.Controls.Add(Me.btnOpenServerList)
        Me.GroupBox3.Controls.Add(Me.btnWriteListfile)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 266)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(580, 39)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Server list file"
        '
        'lblListFile
        '
        Me.lblListFile.AutoSize = True
        Me.lblListFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListFile.Location = New System.Drawing.Point(72, 16)
        Me.lblListFile.Name = "lblListFile"
        Me.lblListFile.Size = New System.Drawing.Size(0, 13)
        Me.lblListFile.TabIndex = 22
        '
        'btnOpenServerList
        '
        Me.btnOpenServerList.Location = New System.Drawing.Point(413, 11)
        Me.btnOpenServerList.Name = "btnOpenServerList"
        Me.btnOpenServerList.Size = New System.Drawing.Size(78, 22)
        Me.btnOpenServerList.TabIndex = 21
        Me.btnOpenServerList.Text = "Open"
        Me.ToolTips.SetToolTip(Me.btnOpenServerList, "Read data from file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Entries must be comma delimited." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnOpenServerList.UseVisualStyleBackColor = True
        '
        'btnWriteListfile
        '
        Me.btnWriteListfile.Location = New System.Drawing.Point(497, 11)
        Me.btnWriteListfile.Name = "btnWriteListfile"
        Me.btnWriteListfile.Size = New System.Drawing.Size(78, 22)
        Me.btnWriteListfile.TabIndex = 19
        Me.btnWriteListfile.Text = "Save"
        Me.ToolTips.SetToolTip(Me.btnWriteListfile, "Write data into a file.")
        Me.btnWriteListfile.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Used list file"
        '
        'DataGridViewServers
        '
        Me.DataGridViewServers.AllowUserToAddRows = False
        Me.DataGridViewServers.AllowUserToDeleteRows = False
        Me.DataGridViewServers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewServers.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewServers.BackgroundColor = System.Drawing.Color.Cyan
        Me.DataGridViewServers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewServers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewServers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewServers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewServers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUse, Me.colServer, Me.colMember1, Me.colAdmin, Me.colDomain, Me.colPassword, Me.colIP, Me.colStatus})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewServers.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewServers.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DataGridViewServers.EnableHeadersVisualStyles = False
        Me.DataGridViewServers.Location = New System.Drawing.Point(15, 6)
        Me.DataGridViewServers.Name = "DataGridViewServers"
        Me.DataGridViewServers.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewServers.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewServers.RowHeadersVisible = False
        Me.DataGridViewServers.ShowEditingIcon = False
        Me.DataGridViewServers.Size = New System.Drawing.Size(581, 200)
        Me.DataGridViewServers.StandardTab = True
        Me.DataGridViewServers.TabIndex = 0
        Me.ToolTips.SetToolTip(Me.DataGridViewServers, resources.GetString("DataGridViewServers.ToolTip"))
        '
        'colUse
        '
        Me.colUse.ContextMenuStrip = Me.ContextMenuGridUse
        Me.colUse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.colUse.HeaderText = "Use"
        Me.colUse.Name = "colUse"
        Me.colUse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colUse.ToolTipText = "Use this server for multiple operations."
        Me.colUse.Width = 51
        '
        'ContextMenuGridUse
        '
        Me.ContextMenuGridUse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsToggleAllUse, Me.tsClearUse, Me.tsSetAllUse, Me.tsToggleNonErrorUse, Me.tsseperator, Me.tsInsertAdminUse})
        Me.ContextMenuGridUse.Name = "ContextMenuGrid"
        Me.ContextMenuGridUse.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuGridUse.ShowCheckMargin = True
        Me.ContextMenuGridUse.ShowImageMargin = False
        Me.ContextMenuGridUse.Size = New System.Drawing.Size(166, 120)
        Me.ContextMenuGridUse.Text = "Use menu"
        '
        'tsToggleAllUse
        '
        Me.tsToggleAllUse.Name = "tsToggleAllUse"
        Me.tsToggleAllUse.Size = New System.Drawing.Size(165, 22)
        Me.tsToggleAllUse.Text = "Toggle all"
        Me.tsToggleAllUse.ToolTipText = "Toggle all inverts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the use options."
        '
        'tsClearUse
        '
        Me.tsClearUse.Name = "tsClearUse"
        Me.tsClearUse.Size = New System.Drawing.Size(165, 22)
        Me.tsClearUse.Text = "Clear all"
        Me.tsClearUse.ToolTipText = "Clear all use options."
        '
        'tsSetAllUse
        '
        Me.tsSetAllUse.Name = "tsSetAllUse"
        Me.tsSetAllUse.Size = New System.Drawing.Size(165, 22)
        Me.tsSetAllUse.Text = "Set all"
        Me.tsSetAllUse.ToolTipText = "Sets all use options."
        '
        'tsToggleNonErrorUse
        '
        Me.tsToggleNonErrorUse.Name = "tsToggleNonErrorUse"
        Me.tsToggleNonErrorUse.Size = New System.Drawing.Size(165, 22)
        Me.tsToggleNonErrorUse.Text = "Toggle non-Error"
        Me.tsToggleNonErrorUse.ToolTipText = "Enables use for all items" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that were marked as " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "running by a previous" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "status check."
        '
        'tsseperator
        '
        Me.tsseperator.Name = "tsseperator"
        Me.tsseperator.Size = New System.Drawing.Size(162, 6)
        '
        'tsInsertAdminUse
        '
        Me.tsInsertAdminUse.Name = "tsInsertAdminUse"
        Me.tsInsertAdminUse.Size = New System.Drawing.Size(165, 22)
        Me.tsInsertAdminUse.Text = "Insert admin"
        Me.tsInsertAdminUse.ToolTipText = "Insert administrators information" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as set in the settings dialog" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the actual selected row."
        '
        'colServer
        '
        Me.colServer.HeaderText = "Server"
        Me.colServer.Name = "colServer"
        Me.colServer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colServer.ToolTipText = "Member name of the server."
        Me.colServer.Width = 63
        '
        'colMember1
        '
        Me.colMember1.ContextMenuStrip = Me.ContextMenuGridMember
        Me.colMember1.HeaderText = "Member"
        Me.colMember1.Name = "colMember1"
        Me.colMember1.ToolTipText = "Enable, if server is member of a domain."
        Me.colMember1.Width = 51
        '
        'ContextMenuGridMember
        '
        Me.ContextMenuGridMember.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsToggleAllMember, Me.tsClearAllmember, Me.tsSetAllMember})
        Me.ContextMenuGridMember.Name = "ContextMenuGrid"
        Me.ContextMenuGridMember.ShowCheckMargin = True
        Me.ContextMenuGridMember.ShowImageMargin = False
        Me.ContextMenuGridMember.Size = New System.Drawing.Size(127, 70)
        Me.ContextMenuGridMember.Text = "Member menu"
        '
        'tsToggleAllMember
        '
        Me.tsToggleAllMember.Name = "tsToggleAllMember"
        Me.tsToggleAllMember.Size = New System.Drawing.Size(126, 22)
        Me.tsToggleAllMember.Text = "Toggle all"
        Me.tsToggleAllMember.ToolTipText = "Toggle all inverts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the member options."
        '
        'tsClearAllmember
        '
        Me.tsClearAllmember.Name = "tsClearAllmember"
        Me.tsClearAllmember.Size = New System.Drawing.Size(126, 22)
        Me.tsClearAllmember.Text = "Clear all"
        Me.tsClearAllmember.ToolTipText = "Clear all member options."
        '
        'tsSetAllMember
        '
        Me.tsSetAllMember.Name = "tsSetAllMember"
        Me.tsSetAllMember.Size = New System.Drawing.Size(126, 22)
        Me.tsSetAllMember.Text = "Set all"
        Me.tsSetAllMember.ToolTipText = "Sets all member options."
        '
        'colAdmin
        '
        Me.colAdmin.HeaderText = "Administrator"
        Me.colAdmin.Name = "colAdmin"
        Me.colAdmin.ToolTipText = "Name of the administrator."
        Me.colAdmin.Width = 92
        '
        'colDomain
        '
        Me.colDomain.HeaderText = "Domain"
        Me.colDomain.Name = "colDomain"
        Me.colDomain.ToolTipText = "If given, domain the server is member in. Leave blank, if server is no member of a" & _
            "ny domain."
        Me.colDomain.Width = 68
        '
        'colPassword
        '
        Me.colPassword.HeaderText = "Password"
        Me.colPassword.Name = "colPassword"
        Me.colPassword.ToolTipText = "Password for the administrator"
        Me.colPassword.Width = 78
        '
        'colIP
        '
        Me.colIP.HeaderText = "IP"
        Me.colIP.Name = "colIP"
        Me.colIP.Width = 42
        '
        'colStatus
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.colStatus.DefaultCellStyle = DataGridViewCellStyle2
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        Me.colStatus.ToolTipText = "Status is not being saved or loaded!"
        Me.colStatus.Width = 62
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.Button1)
        Me.tabAbout.Controls.Add(Me.linkSourceforge)
        Me.tabAbout.Controls.Add(Me.Label25)
        Me.tabAbout.Controls.Add(Me.Label21)
        Me.tabAbout.Controls.Add(Me.Label20)
        Me.tabAbout.Location = New System.Drawing.Point(4, 22)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAbout.Size = New System.Drawing.Size(605, 311)
        Me.tabAbout.TabIndex = 4
        Me.tabAbout.Text = "About"
        Me.tabAbout.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(449, 212)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 70)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'linkSourceforge
        '
        Me.linkSourceforge.AutoSize = True
        Me.linkSourceforge.Location = New System.Drawing.Point(205, 179)
        Me.linkSourceforge.Name = "linkSourceforge"
        Me.linkSourceforge.Size = New System.Drawing.Size(181, 13)
        Me.linkSourceforge.TabIndex = 3
        Me.linkSourceforge.TabStop = True
        Me.linkSourceforge.Text = "www.sourceforge.net/projects/ngtbx"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(171, 95)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(244, 65)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "This software is distributed under the GPL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fe" & _
            "el free to distribute or use it" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F" & _
            "or the latest version visit the project homepage at"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(220, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(153, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "(C)opyright 2007 Jordan Smith"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(105, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(376, 25)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Nagios Toolbox for Windows hosts"
        '
        'ToolTips
        '
        Me.ToolTips.AutomaticDelay = 0
        Me.ToolTips.AutoPopDelay = 5000
        Me.ToolTips.InitialDelay = 100
        Me.ToolTips.IsBalloon = True
        Me.ToolTips.ReshowDelay = 1
        Me.ToolTips.ShowAlways = True
        Me.ToolTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTips.ToolTipTitle = "Quick information display"
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "servers.txt"
        Me.OpenFileDialog.RestoreDirectory = True
        '
        'ADSearch
        '
        Me.ADSearch.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.ADSearch.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.ADSearch.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(466, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 19)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "ALPHA 040707"
        '
        'testbox
        '
        Me.testbox.Location = New System.Drawing.Point(478, 74)
        Me.testbox.Name = "testbox"
        Me.testbox.Size = New System.Drawing.Size(135, 20)
        Me.testbox.TabIndex = 8
        Me.testbox.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Header
        Me.PictureBox3.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(613, 78)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.nagios
        Me.PictureBox2.Location = New System.Drawing.Point(4, 422)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(154, 45)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.dotNET_masthead_ltr
        Me.PictureBox1.Location = New System.Drawing.Point(540, 422)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(69, 36)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'FormMainBindingSource
        '
        Me.FormMainBindingSource.DataSource = GetType(formMain)
        '
        'formMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(612, 474)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.tabstripMain)
        Me.Controls.Add(Me.testbox)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "formMain"
        Me.Text = "Nagios Toolbox"
        Me.tabstripMain.ResumeLayout(False)
        Me.tabUpdate.ResumeLayout(False)
        Me.tabUpdate.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.grpUpdateAmount.ResumeLayout(False)
        Me.grpUpdateAmount.PerformLayout()
        Me.UpdateWhat.ResumeLayout(False)
        Me.UpdateWhat.PerformLayout()
        Me.tabSettings.ResumeLayout(False)
        Me.tabSettingsSub.ResumeLayout(False)
        Me.TabSettingsAccount.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabSettingsDestinationHost.ResumeLayout(False)
        Me.TabSettingsDestinationHost.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabSettingsApplication.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabSettingsNagiosserver.ResumeLayout(False)
        Me.TabSettingsNagiosserver.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tabLog.ResumeLayout(False)
        Me.tabLog.PerformLayout()
        Me.tabServers.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataGridViewServers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGridUse.ResumeLayout(False)
        Me.ContextMenuGridMember.ResumeLayout(False)
        Me.tabAbout.ResumeLayout(False)
        Me.tabAbout.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormMainBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
