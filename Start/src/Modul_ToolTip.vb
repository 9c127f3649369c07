' Builds multi-line tool tips for Infragistics controls. Each overload of SetUpToolTip takes a
' title and one to eight text lines, and joins the lines into one string separated by line breaks.
' It then attaches the title and that text to the UltraToolTipInfo that the given
' UltraToolTipManager holds for the control. Every overload also sets the manager's show and hide
' delays, so the most recent call on a manager decides the timing for every tool tip it manages.
' The overloads share no state and need no call order; callers pick one by how many lines they
' pass.
Imports Infragistics.Win.UltraWinToolTip

Module Modul_ToolTip

    ''' <summary>
    ''' One-line form. The text becomes a leading line break, then Zeile1, then two line breaks. For
    ''' Zeile1 = "Port 1" the result is NewLine &amp; "Port 1" &amp; NewLine &amp; NewLine, which is
    ''' three breaks in all.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ' GetUltraToolTip returns the settings the manager keeps for this control, so the
        ' assignments below change what this control shows when hovered.
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ' Because label is typed Object, Text is resolved by late binding at run time. A control
        ' without a Text member raises MissingMemberException here, before any tool tip setting is
        ' changed.
        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            ' The leading break leaves an empty line between the title and the first text line.
            sb.Append(Environment.NewLine)
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            ' The first of these breaks ends the last text line and the second adds a trailing
            ' empty line.
            sb.Append(Environment.NewLine)
        End If

        ' The delays are in milliseconds: half a second before the tip appears and ten seconds
        ' before it hides. They are set on the manager, not on label, so they apply to every
        ' control registered with this manager.
        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ' Title and text are assigned only after the string is complete, so the tip never shows a
        ' partly built text.
        ToolTipInfo.ToolTipTitle = Titel
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

    ''' <summary>
    ''' Two-line form, with the same layout as the one-line form. For Zeile1 = "A" and Zeile2 = "B"
    ''' the text is NewLine &amp; "A" &amp; NewLine &amp; "B" &amp; NewLine &amp; NewLine.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String,
                            Zeile2 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            sb.Append(Environment.NewLine)
            ' If Zeile1 is Nothing, StringBuilder.Append adds no characters and throws nothing.
            ' The surrounding breaks still produce an empty line in that slot.
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile2)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
        End If

        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ToolTipInfo.ToolTipTitle = Titel
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

    ''' <summary>
    ''' Three-line form. Each line is followed by exactly one break, with one break before the first
    ''' line and one extra break after the last. For n lines that gives n + 2 breaks, here 5.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String,
                            Zeile2 As String,
                            Zeile3 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            sb.Append(Environment.NewLine)
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile2)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile3)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
        End If

        ' These are the same delay values as in the other overloads, so the timing does not depend
        ' on which overload ran last.
        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ToolTipInfo.ToolTipTitle = Titel
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

    ''' <summary>
    ''' Four-line form, producing 6 line breaks. Passing an empty string instead of a real fourth
    ''' line still leaves a blank row in the tip.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String,
                            Zeile2 As String,
                            Zeile3 As String,
                            Zeile4 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            sb.Append(Environment.NewLine)
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile2)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile3)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile4)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
        End If

        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ToolTipInfo.ToolTipTitle = Titel
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

    ''' <summary>
    ''' Five-line form. With the n + 2 rule, the text holds 7 line breaks: one leading, one after
    ''' each of the five lines, and one trailing.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String,
                            Zeile2 As String,
                            Zeile3 As String,
                            Zeile4 As String,
                            Zeile5 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            sb.Append(Environment.NewLine)
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile2)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile3)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile4)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile5)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
        End If

        ' Calling any overload again resets both delays on the shared manager, even if another
        ' part of the program set different values earlier.
        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ToolTipInfo.ToolTipTitle = Titel
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

    ''' <summary>
    ''' Six-line form, producing 8 line breaks. The lines appear in argument order, Zeile1 at the
    ''' top.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String,
                            Zeile2 As String,
                            Zeile3 As String,
                            Zeile4 As String,
                            Zeile5 As String,
                            Zeile6 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            sb.Append(Environment.NewLine)
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile2)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile3)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile4)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile5)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile6)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
        End If

        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ToolTipInfo.ToolTipTitle = Titel
        ' ToolTipText replaces any text this control had before; lines from an earlier call are
        ' not kept.
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

    ''' <summary>
    ''' Seven-line form, producing 9 line breaks. The blank first row and blank last row frame the
    ''' text exactly as in the shorter forms.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String,
                            Zeile2 As String,
                            Zeile3 As String,
                            Zeile4 As String,
                            Zeile5 As String,
                            Zeile6 As String,
                            Zeile7 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            sb.Append(Environment.NewLine)
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile2)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile3)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile4)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile5)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile6)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile7)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
        End If

        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ToolTipInfo.ToolTipTitle = Titel
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

    ''' <summary>
    ''' Eight-line form, the longest one here, producing 10 line breaks. A tip that needs more lines
    ''' has no matching overload, and the caller has to put several lines into one argument.
    ''' </summary>
    Public Sub SetUpToolTip(ToolTip As UltraToolTipManager,
                            label As Object,
                            Titel As String,
                            Zeile1 As String,
                            Zeile2 As String,
                            Zeile3 As String,
                            Zeile4 As String,
                            Zeile5 As String,
                            Zeile6 As String,
                            Zeile7 As String,
                            Zeile8 As String)
        Dim sb As New System.Text.StringBuilder
        Dim ToolTipInfo As UltraToolTipInfo
        ToolTipInfo = ToolTip.GetUltraToolTip(label)

        ToolTipInfo.ToolTipTitle = label.Text

        sb.Length = 0

        If Object.Equals(label, label) Then
            sb.Append(Environment.NewLine)
            sb.Append(Zeile1)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile2)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile3)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile4)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile5)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile6)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile7)
            sb.Append(Environment.NewLine)
            sb.Append(Zeile8)
            sb.Append(Environment.NewLine)
            sb.Append(Environment.NewLine)
        End If

        ToolTip.InitialDelay = 500
        ToolTip.AutoPopDelay = 10000

        ToolTipInfo.ToolTipTitle = Titel
        ' The finished text is assigned once, as a single string, so the tip receives all eight
        ' lines and their breaks together.
        ToolTipInfo.ToolTipText = sb.ToString

    End Sub

End Module
