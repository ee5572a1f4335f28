' Runs code as another Windows account by impersonating it on the calling thread. The credentials
' set through the properties go to LogonUser in activate, and the token it returns builds a
' WindowsIdentity whose impersonation context is kept until deactivate undoes it and closes the
' token. Set Username, Domainname and Password before activate, and call deactivate only when
' activated is True. Only a successful activate stores the context that deactivate reverses.
' Failures are written with writeLog and are not passed on to the caller.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Security.Principal

Public Class NewUserContext

    'Credential information
    Private Declare Auto Function LogonUser Lib "advapi32.dll" (ByVal lpszUsername As String, _
    ByVal lpszDomain As String, ByVal lpszPassword As String, _
    ByVal dwLogonType As Integer, ByVal dwLogonProvider As Integer, _
    ByRef phToken As IntPtr) As Boolean

    Declare Auto Function CloseHandle Lib "kernel32.dll" (ByVal handle As IntPtr) As Boolean

    Declare Auto Function DuplicateToken Lib "advapi32.dll" ( _
    ByVal ExistingTokenHandle As IntPtr, _
    ByVal SECURITY_IMPERSONATION_LEVEL As Integer, _
    ByRef DuplicateTokenHandle As IntPtr) As Boolean

    ''' <summary>
    ''' Holds the result of the last LogonUser call, and only deactivate sets it back to False.
    ''' </summary>
    Private useractive As Boolean
    Private user As String
    Private domain As String
    Private pw As String
    ''' <summary>
    ''' Stays Zero until a logon succeeds, and deactivate closes it and sets it back to Zero.
    ''' </summary>
    Private tokenHandle As New IntPtr(0)
    Private dupeTokenHandle As New IntPtr(0)
    Private ID As WindowsIdentity
    Private impersonatedUser As WindowsImpersonationContext

    Public ReadOnly Property activated() As Boolean
        Get
            Return useractive
        End Get
    End Property

    Public Property Username() As String
        Get
            Return user
        End Get
        Set(ByVal value As String)
            user = value
        End Set
    End Property

    Public Property Domainname() As String
        Get
            Return domain
        End Get
        Set(ByVal value As String)
            domain = value
        End Set
    End Property

    Public WriteOnly Property Password() As String

        Set(ByVal value As String)
            pw = value
        End Set

    End Property

    ''' <summary>
    ''' Gives the raw token value as decimal text, which is "0" before activate or after deactivate.
    ''' </summary>
    Public ReadOnly Property GetTokenHandle() As String

        Get
            Return CStr(tokenHandle.ToInt32)
        End Get

    End Property

    Public Sub activate()
        If areCredentialsGiven() Then
            Try

                Dim returnValue As Boolean
                ' Cleared before each logon so that a failed call never leaves an earlier handle
                ' in the field.
                tokenHandle = IntPtr.Zero

                '' here's the actual call - see http://msdn.microsoft.com/library/en-us/(VCSNIP)
                returnValue = LogonUser(Username, Domainname, pw, 2, 0, tokenHandle)

                ' activated follows the logon result even if creating the identity or
                ' impersonating below throws.
                useractive = returnValue

                If False = returnValue Then
                    Dim ret As Integer = Marshal.GetLastWin32Error()
                    writeLog("NewUserContext.activate : LogonUser failed with error code : " & ret, True)
                    ' The Catch below catches this at once and logs its message a second time, so
                    ' callers see only activated staying False.
                    Throw New Win32Exception(ret)
                End If

                If True = returnValue Then
                    Dim newId As New WindowsIdentity(tokenHandle)
                    ID = newId
                    ' From here until Undo in deactivate, the current thread acts as the logged-on
                    ' account, and ID keeps a reference to that identity.
                    impersonatedUser = newId.Impersonate()
                End If

            Catch ex As Exception
                writeLog("NewUserContext.activate : " & ex.Message.ToString, True)
            End Try
        Else
            writeLog("NewUserContext.activate : No credentials are given", True)
        End If
    End Sub

    Public Sub deactivate()

        Try
            ' If activate never stored a context, this throws, and the Catch logs it while
            ' useractive and tokenHandle stay as they were.
            impersonatedUser.Undo()
            useractive = False

            ' Free the tokens.
            If Not tokenHandle = IntPtr.Zero Then CloseHandle(tokenHandle)
            tokenHandle = IntPtr.Zero
        Catch ex As Exception
            writeLog("NewUserContext.deactivate : " & ex.Message.ToString, True)
        End Try
    End Sub

    ''' <summary>
    ''' All three values must be non-empty, and VB compares Nothing as equal to "", so a property
    ''' that was never set counts as missing.
    ''' </summary>
    Private Function areCredentialsGiven() As Boolean
        If user <> "" And domain <> "" And pw <> "" Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
