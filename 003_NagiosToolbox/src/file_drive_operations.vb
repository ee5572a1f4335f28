' Holds file, folder and drive helpers for a form-driven tool: deleting a log file on the host
' named in the form or on each checked server in its grid, copying single files, flat folders or
' whole trees, starting an external backup program, showing open, save and folder dialogs,
' renaming folders, and saving or loading the form's settings as key=value lines. Most methods
' read and write controls on formMain and report results through writeLog instead of throwing, so
' callers usually learn of a failure only from the log. readDefFile reads the key=value format
' that writeDefFile produces. DeleteMultipleFiles needs each row's credentials to be activated
' before it stops, cleans and restarts that server's service.
Option Explicit On
Imports System.IO
Imports System.Runtime.InteropServices

Module file_drive_operations
    ''' <summary>
    ''' Mirrors the Win32 NETRESOURCE layout field by field, because it is passed ByRef to
    ''' WNetAddConnection2 and the field order must match.
    ''' </summary>
    Public Structure NETRESOURCE
        Public dwScope As Integer
        Public dwType As Integer
        Public dwDisplayType As Integer
        Public dwUsage As Integer
        Public lpLocalName As String
        Public lpRemoteName As String
        Public lpComment As String
        Public lpProvider As String
    End Structure

    Public Const ForceDisconnect = &H1
    Public Const RESOURCETYPE_DISK = &H1L

    ''' <summary>
    ''' Both declarations bind to the ANSI entry points (the "A" suffix), and a plain Declare
    ''' marshals its strings as ANSI to match.
    ''' </summary>
    Public Declare Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" (ByRef lpNetResource As NETRESOURCE, ByVal lpPassword As String, ByVal lpUserName As String, ByVal dwFlags As Integer) As Integer
    Public Declare Function WNetCancelConnection2 Lib "mpr" Alias "WNetCancelConnection2A" (ByVal lpName As String, ByVal dwFlags As Integer, ByVal fForce As Integer) As Integer

    ''' <summary>
    ''' Returns True only when the file existed and was deleted; a No answer, a missing file or an
    ''' exception leaves the default False. The status label names the host in the combo box, even
    ''' when this is called once per grid row.
    ''' </summary>
    Function DeleteFile(ByVal filename As String, ByVal ask As Boolean) As Boolean
        Dim myanswer As MsgBoxResult

        Dim myErr As Exception
        Try
            formMain.lblStatus.Text = "Clearing logfile of server " & formMain.comboSingleHost.Text


            ' When ask is False the prompt is skipped and treated as Yes, which lets
            ' DeleteMultipleFiles delete on every server without prompting.
            If ask = True Then
                myanswer = MsgBox("Really delete file : " & filename, MsgBoxStyle.YesNo)
            Else
                myanswer = MsgBoxResult.Yes
            End If

            If (myanswer = vbYes) Then
                If File.Exists(filename) Then
                    File.Delete(filename)
                    writeLog("File " & filename & " deleted", True)
                    DeleteFile = True
                Else
                    writeLog("File " & filename & " not found", True)
                End If

            End If

        Catch myErr
            writeLog("Delete file failed : " & myErr.Message.ToString, True)

        End Try
    End Function

    ''' <summary>
    ''' Grid columns are read by position: 0 is the check box, 1 the server, 3 the user, 4 the
    ''' domain and 5 the password.
    ''' </summary>
    Function DeleteMultipleFiles() As Integer

        ' The function never assigns a return value, so it yields 0; results are reported only
        ' through the log.
        writeLog("Delete multiple files started", False)
        ' A single context object is reused for every checked row, and its user, domain and
        ' password are overwritten before each activate.
        Dim cred As New NewUserContext

        Dim row As Integer

        Dim serverName As String


        Dim myErr As Exception
        Try
            If formMain.DataGridViewServers.RowCount <> 0 Then
                For row = 0 To formMain.DataGridViewServers.Rows.Count - 1
                    If CBool(formMain.DataGridViewServers.Rows(row).Cells(0).Value) = True Then

                        ' A Nothing cell in columns 1, 3, 4 or 5 throws here, which ends the whole
                        ' loop, so later rows are not processed.
                        serverName = formMain.DataGridViewServers.Rows(row).Cells(1).Value.ToString

                        cred.Username = formMain.DataGridViewServers.Rows(row).Cells(3).Value.ToString
                        cred.Domainname = formMain.DataGridViewServers.Rows(row).Cells(4).Value.ToString
                        cred.Password = formMain.DataGridViewServers.Rows(row).Cells(5).Value.ToString

                        cred.activate()
                        ' When activation fails the row is skipped, so that server's service is
                        ' neither stopped nor restarted.
                        If Not cred.activated Then Continue For
                        ' Stop, delete and start run in this order under the row's credentials;
                        ' the delete result is not checked, so the service is started again
                        ' whether or not the file was removed.
                        operate_service("STOP", formMain.txtServiceName.Text, serverName, False)

                        ' The log file name is taken in the root directory, as for a single host.
                        ' For example, "srv1", "\c$\agent" and "log.txt" give
                        ' "\\srv1\c$\agent\log.txt".
                        DeleteFile("\\" & serverName & formMain.txtPath.Text & "\" & formMain.txtlogfile.Text, False)

                        operate_service("START", formMain.txtServiceName.Text, serverName, False)
                        cred.deactivate()

                    End If
                Next
            Else
                writeLog("Server list is empty. Deleting multiple files aborted", False)
            End If
            ' Runs once more after the loop and also when the list is empty; an exception inside
            ' the loop jumps to the Catch and skips this call.
            cred.deactivate()

        Catch myErr
            writeLog("DeleteMultipleFiles failed! Error : " & myErr.Message.ToString, True)
        End Try
        writeLog("Delete multiple files ended", False)
    End Function

    ''' <summary>
    ''' The = comparison follows Option Compare, which is Binary by default, so an uppercase letter
    ''' is needed to match roots such as "C:\". The loop checks every drive even after a match.
    ''' </summary>
    Public Function isDriveLetterUsed(ByVal letter As String) As Boolean
        Dim str As String
        Dim arr() As String = Directory.GetLogicalDrives()
        isDriveLetterUsed = False
        For Each str In arr
            If Left(str, 1) = letter Then
                isDriveLetterUsed = True
            End If
        Next

    End Function

    ''' <summary>
    ''' The first letter from A to Z that is not in use, or Nothing when all are.
    ''' </summary>
    Public Function firstFreeDriveLetter() As String
        ' Letters are tried in alphabetical order; for example, with A, C and D in use the result
        ' is "B".
        For currentcharacter As Integer = Asc("A") To Asc("Z")
            If isDriveLetterUsed(Chr(currentcharacter)) = False Then Return Chr(currentcharacter)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Failures, such as an existing destination when overwrite is False, go only to the log, so
    ''' the caller cannot tell whether the copy happened.
    ''' </summary>
    Public Sub copyFile(ByVal source As String, ByVal destination As String, ByVal overwrite As Boolean)

        Dim myErr As Exception
        Try
            writeLog("Copying file : " & source & " to " & destination, False)

            File.Copy(source, destination, overwrite)
        Catch myErr
            writeLog("CopyFile failed! Error : " & myErr.Message.ToString, True)
        End Try
    End Sub

    ''' <summary>
    ''' Copies only the top-level files of sourcepath, with no subfolders, into a destination folder
    ''' that must already exist.
    ''' </summary>
    Public Sub copyAllFiles(ByVal sourcepath As String, ByVal destinationpath As String, ByVal overwrite As Boolean)
        'Folder in dem gesucht werden soll (Parameter des Prozesses)
        Dim destfilename As String
        ' This call sits outside the Try, so a missing or unreadable sourcepath throws to the
        ' caller.
        Dim files() As String = Directory.GetFiles(sourcepath)

        Dim File As String
        Dim k As Integer
        'Alle Datein des Folders auflisten

        Dim myErr As Exception
        Try
            For Each File In files
                ' The name is whatever follows the last slash; for "C:\a\b.txt", k is 4 and
                ' destfilename becomes "b.txt".
                k = File.LastIndexOfAny(New Char() {"\"c, "/"c})
                destfilename = File.Substring(k + 1, File.Length - (k + 1))

                ' A failed copy is logged inside copyFile and the loop continues with the next
                ' file.
                copyFile(File, destinationpath & "\" & destfilename, overwrite)
            Next
        Catch myErr
            writeLog("ERROR copying all files : " & myErr.Message.ToString, True)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the subfolders first, depth first, and then this folder's files. Subfolders are
    ''' created on the way, but destDir itself must already exist. Directory listing calls are not
    ''' inside a Try, so a missing source throws to the caller.
    ''' </summary>
    Public Sub RecursiveCopyFiles(ByVal sourceDir As String, _
        ByVal destDir As String, ByVal fRecursive As Boolean, _
        ByVal overWrite As Boolean)
        Dim DirInfo() As String
        Dim i, j As Integer

        'Make sure that the path strings end with a backslash character
        'since the user may enter an en-US culture default backslash or a
        'different root-level slash character
        If sourceDir.EndsWith(Path.DirectorySeparatorChar.ToString) = False Then
            ' For example, "C:\src" becomes "C:\src\", so names can be appended directly.
            sourceDir = sourceDir & Path.DirectorySeparatorChar
        End If
        If destDir.EndsWith(Path.DirectorySeparatorChar.ToString) = False Then
            destDir = destDir & Path.DirectorySeparatorChar
        End If

        If fRecursive = True Then
            'If recursive then first copy all subdirectories of the
            'directory and recursively descend into them
            DirInfo = Directory.GetDirectories(sourceDir)
            For i = 0 To DirInfo.GetUpperBound(0)
                Dim k As Integer
                Dim subdirname As String
                k = DirInfo(i).LastIndexOfAny(New Char() {"\"c, "/"c})
                subdirname = DirInfo(i).Substring(k + 1, DirInfo(i).Length - (k + 1))
                ' CreateDirectory does nothing when the folder already exists, so copying into an
                ' existing tree works.
                Directory.CreateDirectory(destDir & subdirname)
                ' The subfolder path is passed without a trailing separator; the check at the top
                ' of the next call adds it.
                RecursiveCopyFiles(DirInfo(i), _
                    destDir & subdirname, _
                    fRecursive, overWrite)
            Next
        End If

        'Now copy all files from this folder
        Dim filename As String
        DirInfo = Directory.GetFiles(sourceDir)
        For j = 0 To DirInfo.GetUpperBound(0)
            Dim k As Integer
            k = DirInfo(j).LastIndexOfAny(New Char() {"\"c, "/"c})
            filename = DirInfo(j).Substring(k + 1, DirInfo(j).Length - (k + 1))

            Dim myErr As Exception
            ' Each file has its own Try, so one failed copy is logged and the remaining files are
            ' still copied.
            Try
                File.Copy(DirInfo(j), destDir & filename, overWrite)
            Catch myErr
                writeLog("RecursiveCopyFiles failed! Error : " & myErr.Message.ToString, True)
            End Try
        Next j
    End Sub

    Sub backup(ByVal source As String, ByVal destination As String, ByVal tool As String, ByVal parameter As String)
        Dim whole_parameter As String
        Dim myErr As Exception
        Try

            ' The tool receives its parameters, then the destination, then the source. The paths
            ' are quoted, so each stays one argument.
            whole_parameter = parameter & " """ & destination & """ """ & source & """"
            writeLog("Backup started : " & tool & " " & whole_parameter, False)
            ' Process.Start returns once the tool has started, so the "finished" message below is
            ' logged before the tool ends, and also after a failure.
            Process.Start(tool, whole_parameter)

        Catch myErr
            writeLog("Backup failed : " & myErr.Message, False)
        End Try
        writeLog("Backup finished!", False)
    End Sub

    ''' <summary>
    ''' The ShowDialog result is not checked: a cancel leaves FileName empty, so defaultfile is
    ''' returned. An exception returns "".
    ''' </summary>
    Public Function browseFileDialog(ByVal fileexist As Boolean, ByVal pathexist As Boolean, ByVal header As String, ByVal defaultfile As String) As String
        browseFileDialog = ""
        Dim myErr As Exception
        Try
            Dim OpenFileDialog As New OpenFileDialog
            OpenFileDialog.CheckPathExists = pathexist
            OpenFileDialog.CheckFileExists = fileexist
            OpenFileDialog.Title = header
            OpenFileDialog.ShowDialog()
            browseFileDialog = OpenFileDialog.FileName
            If browseFileDialog = "" Then
                browseFileDialog = defaultfile
            End If
            OpenFileDialog = Nothing

        Catch myErr
            writeLog("browseFileDialog file failed : " & myErr.Message, False)
        End Try

    End Function

    ''' <summary>
    ''' As in browseFileDialog, a cancel returns defaultfile; writeDefFile passes "", so a cancel
    ''' there means "nothing to write".
    ''' </summary>
    Function writeFileDialog(ByVal header As String, ByVal defaultfile As String) As String
        Dim myFileDialog As SaveFileDialog = New SaveFileDialog()
        writeFileDialog = ""
        Dim myErr As Exception
        Try

            myFileDialog.Title = header
            myFileDialog.ShowDialog()
            writeFileDialog = myFileDialog.FileName

            If writeFileDialog = "" Then writeFileDialog = defaultfile

        Catch myErr
            writeLog("saveFileselect file failed : " & myErr.Message, False)
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing if the dialog throws, and defaultpath if no folder was chosen.
    ''' </summary>
    Function browseFolderDialog(ByVal description As String, ByVal defaultpath As String) As String
        'This function opens a folder browser dialog and returns the selected folder.
        browseFolderDialog = Nothing
        Dim myErr As Exception
        Try
            Dim folderDialogBrowse As New FolderBrowserDialog
            folderDialogBrowse.Description = "Select local nagios directory..."
            folderDialogBrowse.ShowNewFolderButton = True
            folderDialogBrowse.RootFolder = Environment.SpecialFolder.MyComputer
            folderDialogBrowse.Description = description
            folderDialogBrowse.ShowDialog()
            browseFolderDialog = folderDialogBrowse.SelectedPath

            If browseFolderDialog = "" Then browseFolderDialog = defaultpath
            folderDialogBrowse = Nothing

        Catch myErr
            writeLog("browseFolderDialog file failed : " & myErr.Message, False)
        End Try

    End Function

    ''' <summary>
    ''' Directory.Move can also move the folder to another parent. The source is checked again
    ''' afterwards to confirm that it is gone before success is logged.
    ''' </summary>
    Public Sub renameDir(ByVal source As String, ByVal destination As String)
        Dim myErr As Exception
        Try
            If Directory.Exists(source) = True Then
                Directory.Move(source, destination)

                If Directory.Exists(source) = True Then
                    writeLog("Directory " & source.ToString & " could not be renamed!", True)
                Else
                    writeLog("Directory " & source.ToString & " renamed!", False)
                End If
            Else
                writeLog("Directory " & source.ToString & " does not exists!", True)
            End If
        Catch myErr
            writeLog("Rename directory failed! Error : " & myErr.Message.ToString, True)
        End Try

    End Sub

    ''' <summary>
    ''' Writes one key=value line per setting, using the same keys that readDefFile recognizes. The
    ''' StreamWriter's False argument replaces any existing file.
    ''' </summary>
    Sub writeDefFile()
        Dim deffilename As String = ""
        Dim myErr As Exception
        Try
            deffilename = writeFileDialog("Select definition file to write...", "")
            If deffilename <> "" Then
                formMain.lblDefinitionFile.Text = deffilename
                Dim myDefFile As New StreamWriter(deffilename, False)

                myDefFile.WriteLine("servicename" & "=" & formMain.txtServiceName.Text.ToString)
                myDefFile.WriteLine("servicefilename" & "=" & formMain.txtServiceFilename.Text.ToString)
                myDefFile.WriteLine("logfilename" & "=" & formMain.txtlogfile.Text.ToString)
                myDefFile.WriteLine("configfilename" & "=" & formMain.txtCfgFile.Text.ToString)
                myDefFile.WriteLine("rootpath" & "=" & formMain.txtPath.Text.ToString)
                myDefFile.WriteLine("pluginpath" & "=" & formMain.txtPluginPath.Text.ToString)
                myDefFile.WriteLine("binarypath" & "=" & formMain.txtBinaryPath.Text.ToString)
                myDefFile.WriteLine("localnagiosdirectory" & "=" & formMain.txtLocalNagiosDir.Text.ToString)

                myDefFile.WriteLine("pathtoressourcedata" & "=" & formMain.txtLinuxPath.Text.ToString)
                myDefFile.WriteLine("nonmemberuser" & "=" & formMain.txtUserNonMember.Text.ToString)


                myDefFile.WriteLine("copyexeuser" & "=" & formMain.txtCopyEXEUser.Text.ToString)


                myDefFile.Close()
            End If


        Catch myErr
            writeLog("Write definition failed! Error : " & myErr.Message.ToString, True)
        End Try
    End Sub

    ''' <summary>
    ''' Each line is split on "=": the lowercased first piece picks the control and the second piece
    ''' becomes its text. A value containing "=" is cut at its first "=", and unknown keys are
    ''' ignored.
    ''' </summary>
    Sub readDefFile()

        Dim deffilename As String = ""
        Dim a As ArrayList = New ArrayList()
        Dim myDefFile As StreamReader
        Dim myErr As Exception
        Try
            ' A cancelled dialog returns "default.def", so a file with that name is loaded from
            ' the current directory if it exists; if it does not, the open throws and is logged.
            deffilename = browseFileDialog(True, True, "Select definition file to load...", "default.def")
            If deffilename <> "" Then
                myDefFile = New StreamReader(deffilename)
                formMain.lblDefinitionFile.Text = deffilename
                While (myDefFile.Peek() <> -1)
                    a.Clear()
                    a.AddRange(myDefFile.ReadLine().Split(New [Char]() {"="c}))
                    ' A line with no "=" has no a(1); for a known key this throws, and the Catch
                    ' ends the whole read.
                    Select Case LCase(a(0))

                        Case "servicename"
                            formMain.txtServiceName.Text = a(1)
                        Case "servicefilename"
                            formMain.txtServiceFilename.Text = a(1)
                        Case "logfilename"
                            formMain.txtlogfile.Text = a(1)
                        Case "configfilename"
                            formMain.txtCfgFile.Text = a(1)
                        Case "localnagiosdirectory"
                            formMain.txtLocalNagiosDir.Text = a(1)
                        Case "binarypath"
                            formMain.txtBinaryPath.Text = a(1)
                        Case "pluginpath"
                            formMain.txtPluginPath.Text = a(1)
                        Case "pathtoressourcedata"
                            formMain.txtLinuxPath.Text = a(1)
                        Case "copyexeuser"
                            formMain.txtCopyEXEUser.Text = a(1)
                        Case "rootpath"
                            formMain.txtPath.Text = a(1)
                        Case "nonmemberuser"
                            formMain.txtUserNonMember.Text = a(1)


                    End Select

                End While
                myDefFile.Close()

            End If
        Catch myErr
            writeLog("Write definition failed! Error : " & myErr.Message.ToString, True)
        Finally
            ' Closes the reader when reading threw before the Close inside the Try; closing an
            ' already closed reader a second time is harmless.
            If Not myDefFile Is Nothing Then myDefFile.Close()
        End Try
    End Sub

End Module
