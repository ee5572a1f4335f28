''' <summary>
''' Copies the toolbox's options between My.Settings and the controls on formMain in both
''' directions: loadSettings fills the controls from the stored values, and saveSettings reads the
''' same controls back and persists them. The update routines later read these controls, not the
''' settings, so a value only takes effect after it has been loaded or typed into the form.
''' </summary>
Module usersettings
    ''' <summary>
    ''' Loads the usersettings of the Nagios Toolbox
    ''' </summary>
    Public Sub loadSettings()
        'Update options 
        formMain.radioUpdateAll.Checked = My.Settings.update_copyall
        formMain.radioUpdateConfig.Checked = My.Settings.update_config
        formMain.radioUpdatePlugins.Checked = My.Settings.update_plugins
        formMain.radioUpdateService.Checked = My.Settings.update_service
        formMain.radioUpdateSingleHost.Checked = My.Settings.singlehost
        formMain.radioUpdateMultipleHosts.Checked = My.Settings.multiplehosts

        'Domain 
        formMain.txtUsername.Text = My.Settings.dom_username
        ' Only the user name and domain are restored; the domain password box is neither loaded
        ' nor saved here, so it has to be typed again each session.
        formMain.txtDomain.Text = My.Settings.dom_domain

        'Destination information 
        formMain.txtServiceName.Text = My.Settings.dest_service
        formMain.txtServiceFilename.Text = My.Settings.dest_servicefile
        ' log_filename is assigned to txtlogfile further down, which replaces this value, so the
        ' text box ends up showing log_filename.
        formMain.txtlogfile.Text = My.Settings.dest_logfile
        ' For non-member hosts, do_update maps the first three characters of this path as the
        ' share. For example, "\c$\agent" maps "\\host\c$".
        formMain.txtPath.Text = My.Settings.dest_path
        formMain.txtCfgFile.Text = My.Settings.dest_configfile

        'Application settings
        formMain.chkNotifications.Checked = My.Settings.app_notifications
        ' An empty drive letter compares equal to Nothing in do_update, which then picks the first
        ' free drive letter.
        formMain.cmbUseDriveLetter.Text = My.Settings.app_driveletter

      
        ' This directory is the copy source for update_operation and fills %localpath% in
        ' updateLocalNagiosDir.
        formMain.txtLocalNagiosDir.Text = My.Settings.app_nagiospath
        formMain.txtCompressionTool.Text = My.Settings.app_compressiontool

        formMain.chkBackupLocalNagiosDir.Checked = My.Settings.app_backup
        formMain.txtCompressionCommandline.Text = My.Settings.app_compressioncommand

        formMain.txtNagiosServer.Text = My.Settings.nagios_server_address
        ' These fill %server% and %serverpath% in the command line that updateLocalNagiosDir
        ' builds.
        formMain.txtLinuxPath.Text = My.Settings.copyexe_sourcepath
        formMain.txtCopyEXECommandlineGET.Text = My.Settings.copyexe_commandlineGET
        formMain.txtCopyEXECommandlinePUT.Text = My.Settings.copyexe_commandlinePUT

        formMain.txtCopyEXELocation.Text = My.Settings.copyexe_path
        ' This fills %user%; the matching password box is not stored.
        formMain.txtCopyEXEUser.Text = My.Settings.copyexe_username
        formMain.chkWriteLogfile.Checked = My.Settings.log_writetofile
        formMain.txtlogfile.Text = My.Settings.log_filename

    End Sub

    ''' <summary>
    ''' Saves all usersettings for the Nagios Toolbox
    ''' </summary>
    Public Sub saveSettings()

        'Update options
        My.Settings.update_copyall = formMain.radioUpdateAll.Checked
        My.Settings.update_config = formMain.radioUpdateConfig.Checked
        My.Settings.update_plugins = formMain.radioUpdatePlugins.Checked
        My.Settings.update_service = formMain.radioUpdateService.Checked
        My.Settings.singlehost = formMain.radioUpdateSingleHost.Checked
        My.Settings.multiplehosts = formMain.radioUpdateMultipleHosts.Checked

        'Domain 
        My.Settings.dom_username = formMain.txtUsername.Text
        My.Settings.dom_domain = formMain.txtDomain.Text

        'Destination information 
        My.Settings.dest_service = formMain.txtServiceName.Text
        My.Settings.dest_servicefile = formMain.txtServiceFilename.Text
        ' dest_logfile and log_filename both take their value from txtlogfile, so after saving
        ' they hold the same text.
        My.Settings.dest_logfile = formMain.txtlogfile.Text
        My.Settings.dest_path = formMain.txtPath.Text
        My.Settings.dest_configfile = formMain.txtCfgFile.Text

        'Application settings
        My.Settings.app_notifications = formMain.chkNotifications.Checked
        My.Settings.app_driveletter = formMain.cmbUseDriveLetter.Text

        My.Settings.app_nagiospath = formMain.txtLocalNagiosDir.Text
        My.Settings.app_compressiontool = formMain.txtCompressionTool.Text
        My.Settings.app_backup = formMain.chkBackupLocalNagiosDir.Checked
        My.Settings.app_compressioncommand = formMain.txtCompressionCommandline.Text

        My.Settings.nagios_server_address = formMain.txtNagiosServer.Text
        My.Settings.copyexe_sourcepath = formMain.txtLinuxPath.Text
        My.Settings.copyexe_commandlineGET = formMain.txtCopyEXECommandlineGET.Text
        My.Settings.copyexe_commandlinePUT = formMain.txtCopyEXECommandlinePUT.Text

        My.Settings.copyexe_path = formMain.txtCopyEXELocation.Text
        My.Settings.copyexe_username = formMain.txtCopyEXEUser.Text
        My.Settings.log_writetofile = formMain.chkWriteLogfile.Checked
        My.Settings.log_filename = formMain.txtlogfile.Text


        ' Without this call the assigned values would last only for the running session.
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' not used, but in testing
    ''' </summary>
    Public Sub writeSettingsToFile(ByVal filename As String)
        Try

        Catch ex As Exception

        End Try

    End Sub

End Module
