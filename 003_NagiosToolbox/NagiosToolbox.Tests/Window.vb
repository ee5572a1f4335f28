<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's own main form: the default instance that My.Application makes the main form
''' and that every module of the program works on, shown as at the start.
''' </summary>
Module Window
    Public Function Main() As formMain
        Dim form As formMain = Nagios_Toolbox.My.MyProject.Forms.formMain
        If Not form.Visible Then
            form.Show()
            OpenTabs(form.tabstripMain)
        End If
        Return form
    End Function

    ''' <summary>Opens every tab once, as a user looking round the window does.</summary>
    Private Sub OpenTabs(ByVal tabs As TabControl)
        For Each page As TabPage In tabs.TabPages
            tabs.SelectedTab = page
            For Each inner As TabControl In page.Controls.OfType(Of TabControl)()
                OpenTabs(inner)
            Next
        Next
        tabs.SelectedIndex = 0
    End Sub

    ''' <summary>The main form with no servers, an empty log, no log file and no notifications.</summary>
    Public Function Fresh() As formMain
        Dim form As formMain = Main()
        form.chkNotifications.Checked = False
        form.chkWriteLogfile.Checked = False
        form.lstLog.Items.Clear()
        form.DataGridViewServers.Rows.Clear()
        Return form
    End Function

    Public Function Logged(ByVal text As String) As Boolean
        Return Main().lstLog.Items.Cast(Of Object)().Any(Function(entry) entry.ToString().Contains(text))
    End Function

    ''' <summary>The remote hosts of the tests: the service code looks each name up, so both resolve.</summary>
    Public ReadOnly hosts() As String = {"localhost", Net.Dns.GetHostName()}

    ''' <summary>The file of the stand-in in stubs/ that holds the host's service status.</summary>
    Public Function ServiceOn(ByVal host As String) As String
        Return "/" & host & "/services/NSClientpp"
    End Function

    Public Function Services() As String()
        Return hosts.Select(Function(host) IO.File.ReadAllText(ServiceOn(host))).ToArray()
    End Function
End Module

''' <summary>A test on the fresh main form with a temporary folder of its own, removed afterwards.</summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Protected ReadOnly main As formMain = Window.Fresh()
    Protected ReadOnly local As String = IO.Path.Combine(IO.Path.GetTempPath(), "nagios-local-" & Guid.NewGuid().ToString("N"))

    Protected Sub New()
        IO.Directory.CreateDirectory(local)
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(local, True)
    End Sub
End Class
