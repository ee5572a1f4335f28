Imports System.DirectoryServices.AccountManagement
Imports System.ComponentModel
Imports System.DirectoryServices
Imports System.Threading.Thread
Imports System.Management
Imports System.reflection
Imports System.ServiceProcess
Imports System.Environment
Imports Microsoft.VisualBasic.CompilerServices
Partial Public Class formMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
