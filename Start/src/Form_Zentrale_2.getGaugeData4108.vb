Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb



Partial Public Class Form_Zentrale_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the gauge series in a fixed order: heating demand, its percentage, heat transfer, its
    ''' percentage, then either a second heat-transfer limit and CO2 or CO2 alone. Consumers that
    ''' index the series by position depend on this order.
    ''' </summary>
    Public Function getGaugeData4108() As dotnetCHARTING.WinForms.SeriesCollection
        Dim sc As New dotnetCHARTING.WinForms.SeriesCollection()

        ' Any exception ends the build silently, and the series added up to that point are still
        ' returned, so the collection may be partial or empty.
        Try

            Dim s1 As New dotnetCHARTING.WinForms.Series("")

            Dim e1 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_vorhanden))
            e1.YValue = CDbl(VB_Allgemein.Bewertung.Q_p_vorh_Jahr)
            ' Red only when the actual value strictly exceeds the permitted one. A value equal to
            ' the limit stays green.
            If VB_Allgemein.Bewertung.Q_p_vorh_Jahr > VB_Allgemein.Bewertung.Q_p_zul_Jahr Then
                e1.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                ' Give the other elements more natural colors to make it easier to read.
                e1.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            End If
            s1.Elements.Add(e1)

            Dim e11 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Zulaessig))
            e11.YValue = CDbl(VB_Allgemein.Bewertung.Q_p_zul_Jahr)
            ' Give the other elements more natural colors to make it easier to read.
            e11.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            s1.Elements.Add(e11)

            sc.Add(s1)

            Dim s2 As New dotnetCHARTING.WinForms.Series("")
            Dim e2 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anforderung))

            Dim d2 As Single = VB_Allgemein.Bewertung.Q_p_Prozent
            e2.YValue = d2

            ' The tooltip rounds to one decimal, but the colour test below uses the unrounded
            ' value. For example, 100.04 shows as "100.0 %" yet is drawn red.
            e2.ToolTip = FormatNumber(d2, 1) + " %"

            ' Exactly 100 percent counts as within the limit and stays green.
            If d2 > 100 Then
                e2.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                ' Give the other elements more natural colors to make it easier to read.
                e2.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            End If

            s2.Elements.Add(e2)
            sc.Add(s2)

            Dim s3 As New dotnetCHARTING.WinForms.Series("")
            Dim e3 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_vorhanden))
            ' This series gets its own Y axis, so heat-transfer values are not scaled against the
            ' heating-demand values of the first series.
            s3.YAxis = New dotnetCHARTING.WinForms.Axis

            e3.YValue = CDbl(VB_Allgemein.Bewertung.HT_vorh)
            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                e3.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                ' Give the other elements more natural colors to make it easier to read.
                e3.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            End If

            s3.Elements.Add(e3)

            Dim e31 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Zulaessig))
            e31.YValue = CDbl(VB_Allgemein.Bewertung.HT_zul)
            ' Give the other elements more natural colors to make it easier to read.
            e31.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            s3.Elements.Add(e31)

            sc.Add(s3)

            Dim s4 As New dotnetCHARTING.WinForms.Series("")
            Dim e4 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anforderung))

            Dim d4 As Single = VB_Allgemein.Bewertung.HT_Prozent
            e4.YValue = d4

            e4.ToolTip = FormatNumber(d4, 1) + " %"

            If d4 > 100 Then
                e4.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                ' Give the other elements more natural colors to make it easier to read.
                e4.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            End If

            s4.Elements.Add(e4)
            sc.Add(s4)

            ' Only regulations 3 and 6 add a second heat-transfer comparison. Every branch ends
            ' with the CO2 series, so CO2 is always the last series.
            Select Case VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
                Case 3, 6
                    Dim s3299 As New dotnetCHARTING.WinForms.Series("")
                    Dim e3299 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_vorhanden))
                    s3299.YAxis = New dotnetCHARTING.WinForms.Axis

                    e3299.YValue = CDbl(VB_Allgemein.Bewertung.HT_vorh)
                    ' The actual heat-transfer value is the same one charted above, now checked
                    ' against the second limit HT_zul_2.
                    If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul_2 Then
                        e3299.Color = System.Drawing.Color.FromArgb(255, 99, 49)
                    Else
                        ' Give the other elements more natural colors to make it easier to read.
                        e3299.Color = System.Drawing.Color.FromArgb(49, 255, 49)
                    End If

                    s3299.Elements.Add(e3299)
                    Dim e313299 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Zulaessig))
                    e313299.YValue = CDbl(VB_Allgemein.Bewertung.HT_zul_2)
                    ' Give the other elements more natural colors to make it easier to read.
                    e313299.Color = System.Drawing.Color.FromArgb(49, 255, 49)
                    s3299.Elements.Add(e313299)
                    sc.Add(s3299)

                    Dim s4299 As New dotnetCHARTING.WinForms.Series("")
                    Dim e4299 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anforderung))

                    ' This percentage is taken from HT_Prozent_2 as stored. It is not computed
                    ' here from HT_vorh and HT_zul_2, so the two can only agree if the stored
                    ' values match.
                    Dim d4299 As Single = VB_Allgemein.Bewertung.HT_Prozent_2
                    e4299.YValue = d4299

                    e4299.ToolTip = FormatNumber(d4299, 1) + " %"

                    If d4299 > 100 Then
                        e4299.Color = System.Drawing.Color.FromArgb(255, 99, 49)
                    Else
                        ' Give the other elements more natural colors to make it easier to read.
                        e4299.Color = System.Drawing.Color.FromArgb(49, 255, 49)
                    End If

                    s4299.Elements.Add(e4299)
                    sc.Add(s4299)

                    ' CO2 has no limit to compare against, so it is always drawn green on its own
                    ' axis.
                    Dim s9999 As New dotnetCHARTING.WinForms.Series("")
                    Dim e9999 As New dotnetCHARTING.WinForms.Element("CO2")
                    s9999.YAxis = New dotnetCHARTING.WinForms.Axis
                    e9999.YValue = CDbl(VB_Allgemein.Bewertung.CO2_vorh_Jahr)
                    ' Give the other elements more natural colors to make it easier to read.
                    e9999.Color = System.Drawing.Color.FromArgb(49, 255, 49)
                    s9999.Elements.Add(e9999)
                    sc.Add(s9999)
                ' Every other regulation shows CO2 without the second heat-transfer limit.
                Case Else
                    Dim s9999 As New dotnetCHARTING.WinForms.Series("")
                    Dim e9999 As New dotnetCHARTING.WinForms.Element("CO2")
                    s9999.YAxis = New dotnetCHARTING.WinForms.Axis
                    e9999.YValue = CDbl(VB_Allgemein.Bewertung.CO2_vorh_Jahr)
                    ' Give the other elements more natural colors to make it easier to read.
                    e9999.Color = System.Drawing.Color.FromArgb(49, 255, 49)
                    s9999.Elements.Add(e9999)
                    sc.Add(s9999)
            End Select

        Catch ex As Exception

        End Try

        Return sc
    End Function
    ''' <summary>
    ''' Extension variant: returns only the heat-transfer pair and its percentage, as two series,
    ''' with the same colour rules as the full chart.
    ''' </summary>
    Public Function getGaugeData4108_Anbau() As dotnetCHARTING.WinForms.SeriesCollection
        Dim sc As New dotnetCHARTING.WinForms.SeriesCollection()

        Try

            Dim s3 As New dotnetCHARTING.WinForms.Series("")
            Dim e3 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_vorhanden))
            s3.YAxis = New dotnetCHARTING.WinForms.Axis

            e3.YValue = CDbl(VB_Allgemein.Bewertung.HT_vorh)
            If VB_Allgemein.Bewertung.HT_vorh > VB_Allgemein.Bewertung.HT_zul Then
                e3.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                ' Give the other elements more natural colors to make it easier to read.
                e3.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            End If

            s3.Elements.Add(e3)

            Dim e31 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Zulaessig))
            e31.YValue = CDbl(VB_Allgemein.Bewertung.HT_zul)
            ' Give the other elements more natural colors to make it easier to read.
            e31.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            s3.Elements.Add(e31)

            sc.Add(s3)

            Dim s4 As New dotnetCHARTING.WinForms.Series("")
            Dim e4 As New dotnetCHARTING.WinForms.Element(Modul_Sprache.MySprache(My.Settings.Beschriftung_Anforderung))

            Dim d4 As Single = VB_Allgemein.Bewertung.HT_Prozent
            e4.YValue = d4

            e4.ToolTip = FormatNumber(d4, 1) + " %"

            ' As in the full chart, only values above 100 percent turn red.
            If d4 > 100 Then
                e4.Color = System.Drawing.Color.FromArgb(255, 99, 49)
            Else
                ' Give the other elements more natural colors to make it easier to read.
                e4.Color = System.Drawing.Color.FromArgb(49, 255, 49)
            End If

            s4.Elements.Add(e4)
            sc.Add(s4)

        Catch ex As Exception

        End Try

        Return sc
    End Function
End Class
