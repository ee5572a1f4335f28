''' <summary>
''' Moves a server list between a six-column comma-separated file and a DataGridView, and runs
''' actions on the checked rows of formMain.DataGridViewServers. Columns hold: 0 selection, 1 server
''' name, 2 use-server-as-domain flag, 3 user, 4 domain, 5 password, 6 IP address, 7 service status.
''' readGrid repairs bad lines as it loads and writeGrid saves columns 0 to 5 in the same layout.
''' fillGridStatus and getIPs fill columns 7 and 6, and toggleNonError reads column 7.
''' </summary>
Module gridsubs
    ''' <summary>
    ''' Appends one row per line without clearing the grid, so call clearGrid first to replace the
    ''' contents. Any exception ends the load at the current line, and rows added before it stay in
    ''' the grid.
    ''' </summary>
    Sub readGrid(ByVal dgv As DataGridView, ByVal filename As String)
        Dim row = New ArrayList()
        Dim sreader As System.IO.StreamReader
        Dim tmprow As Integer = 0
        Dim errcount As Integer = 0

        Try
            If IO.File.Exists(filename) Then
                sreader = New System.IO.StreamReader(filename)

                While sreader.Peek <> -1
                    row.Clear()
                    tmprow += 1
                    row.AddRange(sreader.ReadLine().Split(","))
                    ' A short line is padded to six fields, and any fields past the sixth are
                    ' ignored. For example, an empty line splits into one empty field and gets
                    ' five "!!corrected!!" fields. Its use field then becomes FALSE, so it loads
                    ' unchecked with the name "!!corrected!!".
                    If row.Count < 6 Then
                        writeLog("Grid read : Row " & tmprow.ToString & " - correct number of entries from " & row.Count.ToString & " to 6 items.", False)
                        Do Until row.Count = 6
                            row.Add("!!corrected!!")
                        Loop
                    End If
                    ' Columns 0 and 2 must read TRUE or FALSE in any case, because CBool below
                    ' converts them. Any other text is forced to FALSE.
                    If UCase(row(0).ToString) <> "TRUE" And UCase(row(0).ToString) <> "FALSE" Then
                        writeLog("Grid read : Row " & tmprow.ToString & " - auto correct use entry.", False)
                        row(0) = "FALSE"
                    End If
                    If UCase(row(1).ToString) = "" Then
                        writeLog("Grid read : Row " & tmprow.ToString & " - auto correct name entry", False)
                        row(1) = "!! EMPTY !!"
                    End If
                    If UCase(row(2).ToString) <> "TRUE" And UCase(row(2).ToString) <> "FALSE" Then
                        writeLog("Grid read : Row " & tmprow.ToString & " - auto correct member entry", False)
                        row(2) = "FALSE"
                    End If
                    dgv.Rows.Add(CBool(row(0)), row(1), CBool(row(2)), row(3), row(4), row(5))
                End While
                sreader.Close()
                writeLog("Grid read finished : OK " & tmprow.ToString & " / Failed " & errcount.ToString, False)
            Else
                MsgBox("File " & filename & " does not exist", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            errcount += 1
            writeLog("Grid read failed : Row " & tmprow.ToString & " (" & ex.Message.ToString & ")", True)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the file with columns 0 to 5 of every row, in the layout readGrid expects. A cell
    ''' whose Value is Nothing is written as an empty field.
    ''' </summary>
    Sub writeGrid(ByVal dgv As DataGridView, ByVal filename As String)
        Dim writer As System.IO.StreamWriter
        Dim tmp As String
        Dim tmprow As String

        Try
            writer = New System.IO.StreamWriter(filename, False)
            For x As Integer = 0 To dgv.Rows.Count - 1
                tmprow = ""
                For y As Integer = 0 To 5
                    ' Convert.ToString gives an empty string for Nothing and True or False for a
                    ' Boolean, and readGrid accepts either case.
                    tmp = Convert.ToString(dgv.Rows(x).Cells(y).Value)
                    tmprow = tmprow & tmp & ","
                Next y
                ' Drops the trailing comma, so a row saves as, for example,
                ' "True,srv1,False,admin,DOM,pw".
                tmprow = Left(tmprow, Len(tmprow) - 1)
                writer.WriteLine(tmprow)
            Next x
            writer.Flush()
            writer.Close()
        Catch ex As Exception
            If formMain.chkNotifications.Checked Then
                MsgBox("Grid write failed : " & ex.Message.ToString)
            End If
            writeLog("Grid write failed : " & ex.Message.ToString, True)
        Finally
            If Not writer Is Nothing Then writer.Close()
        End Try
    End Sub

    Sub clearGrid(ByVal dgv As DataGridView)
        dgv.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Gets the status of the service named in txtServiceName on each checked server and writes it
    ''' to column 7. One NewUserContext is reused for every row, with the row's credentials tried
    ''' first and then the settings fields.
    ''' </summary>
    Sub fillGridStatus()
        Dim server As String
        Dim tmp As String = ""
        Dim nuc As New NewUserContext
        Dim lastrow = formMain.DataGridViewServers.RowCount - 1

        Try
            If formMain.DataGridViewServers.RowCount <> 0 Then
                For i As Integer = 0 To lastrow
                    If CBool(formMain.DataGridViewServers.Rows(i).Cells(0).Value) Then
                        server = formMain.DataGridViewServers.Rows(i).Cells(1).Value.ToString
                        ' When column 2 is checked, the server name is used as the domain.
                        ' Otherwise column 4 supplies it.
                        If CBool(formMain.DataGridViewServers.Rows(i).Cells(2).Value) Then
                            nuc.Domainname = server
                        Else
                            nuc.Domainname = formMain.DataGridViewServers.Rows(i).Cells(4).Value.ToString
                        End If
                        nuc.Username = formMain.DataGridViewServers.Rows(i).Cells(3).Value.ToString
                        nuc.Password = formMain.DataGridViewServers.Rows(i).Cells(5).Value.ToString

                        nuc.activate()

                        If nuc.activated Then
                            tmp = operate_service("STATUS", formMain.txtServiceName.Text, server, False)
                            formMain.DataGridViewServers.Rows(i).Cells(7).Value = tmp
                        Else
                            nuc.Username = formMain.txtUsername.Text.ToString
                            nuc.Domainname = formMain.txtDomain.Text.ToString
                            nuc.Password = formMain.txtPassword.Text.ToString

                            nuc.activate()

                            If nuc.activated Then
                                tmp = operate_service("STATUS", formMain.txtServiceName.Text, server, False)
                                formMain.DataGridViewServers.Rows(i).Cells(7).Value = tmp
                            Else
                                writeLog("None of the given credentials (server list and setting) did not match!", False)
                            End If
                        End If
                        If nuc.activated Then nuc.deactivate()
                    End If
                Next
            End If
        Catch ex As Exception
            ' An exception, for example from a cell in columns 1, 3, 4 or 5 whose value is
            ' Nothing, ends the whole pass and leaves later rows unchanged.
            writeLog("fillGridStatus failed! Error : " & ex.Message.ToString, False)
        End Try
    End Sub

    ''' <summary>
    ''' CBool of an empty cell gives False, so empty cells become checked.
    ''' </summary>
    Sub toggleAllChkRows(ByVal column As Integer)
        Dim state As Boolean

        If formMain.DataGridViewServers.RowCount <> 0 Then
            For i As Integer = 0 To formMain.DataGridViewServers.RowCount - 1
                state = CBool(formMain.DataGridViewServers.Rows(i).Cells(column).Value)
                formMain.DataGridViewServers.Rows(i).Cells(column).Value = Not (state)
            Next i
        End If
    End Sub

    Sub setAllChkRows(ByVal column As Integer, ByVal checked As Boolean)
        If formMain.DataGridViewServers.RowCount <> 0 Then
            For i As Integer = 0 To formMain.DataGridViewServers.RowCount - 1
                formMain.DataGridViewServers.Rows(i).Cells(column).Value = checked
            Next i
        End If
    End Sub

    Sub toggleNonError()
        If formMain.DataGridViewServers.RowCount <> 0 Then
            For i As Integer = 0 To formMain.DataGridViewServers.RowCount - 1
                ' Only rows whose status reads RUNNING in any case stay selected. Rows with
                ' another state or no status are unchecked.
                If UCase(formMain.DataGridViewServers.Rows(i).Cells(7).Value) = "RUNNING" Then
                    formMain.DataGridViewServers.Rows(i).Cells(0).Value = True
                Else
                    formMain.DataGridViewServers.Rows(i).Cells(0).Value = False
                End If
            Next i
        End If
    End Sub

    Sub getIPs()
        Dim lastrow = formMain.DataGridViewServers.RowCount - 1
        Dim ipadress As String

        If formMain.DataGridViewServers.RowCount <> 0 Then
            For i As Integer = 0 To lastrow
                If CBool(formMain.DataGridViewServers.Rows(i).Cells(0).Value) Then
                    ipadress = getIP(formMain.DataGridViewServers.Rows(i).Cells(1).Value.ToString)
                    formMain.DataGridViewServers.Rows(i).Cells(6).Value = ipadress
                End If
            Next i
        End If
    End Sub

    Function getIP(ByVal hostname As String) As String
        getIP = "Error"

        ' If the lookup throws or returns no addresses, the failing statement is skipped and the
        ' function keeps the "Error" value set above.
        On Error Resume Next

        Dim strIPList() As System.Net.IPAddress
        strIPList = System.Net.Dns.GetHostAddresses(hostname)
        ' Takes the first address in the order Dns returns them, which may be IPv4 or IPv6.
        getIP = strIPList(0).ToString
    End Function

End Module
