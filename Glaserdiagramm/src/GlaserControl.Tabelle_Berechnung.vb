' Lays out and fills the two calculation grids of the control. The left grid gets one row per
' layer: name, thickness, conductivity, thermal resistance, µ min and s_d. The right grid gets
' columns headed p_s and p, with units °C, Pa and Pa. Tabelle_Vorbereiten clears both grids, sizes
' them and writes header rows 0 and 1, and Tabelle_Aktualisieren then writes Bauteil's values from
' row 2 onward and passes on to Grafik_Tabelle_Aktualisieren. Both methods swallow every
' exception, so a failure can leave a grid half filled without any message.
Option Explicit On

Imports C1.Win.C1FlexGrid.Classic

Partial Public Class GlaserControl
    Inherits System.Windows.Forms.UserControl

    Private Sub Tabelle_Vorbereiten()
        Try
            Me.Tabelle_Berechnung_links.Clear()
            ' The left grid's width follows the tab control, leaving 162 px for the right grid.
            Me.Tabelle_Berechnung_links.Width = Me.TabControl.Width - 162
            Me.Tabelle_Berechnung_links.ColWidth(0) = 70
            Me.Tabelle_Berechnung_links.ColWidth(2) = 70
            Me.Tabelle_Berechnung_links.ColWidth(3) = 70
            Me.Tabelle_Berechnung_links.ColWidth(4) = 70
            Me.Tabelle_Berechnung_links.ColWidth(5) = 70
            Me.Tabelle_Berechnung_links.ColWidth(6) = 70
            ' Column 1 takes whatever width the six 70 px columns (420 px) and 10 px of margin
            ' leave. For example, a grid 800 px wide gives column 1 a width of 370 px.
            Me.Tabelle_Berechnung_links.ColWidth(1) = Me.Tabelle_Berechnung_links.Width - 430

            Me.Tabelle_Berechnung_links.FixedAlignment(2) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.FixedAlignment(3) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.FixedAlignment(4) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.FixedAlignment(5) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.FixedAlignment(6) = AlignmentSettings.flexAlignCenterCenter

            Me.Tabelle_Berechnung_links.ColAlignment(2) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.ColAlignment(4) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.ColAlignment(5) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_links.ColAlignment(6) = AlignmentSettings.flexAlignCenterCenter

            ' Rows 2 and 18 are made taller because they hold the inner and outer surface
            ' resistances.
            Me.Tabelle_Berechnung_links.RowHeight(2) = 26
            Me.Tabelle_Berechnung_links.RowHeight(18) = 26

            Me.Tabelle_Berechnung_links.TextMatrix(0, 4) = "R"
            Me.Tabelle_Berechnung_links.TextMatrix(0, 5) = "µ min"
            Me.Tabelle_Berechnung_links.TextMatrix(0, 6) = "s_d"

            Me.Tabelle_Berechnung_links.TextMatrix(1, 1) = ""
            Me.Tabelle_Berechnung_links.TextMatrix(1, 2) = "[mm]"
            Me.Tabelle_Berechnung_links.TextMatrix(1, 3) = "[W/mK]"
            Me.Tabelle_Berechnung_links.TextMatrix(1, 4) = "[m²K/W]"
            Me.Tabelle_Berechnung_links.TextMatrix(1, 5) = ""
            Me.Tabelle_Berechnung_links.TextMatrix(1, 6) = "[m]"

            ' The right grid starts 6 px before the left grid's right edge, so their borders
            ' overlap.
            Me.Tabelle_Berechnung_rechts.Left = Me.Tabelle_Berechnung_links.Width + Me.Tabelle_Berechnung_links.Left - 6
            Me.Tabelle_Berechnung_rechts.FixedAlignment(0) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_rechts.FixedAlignment(1) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_rechts.FixedAlignment(2) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_rechts.ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_rechts.ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_rechts.ColAlignment(2) = AlignmentSettings.flexAlignCenterCenter
            Me.Tabelle_Berechnung_rechts.TextMatrix(0, 1) = "p_s"
            Me.Tabelle_Berechnung_rechts.TextMatrix(0, 2) = "p"

            Me.Tabelle_Berechnung_rechts.TextMatrix(1, 0) = "[°C]"
            Me.Tabelle_Berechnung_rechts.TextMatrix(1, 1) = "[Pa]"
            Me.Tabelle_Berechnung_rechts.TextMatrix(1, 2) = "[Pa]"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Tabelle_Aktualisieren()
        Try
            ' Layers occupy rows 3 to Schichten_max + 2, between the inner surface resistance in
            ' row 2 and the outer one in row 18.
            Me.Tabelle_Berechnung_links.TextMatrix(2, 4) = FormatNumber(Bauteil.RSI, 2)
            Me.Tabelle_Berechnung_links.TextMatrix(18, 4) = FormatNumber(Bauteil.RSE, 2)
            For X As Single = 1 To Schichten_max
                ' Layers with an empty name are skipped, so their rows keep whatever the grid
                ' already held.
                If Not Me.Bauteil.Bezeichnung(X) = "" Then
                    Me.Tabelle_Berechnung_links.TextMatrix(X + 2, 1) = Bauteil.Bezeichnung(X)
                    ' Dicke is divided by 10 for the [mm] column, so it is stored in tenths of a
                    ' millimetre.
                    Me.Tabelle_Berechnung_links.TextMatrix(X + 2, 2) = Bauteil.Dicke(X) / 10
                    Me.Tabelle_Berechnung_links.TextMatrix(X + 2, 3) = FormatNumber(Bauteil.Lambda(X), 4)
                    If Not Bauteil.Lambda(X) = 0 Then
                        ' Dicke / 10000 gives the thickness in metres. For example, Dicke 2400
                        ' (240 mm) with Lambda 0.8 gives R = 0.300.
                        Me.Tabelle_Berechnung_links.TextMatrix(X + 2, 4) = FormatNumber(Bauteil.Dicke(X) / Bauteil.Lambda(X) / 10000, 3)
                    Else
                        ' A conductivity of zero shows R as 0.000 instead of dividing by zero.
                        Me.Tabelle_Berechnung_links.TextMatrix(X + 2, 4) = FormatNumber(0, 3)
                    End If
                    Me.Tabelle_Berechnung_links.TextMatrix(X + 2, 5) = Bauteil.Mue_Min(X)
                    ' s_d is µ times the thickness in metres. For example, µ 10 with Dicke 2400
                    ' gives 2.4.
                    Me.Tabelle_Berechnung_links.TextMatrix(X + 2, 6) = FormatNumber(Bauteil.Mue_Min(X) * Bauteil.Dicke(X) / 10000, 1)

                End If
            Next

            Grafik_Tabelle_Aktualisieren()


        Catch ex As Exception

        End Try
    End Sub
End Class
