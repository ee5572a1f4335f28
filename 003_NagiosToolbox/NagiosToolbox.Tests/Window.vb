<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's own main form: the default instance that My.Application makes the main form
''' and that every module of the program works on, shown as at the start.
''' </summary>
Module Window
    Public Function Main() As formMain
        Dim form As formMain = Nagios_Toolbox.My.MyProject.Forms.formMain
        If Not form.Visible Then form.Show()
        Return form
    End Function
End Module
