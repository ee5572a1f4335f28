''' <summary>
''' Checks the main form before actions run. checkSingleHostExists offers to add a typed host to the
''' server grid when the single-host combo box has no exact match. The two credential functions
''' return True only when the text boxes they need are non-empty. CredentialsGiven tests the domain
''' user, domain and password when member is True, and the non-member user and password otherwise.
''' destinationCredentialsGiven tests the copy user and password. Each failed credential check shows
''' an information message box and returns False, so callers only need to test the result.
''' </summary>
Module subsandfunctions

    Public Sub checkSingleHostExists(ByVal hostname As String)
        If formMain.comboSingleHost.FindStringExact(hostname) < 0 Then 'singlehost does not exist

            If MsgBox("Server " & hostname & " does not exist in the servers list." & vbNewLine & "Do you want to add it?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The values must follow the grid's column order: tick, host name, member tick,
                ' then three empty columns.
                formMain.DataGridViewServers.Rows.Add(New Object() {True, hostname, False, "", "", ""})
                MsgBox(hostname & " added to the servers list." & vbNewLine & "Goto servers to edit entry!")
            End If

        End If
    End Sub

    Public Function destinationCredentialsGiven() As Boolean

        Dim answer As Boolean = False

        If formMain.txtCopyEXEUser.Text.ToString <> "" And formMain.txtCopyEXEPassword.Text.ToString <> "" Then
            answer = True
        Else
            MsgBox("Something is wrong with the credentials." & vbCr & "Please check user and passwort at the" & vbCr & "Settings/nagios Server tab!", MsgBoxStyle.Information)
            answer = False
        End If

        Return answer

    End Function

    Public Function CredentialsGiven(ByVal member As Boolean) As Boolean

        Dim answer As Boolean = False

        If member Then

            If formMain.txtPassword.Text.ToString <> "" And formMain.txtDomain.Text.ToString <> "" And formMain.txtUsername.Text.ToString <> "" Then
                answer = True
            Else
                MsgBox("Something is wrong with the domain credentials." & vbCr & "Please check user and passwort at the" & vbCr & "Settings/Account tab!", MsgBoxStyle.Information)
                answer = False
            End If

        Else

            If formMain.txtPasswordNonMember.Text.ToString <> "" And formMain.txtUserNonMember.Text.ToString <> "" Then
                answer = True
            Else
                MsgBox("Something is wrong with the non member credentials." & vbCr & "Please check user and passwort at the" & vbCr & "Settings/Account tab!", MsgBoxStyle.Information)
                answer = False
            End If

        End If

        Return answer

    End Function

End Module
