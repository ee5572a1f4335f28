Module Program
    ''' <summary>
    ''' Composes the same plugin output in Nagios 3 mode and in the older mode and prints both.
    ''' </summary>
    Sub Main()
        For Each nagios3 As Boolean In New Boolean() {True, False}
            Dim output As New nagios.Nagios3Multiline
            output.Nagios3Compatibility = nagios3
            output.AddLine("OK - 2 disks checked")
            output.AddLine("C: 40% used")
            output.AddLine("D: 70% used")
            output.AddPerfData("c=40%;80;90")
            output.AddPerfData("d=70%;80;90")
            Console.WriteLine(If(nagios3, "Nagios 3 mode:", "Older mode:"))
            Console.WriteLine(output.ResultString)
        Next
    End Sub
End Module
