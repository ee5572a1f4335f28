Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Security.Principal

Public Class NewUserContext
	Private user, domain, pw As String
	Private tokenHandle As New IntPtr(0)
	Private dupeTokenHandle As New IntPtr(0)
	Private ID As WindowsIdentity
	Private impersonatedUser As WindowsImpersonationContext

	Const LOGON32_PROVIDER_DEFAULT As Integer = 0
	Const LOGON32_LOGON_INTERACTIVE As Integer = 2

	Private Declare Auto Function LogonUser Lib "advapi32.dll" (ByVal lpszUsername As [String], _
	ByVal lpszDomain As [String], ByVal lpszPassword As [String], _
	ByVal dwLogonType As Integer, ByVal dwLogonProvider As Integer, _
	ByRef phToken As IntPtr) As Boolean

	Declare Auto Function CloseHandle Lib "kernel32.dll" (ByVal handle _
	As IntPtr) As Boolean

	Declare Auto Function DuplicateToken Lib "advapi32.dll" (ByVal ExistingTokenHandle _
	As IntPtr, _
		ByVal SECURITY_IMPERSONATION_LEVEL As Integer, _
		ByRef DuplicateTokenHandle As IntPtr) As Boolean

	Public Property Username() As String
		Get
			Return user
		End Get
		Set(ByVal Value As String)
			user = Value
		End Set
	End Property
	Property Domainname() As String
		Get
			Return domain
		End Get
		Set(ByVal value As String)
			domain = value
		End Set
	End Property
	WriteOnly Property Password() As String
		Set(ByVal Value As String)
			pw = Value
		End Set
	End Property

	ReadOnly Property GetTokenHandle() As String
		Get
			GetTokenHandle = tokenHandle.ToString
		End Get
	End Property

	''' <summary>
	''' Logs on with the stored user, domain and password as an interactive logon through the
	''' default provider. It wraps the returned token in a WindowsIdentity and impersonates it on
	''' the calling thread until deactivate runs. A failed logon shows the Win32 error code in a
	''' message box and throws a Win32Exception. The outer Catch shows the message again and
	''' rethrows, so callers always see the failure.
	''' </summary>
	Sub activate()
		Try
			Dim retVal As Boolean
			Dim newID As WindowsIdentity
			Dim errCode As Integer
			' Reset first, so that after a failed logon the handle is zero and deactivate has
			' nothing to close.
			tokenHandle = IntPtr.Zero
			retVal = LogonUser(Username, Domainname, pw, LOGON32_LOGON_INTERACTIVE, _
			   LOGON32_PROVIDER_DEFAULT, tokenHandle)
			If False = retVal Then
				' The error is read right after LogonUser, before any other call can replace the
				' thread's last Win32 error.
				errCode = Marshal.GetLastWin32Error()
				MsgBox("LogonUser failed with error code : " & errCode)
				Throw New Win32Exception(errCode)
			End If
			If True = retVal Then
				newID = New WindowsIdentity(tokenHandle)
				ID = newID
				' The impersonation context is kept so that deactivate can revert to the original
				' identity with Undo.
				impersonatedUser = newID.Impersonate()
			End If
		Catch ex As Exception
			MsgBox(ex.Message.ToString)
			Throw
		End Try
	End Sub

	''' <summary>
	''' Reverts the impersonation, then closes the logon token, and clears both fields. It can run
	''' after a failed or missing activate, because each step first checks for Nothing or zero.
	''' Errors here are only shown in a message box and are never rethrown.
	''' </summary>
	Sub deactivate()
		Try
			If Not impersonatedUser Is Nothing Then impersonatedUser.Undo()
			impersonatedUser = Nothing
			If Not tokenHandle = IntPtr.Zero Then
				CloseHandle(tokenHandle)
			End If
			tokenHandle = IntPtr.Zero
		Catch ex As Exception
			MsgBox(ex.Message.ToString)
		End Try
	End Sub
End Class
