' Stand-in for the framework's System.ServiceProcess, whose ServiceController Mono does not
' implement on Linux: the service manager of the hosts, which these machines lack. It keeps each
' host's services for real, as files: service <ServiceName> on <MachineName> is the file
' /<MachineName>/services/<ServiceName>, whose text is its status word (Running or Stopped).
' System.ServiceProcess.vbproj builds it as System.ServiceProcess 4.0.0.0 with the framework's
' public key into a GAC layout under stubs/bin, which Mono takes in place of its own with
' MONO_GAC_PREFIX.

''' <summary>The framework's numeric values: the programs are compiled against the real assembly.</summary>
Public Enum ServiceControllerStatus
    Stopped = 1
    Running = 4
End Enum

Public Class ServiceController
    Inherits ComponentModel.Component

    Public Property MachineName As String = "."
    Public Property ServiceName As String = ""

    ''' <summary>A missing service throws InvalidOperationException, as the framework does.</summary>
    Public ReadOnly Property Status As ServiceControllerStatus
        Get
            If Not IO.File.Exists(ServiceFile) Then
                Throw New InvalidOperationException("Service " & ServiceName & " was not found on computer '" & MachineName & "'.")
            End If
            Return CType([Enum].Parse(GetType(ServiceControllerStatus), IO.File.ReadAllText(ServiceFile).Trim(), True), ServiceControllerStatus)
        End Get
    End Property

    Public Sub Start()
        Change(ServiceControllerStatus.Running)
    End Sub

    Public Sub [Stop]()
        Change(ServiceControllerStatus.Stopped)
    End Sub

    ''' <summary>Returns once the service has the status; past the timeout it throws, as the framework does.</summary>
    Public Sub WaitForStatus(ByVal desiredStatus As ServiceControllerStatus, ByVal timeout As TimeSpan)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until Status = desiredStatus
            If waited.Elapsed > timeout Then Throw New TimeoutException("Time out has expired and the operation has not been completed.")
            Threading.Thread.Sleep(250)
        Loop
    End Sub

    Private ReadOnly Property ServiceFile As String
        Get
            Return "/" & MachineName & "/services/" & ServiceName
        End Get
    End Property

    ''' <summary>Starting a running service or stopping a stopped one throws, as the framework does.</summary>
    Private Sub Change(ByVal target As ServiceControllerStatus)
        If Status = target Then
            Throw New InvalidOperationException("Service " & ServiceName & " on computer '" & MachineName & "' is already " & target.ToString & ".")
        End If
        IO.File.WriteAllText(ServiceFile, target.ToString)
    End Sub
End Class
