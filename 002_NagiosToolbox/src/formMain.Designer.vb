<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMain))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabstripMain = New System.Windows.Forms.TabControl()
        Me.tabUpdate = New System.Windows.Forms.TabPage()
        Me.pbWait = New System.Windows.Forms.PictureBox()
        Me.lblprogress1 = New System.Windows.Forms.Label()
        Me.progress1 = New System.Windows.Forms.ProgressBar()
        Me.btnStartService = New System.Windows.Forms.Button()
        Me.btnStopNRPE = New System.Windows.Forms.Button()
        Me.btnClearLogfiles = New System.Windows.Forms.Button()
        Me.grpUpdateAmount = New System.Windows.Forms.GroupBox()
        Me.btnSingleStatus = New System.Windows.Forms.Button()
        Me.comboSingleHost = New System.Windows.Forms.ComboBox()
        Me.radioUpdateMultipleHosts = New System.Windows.Forms.RadioButton()
        Me.radioUpdateSingleHost = New System.Windows.Forms.RadioButton()
        Me.btnPerformUpdate = New System.Windows.Forms.Button()
        Me.btnGetLatest = New System.Windows.Forms.Button()
        Me.UpdateWhat = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.radioUpdateService = New System.Windows.Forms.RadioButton()
        Me.radioUpdatePlugins = New System.Windows.Forms.RadioButton()
        Me.radioUpdateConfig = New System.Windows.Forms.RadioButton()
        Me.radioUpdateAll = New System.Windows.Forms.RadioButton()
        Me.tabSettings = New System.Windows.Forms.TabPage()
        Me.tabSettingsSub = New System.Windows.Forms.TabControl()
        Me.TabSettingsAccount = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDomain = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabSettingsDestinationHost = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtServiceFilename = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCfgFile = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtlogfile = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabSettingsApplication = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnBrowseDirectory = New System.Windows.Forms.Button()
        Me.txtLocalNagiosDir = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkNotifications = New System.Windows.Forms.CheckBox()
        Me.TabSettingsNagiosserver = New System.Windows.Forms.TabPage()
        Me.btnBrowseForPSCP = New System.Windows.Forms.Button()
        Me.txtPSCPLocation = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNagiosServer = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabLog = New System.Windows.Forms.TabPage()
        Me.btnClearLogfile = New System.Windows.Forms.Button()
        Me.btnBrowseLogfile = New System.Windows.Forms.Button()
        Me.txtLocalLogfile = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkWriteLogfile = New System.Windows.Forms.CheckBox()
        Me.lstLog = New System.Windows.Forms.ListBox()
        Me.tabServers = New System.Windows.Forms.TabPage()
        Me.btnOpenServerList = New System.Windows.Forms.Button()
        Me.btnClearServers = New System.Windows.Forms.Button()
        Me.btnDeleteServer = New System.Windows.Forms.Button()
        Me.btnAddServer = New System.Windows.Forms.Button()
        Me.lblListfile = New System.Windows.Forms.Label()
        Me.btnWriteListfile = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridViewServers = New System.Windows.Forms.DataGridView()
        Me.colUse = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colServer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDomain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPassword = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsToggleAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSetAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsseperator = New System.Windows.Forms.ToolStripSeparator()
        Me.tsInsertAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ADSearch = New System.DirectoryServices.DirectorySearcher()
        Me.FormMainBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabstripMain.SuspendLayout()
        Me.tabUpdate.SuspendLayout()
        CType(Me.pbWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUpdateAmount.SuspendLayout()
        Me.UpdateWhat.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tabSettingsSub.SuspendLayout()
        Me.TabSettingsAccount.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabSettingsDestinationHost.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabSettingsApplication.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabSettingsNagiosserver.SuspendLayout()
        Me.tabLog.SuspendLayout()
        Me.tabServers.SuspendLayout()
        CType(Me.DataGridViewServers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrid.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormMainBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nagios Toolbox for Windows hosts"
        '
        'tabstripMain
        '
        Me.tabstripMain.Controls.Add(Me.tabUpdate)
        Me.tabstripMain.Controls.Add(Me.tabSettings)
        Me.tabstripMain.Controls.Add(Me.tabLog)
        Me.tabstripMain.Controls.Add(Me.tabServers)
        Me.tabstripMain.HotTrack = True
        Me.tabstripMain.Location = New System.Drawing.Point(16, 35)
        Me.tabstripMain.Name = "tabstripMain"
        Me.tabstripMain.SelectedIndex = 0
        Me.tabstripMain.Size = New System.Drawing.Size(627, 294)
        Me.tabstripMain.TabIndex = 1
        '
        'tabUpdate
        '
        Me.tabUpdate.Controls.Add(Me.pbWait)
        Me.tabUpdate.Controls.Add(Me.lblprogress1)
        Me.tabUpdate.Controls.Add(Me.progress1)
        Me.tabUpdate.Controls.Add(Me.btnStartService)
        Me.tabUpdate.Controls.Add(Me.btnStopNRPE)
        Me.tabUpdate.Controls.Add(Me.btnClearLogfiles)
        Me.tabUpdate.Controls.Add(Me.grpUpdateAmount)
        Me.tabUpdate.Controls.Add(Me.btnPerformUpdate)
        Me.tabUpdate.Controls.Add(Me.btnGetLatest)
        Me.tabUpdate.Controls.Add(Me.UpdateWhat)
        Me.tabUpdate.Location = New System.Drawing.Point(4, 22)
        Me.tabUpdate.Name = "tabUpdate"
        Me.tabUpdate.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUpdate.Size = New System.Drawing.Size(619, 268)
        Me.tabUpdate.TabIndex = 0
        Me.tabUpdate.Text = "Update"
        Me.tabUpdate.UseVisualStyleBackColor = True
        '
        'pbWait
        '
        Me.pbWait.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbWait.Image = My.Resources.Resources.gauge
        Me.pbWait.Location = New System.Drawing.Point(547, 12)
        Me.pbWait.Name = "pbWait"
        Me.pbWait.Size = New System.Drawing.Size(69, 65)
        Me.pbWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbWait.TabIndex = 11
        Me.pbWait.TabStop = False
        Me.pbWait.Visible = False
        '
        'lblprogress1
        '
        Me.lblprogress1.AutoSize = True
        Me.lblprogress1.Location = New System.Drawing.Point(312, 162)
        Me.lblprogress1.Name = "lblprogress1"
        Me.lblprogress1.Size = New System.Drawing.Size(0, 13)
        Me.lblprogress1.TabIndex = 10
        Me.lblprogress1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'progress1
        '
        Me.progress1.Location = New System.Drawing.Point(167, 132)
        Me.progress1.Name = "progress1"
        Me.progress1.Size = New System.Drawing.Size(350, 13)
        Me.progress1.Step = 1
        Me.progress1.TabIndex = 9
        Me.progress1.Visible = False
        '
        'btnStartService
        '
        Me.btnStartService.Location = New System.Drawing.Point(501, 225)
        Me.btnStartService.Name = "btnStartService"
        Me.btnStartService.Size = New System.Drawing.Size(109, 35)
        Me.btnStartService.TabIndex = 8
        Me.btnStartService.Text = "Start service(s)"
        Me.ToolTips.SetToolTip(Me.btnStartService, "Start the nrpe service on the destination host(s)")
        Me.btnStartService.UseVisualStyleBackColor = True
        '
        'btnStopNRPE
        '
        Me.btnStopNRPE.Location = New System.Drawing.Point(386, 225)
        Me.btnStopNRPE.Name = "btnStopNRPE"
        Me.btnStopNRPE.Size = New System.Drawing.Size(109, 35)
        Me.btnStopNRPE.TabIndex = 7
        Me.btnStopNRPE.Text = "Stop service(s)"
        Me.ToolTips.SetToolTip(Me.btnStopNRPE, "Stop the nrpe service on the destination host(s).")
        Me.btnStopNRPE.UseVisualStyleBackColor = True
        '
        'btnClearLogfiles
        '
        Me.btnClearLogfiles.Location = New System.Drawing.Point(271, 225)
        Me.btnClearLogfiles.Name = "btnClearLogfiles"
        Me.btnClearLogfiles.Size = New System.Drawing.Size(109, 35)
        Me.btnClearLogfiles.TabIndex = 6
        Me.btnClearLogfiles.Text = "Clear logfile(s)"
        Me.ToolTips.SetToolTip(Me.btnClearLogfiles, "Delete the nrpe logfile on the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "destination host(s)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The service on the host(s) is stopped and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "started a" & _
                "utomatically." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnClearLogfiles.UseVisualStyleBackColor = True
        '
        'grpUpdateAmount
        '
        Me.grpUpdateAmount.Controls.Add(Me.btnSingleStatus)
        Me.grpUpdateAmount.Controls.Add(Me.comboSingleHost)
        Me.grpUpdateAmount.Controls.Add(Me.radioUpdateMultipleHosts)
        Me.grpUpdateAmount.Controls.Add(Me.radioUpdateSingleHost)
        Me.grpUpdateAmount.Location = New System.Drawing.Point(167, 27)
        Me.grpUpdateAmount.Name = "grpUpdateAmount"
        Me.grpUpdateAmount.Size = New System.Drawing.Size(353, 88)
        Me.grpUpdateAmount.TabIndex = 5
        Me.grpUpdateAmount.TabStop = False
        Me.grpUpdateAmount.Text = "Host to update"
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
        Me.radioUpdateMultipleHosts.Checked = True
        Me.radioUpdateMultipleHosts.Location = New System.Drawing.Point(6, 42)
        Me.radioUpdateMultipleHosts.Name = "radioUpdateMultipleHosts"
        Me.radioUpdateMultipleHosts.Size = New System.Drawing.Size(164, 17)
        Me.radioUpdateMultipleHosts.TabIndex = 3
        Me.radioUpdateMultipleHosts.TabStop = True
        Me.radioUpdateMultipleHosts.Text = "Update multiple hosts from list"
        Me.ToolTips.SetToolTip(Me.radioUpdateMultipleHosts, "Update all servers contained in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " the servers tab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uses credentials from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "servers tab.")
        Me.radioUpdateMultipleHosts.UseVisualStyleBackColor = True
        '
        'radioUpdateSingleHost
        '
        Me.radioUpdateSingleHost.AutoSize = True
        Me.radioUpdateSingleHost.Location = New System.Drawing.Point(6, 19)
        Me.radioUpdateSingleHost.Name = "radioUpdateSingleHost"
        Me.radioUpdateSingleHost.Size = New System.Drawing.Size(77, 17)
        Me.radioUpdateSingleHost.TabIndex = 2
        Me.radioUpdateSingleHost.TabStop = True
        Me.radioUpdateSingleHost.Text = "Single host"
        Me.ToolTips.SetToolTip(Me.radioUpdateSingleHost, "Update only one server." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uses credentials provided" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the settings tab.")
        Me.radioUpdateSingleHost.UseVisualStyleBackColor = True
        '
        'btnPerformUpdate
        '
        Me.btnPerformUpdate.Location = New System.Drawing.Point(156, 225)
        Me.btnPerformUpdate.Name = "btnPerformUpdate"
        Me.btnPerformUpdate.Size = New System.Drawing.Size(109, 35)
        Me.btnPerformUpdate.TabIndex = 2
        Me.btnPerformUpdate.Text = "Perform update"
        Me.ToolTips.SetToolTip(Me.btnPerformUpdate, "Perform the update(s) on the selected host(s)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The service on the host(s) is stopped and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "started automatically.")
        Me.btnPerformUpdate.UseVisualStyleBackColor = True
        '
        'btnGetLatest
        '
        Me.btnGetLatest.Location = New System.Drawing.Point(13, 225)
        Me.btnGetLatest.Name = "btnGetLatest"
        Me.btnGetLatest.Size = New System.Drawing.Size(137, 35)
        Me.btnGetLatest.TabIndex = 1
        Me.btnGetLatest.Text = "Get latest nagios data"
        Me.ToolTips.SetToolTip(Me.btnGetLatest, "Getting the nagios data folder from the nagios server via FTP.")
        Me.btnGetLatest.UseVisualStyleBackColor = True
        '
        'UpdateWhat
        '
        Me.UpdateWhat.Controls.Add(Me.Label13)
        Me.UpdateWhat.Controls.Add(Me.radioUpdateService)
        Me.UpdateWhat.Controls.Add(Me.radioUpdatePlugins)
        Me.UpdateWhat.Controls.Add(Me.radioUpdateConfig)
        Me.UpdateWhat.Controls.Add(Me.radioUpdateAll)
        Me.UpdateWhat.Location = New System.Drawing.Point(13, 27)
        Me.UpdateWhat.Name = "UpdateWhat"
        Me.UpdateWhat.Size = New System.Drawing.Size(130, 173)
        Me.UpdateWhat.TabIndex = 0
        Me.UpdateWhat.TabStop = False
        Me.UpdateWhat.Text = "What to update"
        Me.ToolTips.SetToolTip(Me.UpdateWhat, "Select what you want to update.")
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(118, 56)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "*) While updating, the service will be stopped and started again automatically!"
        '
        'radioUpdateService
        '
        Me.radioUpdateService.AutoSize = True
        Me.radioUpdateService.Location = New System.Drawing.Point(6, 87)
        Me.radioUpdateService.Name = "radioUpdateService"
        Me.radioUpdateService.Size = New System.Drawing.Size(101, 17)
        Me.radioUpdateService.TabIndex = 5
        Me.radioUpdateService.TabStop = True
        Me.radioUpdateService.Text = "Update service*"
        Me.ToolTips.SetToolTip(Me.radioUpdateService, "Update only the service." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Data is taken from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "local nagios bin sub directory as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "given in the settings tab.")
        Me.radioUpdateService.UseVisualStyleBackColor = True
        '
        'radioUpdatePlugins
        '
        Me.radioUpdatePlugins.AutoSize = True
        Me.radioUpdatePlugins.Location = New System.Drawing.Point(6, 65)
        Me.radioUpdatePlugins.Name = "radioUpdatePlugins"
        Me.radioUpdatePlugins.Size = New System.Drawing.Size(96, 17)
        Me.radioUpdatePlugins.TabIndex = 4
        Me.radioUpdatePlugins.TabStop = True
        Me.radioUpdatePlugins.Text = "Update plugins"
        Me.ToolTips.SetToolTip(Me.radioUpdatePlugins, "Update only the contents of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the plugins subdirectory." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Copies the whole contents" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the local nagios plugins " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sub " & _
                "directory as given in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the settings tab.")
        Me.radioUpdatePlugins.UseVisualStyleBackColor = True
        '
        'radioUpdateConfig
        '
        Me.radioUpdateConfig.AutoSize = True
        Me.radioUpdateConfig.Checked = True
        Me.radioUpdateConfig.Location = New System.Drawing.Point(6, 42)
        Me.radioUpdateConfig.Name = "radioUpdateConfig"
        Me.radioUpdateConfig.Size = New System.Drawing.Size(124, 17)
        Me.radioUpdateConfig.TabIndex = 3
        Me.radioUpdateConfig.TabStop = True
        Me.radioUpdateConfig.Text = "Update configuration"
        Me.ToolTips.SetToolTip(Me.radioUpdateConfig, "Update only the nrpe.cfg file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Data is taken from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "local nagios bin sub directory as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "given in the settings tab.")
        Me.radioUpdateConfig.UseVisualStyleBackColor = True
        '
        'radioUpdateAll
        '
        Me.radioUpdateAll.AutoSize = True
        Me.radioUpdateAll.Location = New System.Drawing.Point(6, 19)
        Me.radioUpdateAll.Name = "radioUpdateAll"
        Me.radioUpdateAll.Size = New System.Drawing.Size(106, 17)
        Me.radioUpdateAll.TabIndex = 2
        Me.radioUpdateAll.TabStop = True
        Me.radioUpdateAll.Text = "Update/Copy all*"
        Me.ToolTips.SetToolTip(Me.radioUpdateAll, "Update the complete directory." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Copies the whole contents" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the local nagios directory as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "given in the settings tab.")
        Me.radioUpdateAll.UseVisualStyleBackColor = True
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.tabSettingsSub)
        Me.tabSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettings.Size = New System.Drawing.Size(619, 268)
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
        Me.tabSettingsSub.Size = New System.Drawing.Size(588, 231)
        Me.tabSettingsSub.TabIndex = 17
        '
        'TabSettingsAccount
        '
        Me.TabSettingsAccount.Controls.Add(Me.GroupBox3)
        Me.TabSettingsAccount.Controls.Add(Me.GroupBox1)
        Me.TabSettingsAccount.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsAccount.Name = "TabSettingsAccount"
        Me.TabSettingsAccount.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsAccount.Size = New System.Drawing.Size(580, 205)
        Me.TabSettingsAccount.TabIndex = 1
        Me.TabSettingsAccount.Text = "Account"
        Me.TabSettingsAccount.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(249, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(296, 98)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "None or other domain admin accounts"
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
        Me.txtPassword.Text = "<PASSWORD>"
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
        Me.txtDomain.Location = New System.Drawing.Point(75, 45)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(127, 20)
        Me.txtDomain.TabIndex = 3
        Me.txtDomain.Text = "exampledomain"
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
        Me.txtUsername.Location = New System.Drawing.Point(75, 19)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(127, 20)
        Me.txtUsername.TabIndex = 1
        Me.txtUsername.Text = "adminuser"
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
        Me.TabSettingsDestinationHost.Controls.Add(Me.GroupBox2)
        Me.TabSettingsDestinationHost.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsDestinationHost.Name = "TabSettingsDestinationHost"
        Me.TabSettingsDestinationHost.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsDestinationHost.Size = New System.Drawing.Size(580, 205)
        Me.TabSettingsDestinationHost.TabIndex = 2
        Me.TabSettingsDestinationHost.Text = "Destination"
        Me.TabSettingsDestinationHost.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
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
        Me.GroupBox2.Size = New System.Drawing.Size(375, 99)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Destination host data"
        '
        'txtServiceFilename
        '
        Me.txtServiceFilename.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtServiceFilename.Location = New System.Drawing.Point(232, 19)
        Me.txtServiceFilename.Name = "txtServiceFilename"
        Me.txtServiceFilename.Size = New System.Drawing.Size(99, 20)
        Me.txtServiceFilename.TabIndex = 22
        Me.txtServiceFilename.Text = "nrpe_nt.exe"
        Me.ToolTips.SetToolTip(Me.txtServiceFilename, "Name of the service executable.")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(164, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Service file"
        '
        'txtCfgFile
        '
        Me.txtCfgFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtCfgFile.Location = New System.Drawing.Point(232, 70)
        Me.txtCfgFile.Name = "txtCfgFile"
        Me.txtCfgFile.Size = New System.Drawing.Size(99, 20)
        Me.txtCfgFile.TabIndex = 20
        Me.txtCfgFile.Text = "nrpe.cfg"
        Me.ToolTips.SetToolTip(Me.txtCfgFile, "Name of the configuration file.")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(164, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Config file"
        '
        'txtPath
        '
        Me.txtPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtPath.Location = New System.Drawing.Point(59, 71)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(99, 20)
        Me.txtPath.TabIndex = 18
        Me.txtPath.Text = "\nagios"
        Me.ToolTips.SetToolTip(Me.txtPath, "Path to nagios on destination host." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It is assumed that nagios is always" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "placed on drive C: (C$).")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Path"
        '
        'txtlogfile
        '
        Me.txtlogfile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtlogfile.Location = New System.Drawing.Point(59, 45)
        Me.txtlogfile.Name = "txtlogfile"
        Me.txtlogfile.Size = New System.Drawing.Size(99, 20)
        Me.txtlogfile.TabIndex = 16
        Me.txtlogfile.Text = "nrpe_nt.log"
        Me.ToolTips.SetToolTip(Me.txtlogfile, "Name of the nagios logfile" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "used on the destination server(s).")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Log file"
        '
        'txtServiceName
        '
        Me.txtServiceName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtServiceName.Location = New System.Drawing.Point(59, 19)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(99, 20)
        Me.txtServiceName.TabIndex = 14
        Me.txtServiceName.Text = "nrpe_nt"
        Me.ToolTips.SetToolTip(Me.txtServiceName, "Name of the service that accepts the nrpe connections.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Service"
        '
        'TabSettingsApplication
        '
        Me.TabSettingsApplication.Controls.Add(Me.GroupBox5)
        Me.TabSettingsApplication.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsApplication.Name = "TabSettingsApplication"
        Me.TabSettingsApplication.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsApplication.Size = New System.Drawing.Size(580, 205)
        Me.TabSettingsApplication.TabIndex = 3
        Me.TabSettingsApplication.Text = "Application"
        Me.TabSettingsApplication.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnBrowseDirectory)
        Me.GroupBox5.Controls.Add(Me.txtLocalNagiosDir)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.chkNotifications)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(547, 193)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Application settings"
        '
        'btnBrowseDirectory
        '
        Me.btnBrowseDirectory.Location = New System.Drawing.Point(290, 39)
        Me.btnBrowseDirectory.Name = "btnBrowseDirectory"
        Me.btnBrowseDirectory.Size = New System.Drawing.Size(75, 22)
        Me.btnBrowseDirectory.TabIndex = 15
        Me.btnBrowseDirectory.Text = "Browse..."
        Me.ToolTips.SetToolTip(Me.btnBrowseDirectory, "Browse for file containing the servers to update.")
        Me.btnBrowseDirectory.UseVisualStyleBackColor = True
        '
        'txtLocalNagiosDir
        '
        Me.txtLocalNagiosDir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtLocalNagiosDir.Location = New System.Drawing.Point(133, 39)
        Me.txtLocalNagiosDir.Name = "txtLocalNagiosDir"
        Me.txtLocalNagiosDir.Size = New System.Drawing.Size(151, 20)
        Me.txtLocalNagiosDir.TabIndex = 14
        Me.txtLocalNagiosDir.Text = "c:\nagios"
        Me.ToolTips.SetToolTip(Me.txtLocalNagiosDir, "Local working directory." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This is used as source " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by the Nagios Toolbox" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to perform all file ope" & _
                "rations" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on remote systems.")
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
        Me.chkNotifications.Location = New System.Drawing.Point(438, 43)
        Me.chkNotifications.Name = "chkNotifications"
        Me.chkNotifications.Size = New System.Drawing.Size(84, 17)
        Me.chkNotifications.TabIndex = 0
        Me.chkNotifications.Text = "Notifications"
        Me.ToolTips.SetToolTip(Me.chkNotifications, "Enables/disables the display" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of message boxes and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "user information.")
        Me.chkNotifications.UseVisualStyleBackColor = True
        '
        'TabSettingsNagiosserver
        '
        Me.TabSettingsNagiosserver.Controls.Add(Me.btnBrowseForPSCP)
        Me.TabSettingsNagiosserver.Controls.Add(Me.txtPSCPLocation)
        Me.TabSettingsNagiosserver.Controls.Add(Me.Label11)
        Me.TabSettingsNagiosserver.Controls.Add(Me.txtNagiosServer)
        Me.TabSettingsNagiosserver.Controls.Add(Me.Label2)
        Me.TabSettingsNagiosserver.Location = New System.Drawing.Point(4, 22)
        Me.TabSettingsNagiosserver.Name = "TabSettingsNagiosserver"
        Me.TabSettingsNagiosserver.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSettingsNagiosserver.Size = New System.Drawing.Size(580, 205)
        Me.TabSettingsNagiosserver.TabIndex = 4
        Me.TabSettingsNagiosserver.Text = "Nagios server"
        Me.TabSettingsNagiosserver.UseVisualStyleBackColor = True
        '
        'btnBrowseForPSCP
        '
        Me.btnBrowseForPSCP.Location = New System.Drawing.Point(305, 57)
        Me.btnBrowseForPSCP.Name = "btnBrowseForPSCP"
        Me.btnBrowseForPSCP.Size = New System.Drawing.Size(78, 22)
        Me.btnBrowseForPSCP.TabIndex = 18
        Me.btnBrowseForPSCP.Text = "Browse..."
        Me.ToolTips.SetToolTip(Me.btnBrowseForPSCP, "Read data from file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Entries must be comma delimited." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnBrowseForPSCP.UseVisualStyleBackColor = True
        '
        'txtPSCPLocation
        '
        Me.txtPSCPLocation.Location = New System.Drawing.Point(148, 57)
        Me.txtPSCPLocation.Name = "txtPSCPLocation"
        Me.txtPSCPLocation.Size = New System.Drawing.Size(151, 20)
        Me.txtPSCPLocation.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Location of PSCP.exe"
        '
        'txtNagiosServer
        '
        Me.txtNagiosServer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtNagiosServer.Location = New System.Drawing.Point(148, 23)
        Me.txtNagiosServer.Name = "txtNagiosServer"
        Me.txtNagiosServer.Size = New System.Drawing.Size(151, 20)
        Me.txtNagiosServer.TabIndex = 11
        Me.txtNagiosServer.Text = "203.0.113.10"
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
        Me.tabLog.Controls.Add(Me.txtLocalLogfile)
        Me.tabLog.Controls.Add(Me.Label9)
        Me.tabLog.Controls.Add(Me.chkWriteLogfile)
        Me.tabLog.Controls.Add(Me.lstLog)
        Me.tabLog.Location = New System.Drawing.Point(4, 22)
        Me.tabLog.Name = "tabLog"
        Me.tabLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLog.Size = New System.Drawing.Size(619, 268)
        Me.tabLog.TabIndex = 2
        Me.tabLog.Text = "Log"
        Me.tabLog.UseVisualStyleBackColor = True
        '
        'btnClearLogfile
        '
        Me.btnClearLogfile.Location = New System.Drawing.Point(544, 239)
        Me.btnClearLogfile.Name = "btnClearLogfile"
        Me.btnClearLogfile.Size = New System.Drawing.Size(65, 22)
        Me.btnClearLogfile.TabIndex = 12
        Me.btnClearLogfile.Text = "Clear"
        Me.ToolTips.SetToolTip(Me.btnClearLogfile, "Clear log and/or log file contents.")
        Me.btnClearLogfile.UseVisualStyleBackColor = True
        '
        'btnBrowseLogfile
        '
        Me.btnBrowseLogfile.Location = New System.Drawing.Point(469, 239)
        Me.btnBrowseLogfile.Name = "btnBrowseLogfile"
        Me.btnBrowseLogfile.Size = New System.Drawing.Size(75, 22)
        Me.btnBrowseLogfile.TabIndex = 11
        Me.btnBrowseLogfile.Text = "Browse..."
        Me.ToolTips.SetToolTip(Me.btnBrowseLogfile, "Browse for log file.")
        Me.btnBrowseLogfile.UseVisualStyleBackColor = True
        '
        'txtLocalLogfile
        '
        Me.txtLocalLogfile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtLocalLogfile.Location = New System.Drawing.Point(312, 241)
        Me.txtLocalLogfile.Name = "txtLocalLogfile"
        Me.txtLocalLogfile.Size = New System.Drawing.Size(151, 20)
        Me.txtLocalLogfile.TabIndex = 9
        Me.txtLocalLogfile.Text = "c:\nagios.log"
        Me.ToolTips.SetToolTip(Me.txtLocalLogfile, "Name of the log file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to write to.")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(268, 244)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Logfile"
        '
        'chkWriteLogfile
        '
        Me.chkWriteLogfile.AutoSize = True
        Me.chkWriteLogfile.Location = New System.Drawing.Point(7, 243)
        Me.chkWriteLogfile.Name = "chkWriteLogfile"
        Me.chkWriteLogfile.Size = New System.Drawing.Size(93, 17)
        Me.chkWriteLogfile.TabIndex = 1
        Me.chkWriteLogfile.Text = "Write to logfile"
        Me.ToolTips.SetToolTip(Me.chkWriteLogfile, "Writes the contents of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the log also to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selected file.")
        Me.chkWriteLogfile.UseVisualStyleBackColor = True
        '
        'lstLog
        '
        Me.lstLog.FormattingEnabled = True
        Me.lstLog.Location = New System.Drawing.Point(7, 8)
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(602, 225)
        Me.lstLog.TabIndex = 0
        '
        'tabServers
        '
        Me.tabServers.Controls.Add(Me.btnOpenServerList)
        Me.tabServers.Controls.Add(Me.btnClearServers)
        Me.tabServers.Controls.Add(Me.btnDeleteServer)
        Me.tabServers.Controls.Add(Me.btnAddServer)
        Me.tabServers.Controls.Add(Me.lblListfile)
        Me.tabServers.Controls.Add(Me.btnWriteListfile)
        Me.tabServers.Controls.Add(Me.Label3)
        Me.tabServers.Controls.Add(Me.DataGridViewServers)
        Me.tabServers.Location = New System.Drawing.Point(4, 22)
        Me.tabServers.Name = "tabServers"
        Me.tabServers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabServers.Size = New System.Drawing.Size(619, 268)
        Me.tabServers.TabIndex = 3
        Me.tabServers.Text = "Servers"
        Me.tabServers.UseVisualStyleBackColor = True
        '
        'btnOpenServerList
        '
        Me.btnOpenServerList.Location = New System.Drawing.Point(451, 227)
        Me.btnOpenServerList.Name = "btnOpenServerList"
        Me.btnOpenServerList.Size = New System.Drawing.Size(78, 22)
        Me.btnOpenServerList.TabIndex = 17
        Me.btnOpenServerList.Text = "Open"
        Me.ToolTips.SetToolTip(Me.btnOpenServerList, "Read data from file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Entries must be comma delimited." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnOpenServerList.UseVisualStyleBackColor = True
        '
        'btnClearServers
        '
        Me.btnClearServers.Location = New System.Drawing.Point(556, 80)
        Me.btnClearServers.Name = "btnClearServers"
        Me.btnClearServers.Size = New System.Drawing.Size(57, 25)
        Me.btnClearServers.TabIndex = 16
        Me.btnClearServers.Text = "Clear"
        Me.ToolTips.SetToolTip(Me.btnClearServers, "Clear all servers")
        Me.btnClearServers.UseVisualStyleBackColor = True
        '
        'btnDeleteServer
        '
        Me.btnDeleteServer.Location = New System.Drawing.Point(556, 49)
        Me.btnDeleteServer.Name = "btnDeleteServer"
        Me.btnDeleteServer.Size = New System.Drawing.Size(57, 25)
        Me.btnDeleteServer.TabIndex = 13
        Me.btnDeleteServer.Text = "Delete"
        Me.ToolTips.SetToolTip(Me.btnDeleteServer, "Delete actual row")
        Me.btnDeleteServer.UseVisualStyleBackColor = True
        '
        'btnAddServer
        '
        Me.btnAddServer.Location = New System.Drawing.Point(556, 18)
        Me.btnAddServer.Name = "btnAddServer"
        Me.btnAddServer.Size = New System.Drawing.Size(57, 25)
        Me.btnAddServer.TabIndex = 12
        Me.btnAddServer.Text = "Add"
        Me.ToolTips.SetToolTip(Me.btnAddServer, "Add a new row.")
        Me.btnAddServer.UseVisualStyleBackColor = True
        '
        'lblListfile
        '
        Me.lblListfile.AutoSize = True
        Me.lblListfile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblListfile.Location = New System.Drawing.Point(93, 236)
        Me.lblListfile.Name = "lblListfile"
        Me.lblListfile.Size = New System.Drawing.Size(0, 13)
        Me.lblListfile.TabIndex = 11
        '
        'btnWriteListfile
        '
        Me.btnWriteListfile.Location = New System.Drawing.Point(535, 227)
        Me.btnWriteListfile.Name = "btnWriteListfile"
        Me.btnWriteListfile.Size = New System.Drawing.Size(78, 22)
        Me.btnWriteListfile.TabIndex = 10
        Me.btnWriteListfile.Text = "Save"
        Me.ToolTips.SetToolTip(Me.btnWriteListfile, "Write data into a file.")
        Me.btnWriteListfile.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Used list file"
        '
        'DataGridViewServers
        '
        Me.DataGridViewServers.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.DataGridViewServers.AllowUserToAddRows = False
        Me.DataGridViewServers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridViewServers.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewServers.BackgroundColor = System.Drawing.Color.Cyan
        Me.DataGridViewServers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewServers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewServers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUse, Me.colServer, Me.colAdmin, Me.colDomain, Me.colPassword})
        Me.DataGridViewServers.ContextMenuStrip = Me.ContextMenuGrid
        Me.DataGridViewServers.Location = New System.Drawing.Point(15, 17)
        Me.DataGridViewServers.MultiSelect = False
        Me.DataGridViewServers.Name = "DataGridViewServers"
        Me.DataGridViewServers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewServers.Size = New System.Drawing.Size(529, 200)
        Me.DataGridViewServers.StandardTab = True
        Me.DataGridViewServers.TabIndex = 0
        Me.ToolTips.SetToolTip(Me.DataGridViewServers, resources.GetString("DataGridViewServers.ToolTip"))
        '
        'colUse
        '
        Me.colUse.HeaderText = "Use"
        Me.colUse.Name = "colUse"
        Me.colUse.Width = 32
        '
        'colServer
        '
        Me.colServer.HeaderText = "Server"
        Me.colServer.Name = "colServer"
        Me.colServer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colServer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colServer.Width = 44
        '
        'colAdmin
        '
        Me.colAdmin.HeaderText = "Administrator"
        Me.colAdmin.Name = "colAdmin"
        Me.colAdmin.Width = 92
        '
        'colDomain
        '
        Me.colDomain.HeaderText = "Domain"
        Me.colDomain.Name = "colDomain"
        Me.colDomain.Width = 68
        '
        'colPassword
        '
        Me.colPassword.HeaderText = "Password"
        Me.colPassword.Name = "colPassword"
        Me.colPassword.Width = 78
        '
        'ContextMenuGrid
        '
        Me.ContextMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsToggleAll, Me.tsClear, Me.tsSetAll, Me.tsseperator, Me.tsInsertAdmin})
        Me.ContextMenuGrid.Name = "ContextMenuGrid"
        Me.ContextMenuGrid.ShowImageMargin = False
        Me.ContextMenuGrid.Size = New System.Drawing.Size(121, 98)
        '
        'tsToggleAll
        '
        Me.tsToggleAll.Name = "tsToggleAll"
        Me.tsToggleAll.Size = New System.Drawing.Size(120, 22)
        Me.tsToggleAll.Text = "Toggle all"
        Me.tsToggleAll.ToolTipText = "Toggle all inverts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the use options."
        '
        'tsClear
        '
        Me.tsClear.Name = "tsClear"
        Me.tsClear.Size = New System.Drawing.Size(120, 22)
        Me.tsClear.Text = "Clear all"
        Me.tsClear.ToolTipText = "Clear all use options."
        '
        'tsSetAll
        '
        Me.tsSetAll.Name = "tsSetAll"
        Me.tsSetAll.Size = New System.Drawing.Size(120, 22)
        Me.tsSetAll.Text = "Set all"
        Me.tsSetAll.ToolTipText = "Sets all use options."
        '
        'tsseperator
        '
        Me.tsseperator.Name = "tsseperator"
        Me.tsseperator.Size = New System.Drawing.Size(117, 6)
        '
        'tsInsertAdmin
        '
        Me.tsInsertAdmin.Name = "tsInsertAdmin"
        Me.tsInsertAdmin.Size = New System.Drawing.Size(120, 22)
        Me.tsInsertAdmin.Text = "Insert admin"
        Me.tsInsertAdmin.ToolTipText = "Insert administrators information" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as set in the settings dialog" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the actual selected row."
        '
        'ToolTips
        '
        Me.ToolTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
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
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(354, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 32)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.nagios
        Me.PictureBox2.Location = New System.Drawing.Point(16, 335)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(154, 45)
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.dotNET_masthead_ltr
        Me.PictureBox1.Location = New System.Drawing.Point(562, 335)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(77, 36)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'ADSearch
        '
        Me.ADSearch.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.ADSearch.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.ADSearch.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'FormMainBindingSource
        '
        Me.FormMainBindingSource.DataSource = GetType(Nagios_Toolbox.formMain)
        '
        'formMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(660, 380)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabstripMain)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "formMain"
        Me.Text = "Nagios Toolbox"
        Me.tabstripMain.ResumeLayout(False)
        Me.tabUpdate.ResumeLayout(False)
        Me.tabUpdate.PerformLayout()
        CType(Me.pbWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUpdateAmount.ResumeLayout(False)
        Me.grpUpdateAmount.PerformLayout()
        Me.UpdateWhat.ResumeLayout(False)
        Me.UpdateWhat.PerformLayout()
        Me.tabSettings.ResumeLayout(False)
        Me.tabSettingsSub.ResumeLayout(False)
        Me.TabSettingsAccount.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabSettingsDestinationHost.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabSettingsApplication.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabSettingsNagiosserver.ResumeLayout(False)
        Me.TabSettingsNagiosserver.PerformLayout()
        Me.tabLog.ResumeLayout(False)
        Me.tabLog.PerformLayout()
        Me.tabServers.ResumeLayout(False)
        Me.tabServers.PerformLayout()
        CType(Me.DataGridViewServers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrid.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormMainBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabstripMain As System.Windows.Forms.TabControl
    Friend WithEvents tabUpdate As System.Windows.Forms.TabPage
    Friend WithEvents tabSettings As System.Windows.Forms.TabPage
    Friend WithEvents UpdateWhat As System.Windows.Forms.GroupBox
    Friend WithEvents radioUpdatePlugins As System.Windows.Forms.RadioButton
    Friend WithEvents radioUpdateConfig As System.Windows.Forms.RadioButton
    Friend WithEvents radioUpdateAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpUpdateAmount As System.Windows.Forms.GroupBox
    Friend WithEvents radioUpdateMultipleHosts As System.Windows.Forms.RadioButton
    Friend WithEvents radioUpdateSingleHost As System.Windows.Forms.RadioButton
    Friend WithEvents btnPerformUpdate As System.Windows.Forms.Button
    Friend WithEvents btnGetLatest As System.Windows.Forms.Button
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents btnStartService As System.Windows.Forms.Button
    Friend WithEvents btnStopNRPE As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tabLog As System.Windows.Forms.TabPage
    Friend WithEvents ServiceController As System.ServiceProcess.ServiceController
    Friend WithEvents txtLocalLogfile As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkWriteLogfile As System.Windows.Forms.CheckBox
    Friend WithEvents lstLog As System.Windows.Forms.ListBox
    Friend WithEvents btnBrowseLogfile As System.Windows.Forms.Button
    Friend WithEvents btnClearLogfiles As System.Windows.Forms.Button
    Friend WithEvents btnClearLogfile As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents tabServers As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewServers As System.Windows.Forms.DataGridView
    Friend WithEvents colUse As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colServer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDomain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPassword As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnWriteListfile As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblListfile As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteServer As System.Windows.Forms.Button
    Friend WithEvents btnAddServer As System.Windows.Forms.Button
    Friend WithEvents btnClearServers As System.Windows.Forms.Button
    Friend WithEvents FormMainBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents comboSingleHost As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpenServerList As System.Windows.Forms.Button
    Friend WithEvents radioUpdateService As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenuGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsToggleAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSetAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsseperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsInsertAdmin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents progress1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblprogress1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnSingleStatus As System.Windows.Forms.Button
    Friend WithEvents tabSettingsSub As System.Windows.Forms.TabControl
    Friend WithEvents TabSettingsAccount As System.Windows.Forms.TabPage
    Friend WithEvents TabSettingsDestinationHost As System.Windows.Forms.TabPage
    Friend WithEvents TabSettingsApplication As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtServiceFilename As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCfgFile As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtlogfile As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtServiceName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNotifications As System.Windows.Forms.CheckBox
    Friend WithEvents TabSettingsNagiosserver As System.Windows.Forms.TabPage
    Friend WithEvents txtNagiosServer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseDirectory As System.Windows.Forms.Button
    Friend WithEvents txtLocalNagiosDir As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseForPSCP As System.Windows.Forms.Button
    Friend WithEvents txtPSCPLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pbWait As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ADSearch As System.DirectoryServices.DirectorySearcher

End Class
