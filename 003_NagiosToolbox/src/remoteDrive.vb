Module remoteDrive
    ''' <summary>
    ''' Connects letter & ":" to the share as a disk resource under the given user and password.
    ''' Returns True when the connection is made.
    ''' </summary>
    Public Function MapDrive(ByVal letter As String, ByVal share As String, ByVal password As String, ByVal username As String) As Boolean
        Dim resource As New NETRESOURCE
        resource.dwType = RESOURCETYPE_DISK
        resource.lpLocalName = letter & ":"
        resource.lpRemoteName = share
        Return WNetAddConnection2(resource, password, username, 0) = 0
    End Function

    ''' <summary>
    ''' Cancels the connection of letter & ":", even when files on it are still open.
    ''' </summary>
    Public Function UnMapDrive(ByVal letter As String) As Boolean
        Return WNetCancelConnection2(letter & ":", 0, ForceDisconnect) = 0
    End Function
End Module
