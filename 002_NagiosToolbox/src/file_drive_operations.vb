' Deletes and copies files, often on remote servers, and declares Windows networking calls for
' connecting and dropping network drives. DeleteMultipleFiles walks the checked rows of the main
' form's server grid. For each row it activates a NewUserContext filled with that row's
' credentials, stops the named service, deletes the log file over the c$ share through DeleteFile,
' and starts the service again. The copy routines build each destination name from the text after
' the last slash or backslash of the source path. Most errors are caught and logged rather than
' thrown, so callers learn of failures through return values or the log.
Imports Microsoft.VisualBasic
Module file_drive_operations


    ''' <summary>
    ''' Mirrors the Win32 NETRESOURCE layout field by field; the order matters because
    ''' WNetAddConnection2 receives the structure by reference.
    ''' </summary>
    Public Structure NETRESOURCE
        Dim dwScope As Integer
        Dim dwType As Integer
        Dim dwDisplayType As Integer
        Dim dwUsage As Integer
        Dim lpLocalName As String
        Dim lpRemoteName As String
        Dim lpComment As String
        Dim lpProvider As String
    End Structure


    ''' <summary>
    ''' The A aliases are the ANSI entry points, so strings are marshalled as ANSI text; the result
    ''' is a Win32 error code, zero on success.
    ''' </summary>
    Public Declare Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" (ByRef lpNetResource As NETRESOURCE, ByVal lpPassword As String, ByVal lpUserName As String, ByVal dwFlags As Integer) As Integer

    Public Declare Function WNetCancelConnection2 Lib "mpr" Alias "WNetCancelConnection2A" (ByVal lpName As String, ByVal dwFlags As Integer, ByVal fForce As Integer) As Integer

    ''' <summary>
    ''' Value 1 selects disk resources when placed in dwType of NETRESOURCE.
    ''' </summary>
    Public Const RESOURCETYPE_DISK As Long = &H1
    Public Const ForceDisconnect = 1

    ''' <summary>
    ''' Returns True only when the file existed and was deleted; a declined prompt, a missing file
    ''' or an exception falls through to the default Boolean result, False.
    ''' </summary>
    Public Function DeleteFile(ByVal filename As String, ByVal ask As Boolean) As Boolean

        Try
            Dim answer As MsgBoxResult
            If ask = True Then
                answer = MsgBox("Really delete file : " & filename, MsgBoxStyle.YesNo)
            Else
                answer = MsgBoxResult.Yes
            End If
            If answer = MsgBoxResult.Yes Then

                If System.IO.File.Exists(filename) Then
                    System.IO.File.Delete(filename)
                    writeLog("File " & filename & " deleted")
                    Return True
                Else
                    writeLog("File " & filename & " not found")
                End If


            End If
        Catch ex As Exception
            MsgBox("Delete file : " & ex.Message.ToString)
            writeLog("Delete file failed : " & ex.Message.ToString)
        End Try

    End Function

    Public Function DeleteMultipleFiles() As Integer
        Log.writeLog("Delete multiple files started")

        Dim uc As New NewUserContext
        Dim c As Integer
        ' An empty grid gives -1 here, and that value is assigned as the progress maximum before
        ' the empty check below runs.
        Dim lastrow As Integer = formMain.DataGridViewServers.RowCount - 1
        Try
            Dim server As String


            formMain.progress1.Minimum = 0
            formMain.progress1.Maximum = lastrow
            formMain.progress1.Step = 1
            formMain.progress1.Visible = True
            formMain.lblprogress1.Visible = True
            If formMain.DataGridViewServers.RowCount <> 0 Then
                For c = 0 To formMain.DataGridViewServers.Rows.Count - 1
                    formMain.progress1.Value = c
                    ' Column 0 holds the selection checkbox and only checked rows are processed;
                    ' columns 1 to 4 supply server, user, domain and password, and a null cell
                    ' makes ToString throw, which ends the whole loop in the Catch.
                    If formMain.DataGridViewServers.Rows(c).Cells(0).Value Then
                        server = formMain.DataGridViewServers.Rows(c).Cells(1).Value.ToString
                        uc.Username = formMain.DataGridViewServers.Rows(c).Cells(2).Value.ToString
                        uc.Domainname = formMain.DataGridViewServers.Rows(c).Cells(3).Value.ToString
                        uc.Password = formMain.DataGridViewServers.Rows(c).Cells(4).Value.ToString

                        uc.activate()
                        ' The service is stopped before the delete and started again afterwards,
                        ' so the file is deleted while the service is not running.
                        operate_service("STOP", formMain.txtServiceName.Text, server, False)

                        ' The text box value is appended directly after c$, so "\logs\app.log" on
                        ' server "srv1" gives "\\srv1\c$\logs\app.log"; the prompt is suppressed
                        ' for batch use.
                        DeleteFile("\\" & server & "\" & "c$" & formMain.txtlogfile.Text, False)

                        operate_service("START", formMain.txtServiceName.Text, server, False)
                        uc.deactivate()
                    End If
                Next
            Else
                MsgBox("Server list is empty")
                Log.writeLog("Server list is empty. Deleting multiple files aborted")
            End If
            uc.deactivate()
            formMain.progress1.Visible = False
        Catch ex As Exception
            MsgBox("Delete multiple files : " & ex.Message.ToString)
            writeLog("Delete multiple files : " & ex.Message.ToString)
        End Try
        Log.writeLog("Delete multiple files ended")
    End Function


    Public Function isDriveLetterUsed(ByVal letter As String) As Boolean
        Dim s As String
        Dim aryDrives() As String
        aryDrives = System.IO.Directory.GetLogicalDrives()
        Dim retbool As Boolean = False

        For Each s In aryDrives

            ' Logical drives come back as strings like "C:\", so only the first character is
            ' compared, and the comparison is case-sensitive.
            If Microsoft.VisualBasic.Left(s, 1) = letter Then
                retbool = True
            End If
        Next

        Return retbool
    End Function

    Public Sub copyFile(ByVal source As String, ByVal destination As String, ByVal overwrite As Boolean)

        Try
            Log.writeLog("Copying file : " & source & " to " & destination)
            System.IO.File.Copy(source, destination, overwrite)
        Catch ex As Exception
            Log.writeLog("ERROR copying file : " & ex.Message.ToString)
        End Try

    End Sub

    Public Sub copyAllFiles(ByVal sourcepath As String, ByVal destinationpath As String, ByVal overwrite As Boolean)
        ' GetFiles runs outside the Try, so a missing source directory throws to the caller, while
        ' copyFile catches and logs each single failed copy without stopping the loop.
        Dim files As String() = System.IO.Directory.GetFiles(sourcepath)
        Dim s As String
        Dim d As Integer
        Dim filename As String
        Try
            For Each s In files
                ' The file name is the text after the last backslash or slash, so
                ' "C:\a\b.txt" gives "b.txt".
                d = s.LastIndexOfAny(New Char() {"\"c, "/"c})
                filename = s.Substring(d + 1, s.Length - (d + 1))
                copyFile(s, destinationpath & "\" & filename, overwrite)
            Next
        Catch ex As Exception
            Log.writeLog("ERROR copying all files : " & ex.Message.ToString)
        End Try
    End Sub

    Public Sub RecursiveCopyFiles(ByVal sourceDir As String, ByVal destDir As String, ByVal fRecursive As Boolean, ByVal overWrite As Boolean)
        ' Process Directories
        Dim dirList As String()
        Dim y As Integer
        Dim filedirList() As String
        'destination of the file/directory = root of destination directory (something like "C:\Temp\") + filename of the file/directory which is located in sourceDirectory
        If Not sourceDir.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then sourceDir += System.IO.Path.DirectorySeparatorChar

        ' Both roots end in a separator after these checks, so plain concatenation with a name
        ' below yields a valid path.
        If Not destDir.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then destDir += System.IO.Path.DirectorySeparatorChar

        ' Subdirectories are created and filled depth-first before the files at the current level
        ' are copied.
        If fRecursive Then
            dirList = System.IO.Directory.GetDirectories(sourceDir)
            For y = 0 To dirList.GetUpperBound(0)
                Dim z As Integer = dirList(y).LastIndexOfAny(New Char() {"\"c, "/"c})

                ' The folder name is the text after the last separator, so "C:\src\logs" gives
                ' "logs", which is created as destDir plus "logs".
                Dim dirname As String = dirList(y).Substring(z + 1, dirList(y).Length - (z + 1))

                System.IO.Directory.CreateDirectory(destDir + dirname)
                RecursiveCopyFiles(dirList(y), destDir + dirname, fRecursive, overWrite)

            Next
        End If
        '  destination of the file/directory = root of destination directory (something like "C:\Temp\") + filename of the file/directory which is located in sourceDirectory
        filedirList = System.IO.Directory.GetFiles(sourceDir)
        For y = 0 To filedirList.GetUpperBound(0)
            Dim z As Integer = filedirList(y).LastIndexOfAny(New Char() {"\"c, "/"c})

            Dim filename As String = filedirList(y).Substring(z + 1, filedirList(y).Length - (z + 1))
            ' An exception from a single copy is discarded, so an existing target with overWrite
            ' False, or a locked file, skips only that file.
            Try
                System.IO.File.Copy(filedirList(y), destDir + filename, overWrite)
            Catch ex As Exception
            End Try

        Next
    End Sub

End Module
