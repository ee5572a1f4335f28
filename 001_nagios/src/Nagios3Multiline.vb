Imports System.Text

Public Class Nagios3Multiline
    ''' <summary>
    ''' Line1Text takes the first non-empty text added and Line1PerfData the first perfdata added in
    ''' compatibility mode; each stays apart from the later body and perfdata.
    ''' </summary>
    Private Line1Text, Line1PerfData As String

    Private OutputText As New System.Text.StringBuilder
    Private PerfDataText As New System.Text.StringBuilder
    Private _Nagios3Compatibility As Boolean

    ''' <summary>
    ''' Set this before adding anything: AddText and AddPerfData check the flag when called, so
    ''' earlier markup stays and earlier perfdata is placed by the old rule.
    ''' </summary>
    Public WriteOnly Property Nagios3Compatibility() As Boolean
        Set(ByVal value As Boolean)
            _Nagios3Compatibility = value
        End Set
    End Property

    Public Sub AddText(ByVal Value As String)
        If _Nagios3Compatibility Then
            Value = Value.Replace("<b>", "").Replace("</b>", "")
            Value = Value.Replace("<i>", "").Replace("</i>", "")
        End If

        If Line1Text = "" Then
            If Value.EndsWith(vbLf) Then
                'Remove last LF
                Value = Value.Remove(Value.LastIndexOf(vbLf), 1)
            End If
            Line1Text = Value
        Else
            OutputText.Append(Value)
        End If
    End Sub

    Public Sub AddLine(ByVal Value As String)
        Me.AddText(Value & vbLf)
    End Sub

    Public Sub SetLine1Text(ByVal s As String)
        If _Nagios3Compatibility Then
            Line1Text = s
        Else
            Return
        End If
    End Sub

    Public Sub AddPerfData(ByVal value As String)
        If _Nagios3Compatibility Then
            ' The first value becomes line-1 perfdata. Later blank values are dropped, and the
            ' rest are joined by LF with no leading separator.
            If Line1PerfData = "" Then
                Line1PerfData = value
            Else
                If Trim(value) = "" Then Return
                If PerfDataText.Length = 0 Then
                    PerfDataText.Append(value)
                Else
                    PerfDataText.Append(vbLf & value)
                End If
            End If
        Else
            ' Each value gets a leading space, so "a=1" then "b=2" gives " a=1 b=2", and Perfdata
            ' starts with a space.
            PerfDataText.Append(" " & value)
        End If
    End Sub

    Public ReadOnly Property Text() As String
        Get
            Dim Dummy As String
            ' Only one trailing LF is removed, e.g. "OK" and "a\nb\n" give "OK\na\nb".
            Dummy = Me.Line1Text & vbLf & Me.OutputText.ToString
            If Dummy.EndsWith(vbLf) Then
                'Remove last LF
                Dummy = Dummy.Remove(Dummy.LastIndexOf(vbLf), 1)
            End If
            ' Outside compatibility mode, every remaining LF is turned into "<br>", so the text is
            ' a single line.
            If _Nagios3Compatibility = False Then
                Dummy = Dummy.Replace(vbLf, "<br>")
            End If
            Return Dummy
        End Get
    End Property

    Public ReadOnly Property Perfdata() As String
        Get
            Dim Dummy As String
            ' Line1PerfData is only set in compatibility mode, so elsewhere the value is just the
            ' space-joined perfdata.
            Dummy = If(Me.Line1PerfData = "", "", Me.Line1PerfData & vbLf) & Me.PerfDataText.ToString
            If Dummy.EndsWith(vbLf) Then
                'Remove last LF
                Dummy = Dummy.Remove(Dummy.LastIndexOf(vbLf), 1)
            End If
            If _Nagios3Compatibility = False Then
                Dummy = Dummy.Replace(vbLf, "<br>")
            End If
            Return Dummy
        End Get
    End Property

    Public ReadOnly Property TextLength() As Integer
        Get
            Return Me.OutputText.Length
        End Get
    End Property

    Public ReadOnly Property PerfDataLength() As Integer
        Get
            Return Me.PerfDataText.Length
        End Get
    End Property

    Public ReadOnly Property ResultString() As String
        Get
            Dim OutputString As String
            If _Nagios3Compatibility Then
                ' For example, "OK", "a" and perfdata "x=1", "y=2" give "OK|x=1" then LF
                ' "a\n|y=2".
                OutputString = Line1Text & "|" & Line1PerfData
                ' The second part is added only when body text or extra perfdata exist.
                If OutputText.Length > 0 Or PerfDataText.Length > 0 Then
                    OutputString = OutputString & vbLf & OutputText.ToString & "|" & PerfDataText.ToString
                End If
            Else
                ' Both parts are already single lines here, so the result is "text|perfdata" on
                ' one line.
                OutputString = Me.Text.ToString & "|" & Me.Perfdata.ToString
            End If
            Return OutputString
        End Get
    End Property
End Class
