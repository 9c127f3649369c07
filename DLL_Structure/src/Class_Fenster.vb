''' <summary>
''' U-value of one window from its size, the frame width and the U-values of glazing, frame and
''' spacer (area-weighted, DIN EN ISO 10077-1): Uw = (Ag·Ug + Af·Uf + lg·Psi) / (Ag + Af).
''' Lengths in m. FS is the glazed share Ag / Aw of the window area.
''' </summary>
Public Class Class_Fenster
    Public Breite As Single
    Public Hoehe As Single
    Public Rahmendicke As Single
    Public U_Wert_Verglasung As Single
    Public U_Wert_Rahmen As Single
    Public U_Wert_Abstandshalter As Single

    Public UWERT As Single
    Public FS As Single

    Public Sub Clear()
        Breite = 0
        Hoehe = 0
        Rahmendicke = 0
        U_Wert_Verglasung = 0
        U_Wert_Rahmen = 0
        U_Wert_Abstandshalter = 0
        UWERT = 0
        FS = 0
    End Sub

    Public Sub Berechnung_Fenster()
        Dim Glas_Breite As Single = Breite - 2 * Rahmendicke
        Dim Glas_Hoehe As Single = Hoehe - 2 * Rahmendicke
        Dim A_w As Single = Breite * Hoehe
        Dim A_g As Single = Glas_Breite * Glas_Hoehe
        Dim l_g As Single = 2 * (Glas_Breite + Glas_Hoehe)

        UWERT = (A_g * U_Wert_Verglasung + (A_w - A_g) * U_Wert_Rahmen + l_g * U_Wert_Abstandshalter) / A_w
        FS = A_g / A_w
    End Sub
End Class
