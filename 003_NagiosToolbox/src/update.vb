Module update
    ''' <summary>
    ''' Controls the update of members / non members  
    ''' </summary>
    ''' <param name="operation"> Operation, 1 = copy all files, 2 = copy config, 3 = copy plugins, 4 = replace service</param>
    ''' <param name="multiple">Multiple servers or just one host  ( True = Multiple hosts, False = Single host).</param>
    Public Sub do_update(ByVal operation As Integer, ByVal multiple As Boolean)
        ' One context is shared by every row; each domain row overwrites its credentials and
        ' activates it again before that host is updated.
        Dim runas As New NewUserContext
        Dim selected As Boolean
        Dim host As String
        Dim domain As Boolean
        Dim usedriveletter As String
        Dim lastrow As Integer
        Dim username As String = ""
        Dim password As String = ""
        Dim domainname As String = ""

        usedriveletter = formMain.cmbUseDriveLetter.Text.ToString
        ' Index of the last row, so the loop covers rows 0 to RowCount - 1. With no rows it is -1,
        ' which is why RowCount is checked before looping.
        lastrow = formMain.DataGridViewServers.RowCount - 1
        '  Prepare credentials

        Try

            ' Multiple servers selected 

            If multiple = True Then

                If formMain.DataGridViewServers.RowCount <> 0 Then
                    For currentline = 0 To lastrow
                        ' A checkbox cell that was never touched holds Nothing, which converts to
                        ' False, so the row counts as not selected.
                        selected = formMain.DataGridViewServers.Rows(currentline).Cells(0).Value   ' host selected ?

                        If selected = True Then

                            ' An empty cell here makes ToString throw. The outer Catch then logs
                            ' the error, and no later rows are processed.
                            host = formMain.DataGridViewServers.Rows(currentline).Cells(1).Value.ToString
                            password = formMain.DataGridViewServers.Rows(currentline).Cells(5).Value.ToString
                            username = formMain.DataGridViewServers.Rows(currentline).Cells(3).Value.ToString
                            domainname = formMain.DataGridViewServers.Rows(currentline).Cells(4).Value.ToString
                            domain = formMain.DataGridViewServers.Rows(currentline).Cells(2).Value
                            formMain.lblStatus.Text = "Updating server " & host

                            If domain = True Then  '  Domain computer boolean = true 

                                ' Blank per-row values fall back to the shared credentials on the
                                ' form, one field at a time.
                                If username = "" Then username = formMain.txtUsername.Text.ToString
                                If password = "" Then password = formMain.txtPassword.Text.ToString
                                If domainname = "" Then domainname = formMain.txtDomain.Text.ToString


                                ' Set new user to map hard drive

                                runas.Username = username
                                runas.Domainname = domainname
                                runas.Password = password


                                runas.activate()
                                ' If activation fails the host is skipped without a log entry.
                                If runas.activated = True Then
                                    'Perform the update operations 
                                    update_operation(operation, host, "")
                                    runas.deactivate()
                                End If

                            Else  ' Non domain member 


                                'use first free driveletter
                                '  If drive letter == autoselect then 

                                If usedriveletter = Nothing Then
                                    ' An empty combo box compares equal to Nothing, so the first
                                    ' letter from A to Z that is not in use is picked. The chosen
                                    ' letter stays in usedriveletter, so later non-domain rows
                                    ' reuse it without searching again. This works because each
                                    ' host's mapping is removed after its update.
                                    usedriveletter = firstFreeDriveLetter()
                                    writeLog("Do_update : Autoselect driveletter " & usedriveletter & ":", False)
                                Else
                                    writeLog("Do_update : Using driveletter " & usedriveletter & ":", False)
                                End If
                                
                                ' Only the first three characters of txtPath form the share. For
                                ' example, a txtPath of "\c$\agent" maps "\\host\c$", and
                                ' update_operation later strips those same three characters.
                                If remoteDrive.MapDrive(usedriveletter, "\\" & host & Microsoft.VisualBasic.Left(formMain.txtPath.Text.ToString, 3), password, username) = True Then
                                    writeLog("Do_Update : Drive mapping successful...", False)
                                    'Perform the update operations 
                                    update_operation(operation, host, usedriveletter)
                                    ' Unmapping frees the letter for the next non-domain host,
                                    ' which maps to the same letter.
                                    If remoteDrive.UnMapDrive(usedriveletter) = True Then
                                        writeLog("Do-Update : Drive " & usedriveletter & ": unmapped", False)
                                    Else
                                        writeLog("Do-Update : Unmapping drive " & usedriveletter & ": failed", False)

                                    End If
                                Else
                                    'drive mapping failed, cancel operation on server
                                    writeLog("Do_Update failed: Drive mapping failed...", False)
                                End If
                                
                            End If

                        End If

                    Next


                End If
            Else

                'Single host operation

                If CredentialsGiven(formMain.chkSingleIsMember.Checked) = True Then 'Credentials have been submitted ? 

                    ' Is the hostname submitted correctly ? 
                    If (formMain.comboSingleHost.Text.ToString <> "") = True Then

                        'Perform the update operations 

                        ' Set new user to map hard drive
                        runas.Username = formMain.txtUsername.Text
                        runas.Domainname = formMain.txtDomain.Text
                        runas.Password = formMain.txtPassword.Text


                        If formMain.chkSingleIsMember.Checked = True Then
                            runas.activate()
                            If runas.activated = True Then

                                update_operation(operation, formMain.comboSingleHost.Text.ToString, "")
                            End If
                        Else
                            ' A non member is reached through a mapped drive, as in the multiple
                            ' hosts branch: the chosen letter, else the first free one.
                            If usedriveletter = Nothing Then usedriveletter = firstFreeDriveLetter()
                            host = formMain.comboSingleHost.Text.ToString
                            If remoteDrive.MapDrive(usedriveletter, "\\" & host & Microsoft.VisualBasic.Left(formMain.txtPath.Text.ToString, 3), formMain.txtPasswordNonMember.Text, formMain.txtUserNonMember.Text) = True Then
                                update_operation(operation, host, usedriveletter)
                                remoteDrive.UnMapDrive(usedriveletter)
                            Else
                                writeLog("Do_Update failed: Drive mapping failed...", False)
                            End If
                        End If

                      
                    Else
                        'No hostname given, writing to log 
                        writeLog("Single host operation : No host selected", True)


                    End If
                    ' This runs whether or not a host name was entered, after a logon.
                    If runas.activated Then runas.deactivate()

                End If


            End If
        Catch ex As Exception
            writeLog("do_update failed! Error : " & ex.Message.ToString, True)
        End Try

       
    End Sub


    ''' <summary>
    ''' Builds the target root: a UNC path for domain hosts, or the mapped drive letter for others.
    ''' It then performs one operation. Operation numbers other than 1 to 4 do nothing.
    ''' </summary>
    Private Sub update_operation(ByVal operation As Integer, ByVal host As String, ByVal non_member_driveletter As String)
        Dim localnagiospath As String
        Dim hosttarget As String
        Dim local_service_file As String
        Dim local_plugins_dir As String
        Dim source As String
        Dim remotepath As String

        'Prepare paths
        localnagiospath = formMain.txtLocalNagiosDir.Text.ToString
        local_service_file = localnagiospath & "\" & formMain.txtBinaryPath.Text.ToString
        local_plugins_dir = localnagiospath & "\" & formMain.txtPluginPath.Text.ToString
        hosttarget = ""
        source = ""
        remotepath = formMain.txtPath.Text.ToString

        'checks if the targetpath is the local machine or a domain member

        ' checks if non_member_driveletter variable is empty, yes = domain member , no = use custom driveletter


        If non_member_driveletter = "" Then
            hosttarget = "\\" & host

        Else  'custom driveletter used for non member servers
            ' Drops the share part that do_update mapped. For example, "\c$\agent" becomes
            ' "\agent", so the target is "X:\agent" ("X:/agent" on Mono, whose directory calls
            ' take a backslash literally).
            remotepath = Microsoft.VisualBasic.Right(remotepath, Microsoft.VisualBasic.Len(remotepath) - 3)
            remotepath = remotepath.Replace("\", IO.Path.DirectorySeparatorChar)
            hosttarget = non_member_driveletter & ":"

        End If
        Try
            ' Choose the update operation
            Select Case operation

                Case 1
                    'COPY ALL FILES TO DESTINATION

                    'Prepare the paths for the recursive file copy


                    source = localnagiospath
                    hosttarget &= remotepath

                    ' The service is stopped before copying so its files are not held open, and
                    ' started again even when the copy throws.
                    operate_service("STOP", formMain.txtServiceName.Text.ToString, host, False)

                    If formMain.chkDelDestDir.Checked = True Then
                        writeLog("Deleting destination directory!", False)
                        ' The directory is renamed, not deleted. The suffix joins the date and
                        ' time fields with no separators or zero padding.
                        renameDir(hosttarget, hosttarget & Date.Now.Year.ToString & Date.Now.Month.ToString & Date.Now.Day.ToString & Date.Now.Hour.ToString & Date.Now.Minute.ToString & Date.Now.Second.ToString)
                    End If

                    'Recursively copy all config files
                    Try
                        RecursiveCopyFiles(source, hosttarget, True, True)
                    Finally
                        operate_service("START", formMain.txtServiceName.Text.ToString, host, False)
                    End Try


                Case 2
                    ' Copy config file
                    source = localnagiospath & "\" & formMain.txtCfgFile.Text.ToString
                    ' Only the config file is copied, and the service is not restarted.
                    hosttarget &= remotepath & "\" & formMain.txtCfgFile.Text.ToString
                    copyFile(source, hosttarget, True)


                Case 3
                    'Copy plugins to remote machine 

                    source = local_plugins_dir
                    hosttarget &= remotepath & "\" & formMain.txtPluginPath.Text.ToString
                    copyAllFiles(source, hosttarget, True)
                Case 4

                    ' Replace Nagios  service 

                    ' 1- Shut down the local Nagios instance on target machine
                    ' 2- Replace executable with new one 
                    ' 3- Restart Nagios Instance 

                    operate_service("STOP", formMain.txtServiceName.Text, host, False)

                    ' The binary is taken from the local agent directory plus txtBinaryPath. The
                    ' same relative path is used on the target.
                    source = local_service_file & "\" & formMain.txtServiceFilename.Text.ToString  ' Local path to Nagios service file
                    hosttarget = hosttarget & remotepath & "\" & formMain.txtBinaryPath.Text.ToString & "\" & formMain.txtServiceFilename.Text.ToString
                    copyFile(source, hosttarget, True)

                    operate_service("START", formMain.txtServiceName.Text, host, False)


            End Select

        Catch ex As Exception
            writeLog("update_operation failed! Error : " & ex.Message.ToString, True)
        End Try
    End Sub

    ''' <summary>
    ''' Updates all prerequisites from the defined server . 
    ''' </summary>
    Public Sub updateLocalNagiosDir(ByVal tool As String, ByVal commandline As String)
        Dim newcommandline As String = commandline
        Dim logcommandline As String = commandline

        Try

            newcommandline = newcommandline.Replace("%user%", formMain.txtCopyEXEUser.Text)
            newcommandline = newcommandline.Replace("%server%", formMain.txtNagiosServer.Text)
            newcommandline = newcommandline.Replace("%localpath%", formMain.txtLocalNagiosDir.Text)
            newcommandline = newcommandline.Replace("%serverpath%", formMain.txtLinuxPath.Text)
            ' The log copy is taken before the real password is inserted, so the password never
            ' reaches the log.
            logcommandline = newcommandline.Replace("%password%", "********")
            ' The password is replaced last, so placeholder text inside it is not expanded.
            newcommandline = newcommandline.Replace("%password%", formMain.txtCopyEXEPassword.Text)

            writeLog("Update ressources started : " & tool & " " & logcommandline, False)
            ' Process.Start does not wait for the tool to exit, so "finished" below only means it
            ' was launched.
            Process.Start(tool, newcommandline)

        Catch ex As Exception
            writeLog("Update ressources failed : " & ex.Message, False)

        End Try
        ' This is also logged after a failure.
        writeLog("Update ressources finished : " & tool & " " & logcommandline, False)

    End Sub

End Module
