''' <summary>
''' Declares the frmCredentials form class with no members of its own.
''' </summary>
Public Class frmCredentials

End Class
