Imports System
Imports System.DirectoryServices
Imports System.ServiceProcess
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports System.Drawing.Brushes

Module subsandfunctions
    '////////////////////////////////////////////////////////////////////
#Region " M checkSingleHostExists "
    ''' <summary>
    ''' Looks for an exact, case-insensitive match in the single-host combo. When the name is
    ''' missing and the user answers Yes, it adds a checked row with the host name and empty
    ''' credential cells to the server grid; the combo itself is not changed here.
    ''' </summary>
    Public Sub checkSingleHostExists(ByVal hostname As String)
        If formMain.comboSingleHost.FindStringExact(hostname) = -1 Then
            If MsgBox("Server " & hostname & " does not exist in the servers list." & vbNewLine & _
                            "Do you want to add it?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                'příkaz pro přidání do servers lists
                formMain.DataGridViewServers.Rows.Add(True, hostname, "", "", "")
                MsgBox(hostname & " added to the servers list." & vbNewLine & _
                       "Goto servers to edit entry!")
            End If
        End If
    End Sub
#End Region
End Module
