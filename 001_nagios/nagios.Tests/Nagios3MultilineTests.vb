Imports Xunit

Public Class Nagios3MultilineTests
    ''' <summary>
    ''' Builds the fixture both modes share: a first line with bold markup, a second line and two
    ''' perfdata items, so each mode's handling of markup and perfdata placement shows in its
    ''' result.
    ''' </summary>
    Private Function Compose(ByVal nagios3 As Boolean) As nagios.Nagios3Multiline
        Dim output As New nagios.Nagios3Multiline
        output.Nagios3Compatibility = nagios3
        output.AddLine("<b>OK</b> - 2 disks")
        output.AddLine("C: 40% used")
        output.AddPerfData("c=40%")
        output.AddPerfData("d=70%")
        Return output
    End Function

    <Fact>
    Public Sub Nagios3ModePutsFirstLineAndPerfdataFirst()
        ' In Nagios 3 mode the tags are stripped from the first line, the first perfdata item
        ' follows it after a pipe, the other lines come after a newline, and the remaining
        ' perfdata follows on a last line after a pipe.
        Assert.Equal("OK - 2 disks|c=40%" & vbLf & "C: 40% used" & vbLf & "|d=70%", Compose(True).ResultString)
    End Sub

    <Fact>
    Public Sub OlderModeJoinsLinesWithBreaksAndKeepsMarkup()
        ' The older mode keeps the markup, joins the lines with <br> and puts all perfdata after a
        ' single pipe, with a space before each item.
        Assert.Equal("<b>OK</b> - 2 disks<br>C: 40% used| c=40% d=70%", Compose(False).ResultString)
    End Sub

    <Fact>
    Public Sub SetLine1TextReplacesTheFirstLineOnlyInNagios3Mode()
        Dim nagios3 As nagios.Nagios3Multiline = Compose(True)
        Dim older As nagios.Nagios3Multiline = Compose(False)
        nagios3.SetLine1Text("WARNING")
        older.SetLine1Text("WARNING")
        ' Only the Nagios 3 result starts with the replacement text; the older result still opens
        ' with the first added line.
        Assert.StartsWith("WARNING|", nagios3.ResultString)
        Assert.StartsWith("<b>OK</b>", older.ResultString)
    End Sub
End Class
