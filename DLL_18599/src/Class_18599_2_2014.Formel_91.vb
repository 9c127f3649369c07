' Computes twelve monthly values by blending the climate zone's monthly Aussentemperatur with a
' caller-supplied monthly value v_i, weighted by n_V_mech. Each month uses the same expression and
' reads Konstante.Klimazone, so that shared data must be set before calling.
Option Strict Off
Option Explicit On
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2014

    ''' <summary>
    ''' n_V_mech is not clamped: 0 returns Aussentemperatur, 1 returns v_i, and values outside 0 to
    ''' 1 extrapolate beyond either end.
    ''' </summary>
    Public Function Berechnung_Formel_91(ByVal n_V_mech As Single, ByVal v_i As VarErgebnisse) As VarErgebnisse
        ' A new instance is returned and v_i is only read, never modified.
        Berechnung_Formel_91 = New VarErgebnisse()
        ' Example: Aussentemperatur 0, v_i 20 and n_V_mech 0.8 give 0 + 0.8 * 20 = 16.
        Berechnung_Formel_91.Januar = Konstante.Klimazone.Aussentemperatur.Januar + n_V_mech * (v_i.Januar - Konstante.Klimazone.Aussentemperatur.Januar)
        Berechnung_Formel_91.Februar = Konstante.Klimazone.Aussentemperatur.Februar + n_V_mech * (v_i.Februar - Konstante.Klimazone.Aussentemperatur.Februar)
        Berechnung_Formel_91.Maerz = Konstante.Klimazone.Aussentemperatur.Maerz + n_V_mech * (v_i.Maerz - Konstante.Klimazone.Aussentemperatur.Maerz)
        Berechnung_Formel_91.April = Konstante.Klimazone.Aussentemperatur.April + n_V_mech * (v_i.April - Konstante.Klimazone.Aussentemperatur.April)
        Berechnung_Formel_91.Mai = Konstante.Klimazone.Aussentemperatur.Mai + n_V_mech * (v_i.Mai - Konstante.Klimazone.Aussentemperatur.Mai)
        Berechnung_Formel_91.Juni = Konstante.Klimazone.Aussentemperatur.Juni + n_V_mech * (v_i.Juni - Konstante.Klimazone.Aussentemperatur.Juni)
        Berechnung_Formel_91.Juli = Konstante.Klimazone.Aussentemperatur.Juli + n_V_mech * (v_i.Juli - Konstante.Klimazone.Aussentemperatur.Juli)
        Berechnung_Formel_91.August = Konstante.Klimazone.Aussentemperatur.August + n_V_mech * (v_i.August - Konstante.Klimazone.Aussentemperatur.August)
        Berechnung_Formel_91.September = Konstante.Klimazone.Aussentemperatur.September + n_V_mech * (v_i.September - Konstante.Klimazone.Aussentemperatur.September)
        Berechnung_Formel_91.Oktober = Konstante.Klimazone.Aussentemperatur.Oktober + n_V_mech * (v_i.Oktober - Konstante.Klimazone.Aussentemperatur.Oktober)
        Berechnung_Formel_91.November = Konstante.Klimazone.Aussentemperatur.November + n_V_mech * (v_i.November - Konstante.Klimazone.Aussentemperatur.November)
        ' All twelve month fields are assigned.
        Berechnung_Formel_91.Dezember = Konstante.Klimazone.Aussentemperatur.Dezember + n_V_mech * (v_i.Dezember - Konstante.Klimazone.Aussentemperatur.Dezember)
    End Function

End Class
