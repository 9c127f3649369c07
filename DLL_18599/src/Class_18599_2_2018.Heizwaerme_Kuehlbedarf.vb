' Computes monthly heat-balance quantities for one building zone: internal heat sources, a storage
' correction for zones not used on every day of the year, heating demand and cooling demand. Each
' method starts from Nullnummer(0) and fills a VarErgebnisse with one value per month. Most of
' them also add the twelve months into Jahr. All read the zone's shared state through DLL_Zone,
' and Nutzung selects either the normal or the WE usage profile. Berechnung_Heizwaermebedarf takes
' sink, source and correction series as inputs. Both demand methods get their monthly utilisation
' factor from Berechnung_Ausnutzungsgrad, passing False for heating and True for cooling.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2018



  ''' <summary>
  ''' Builds each month's internal source from the profile's Intern_WB_Waermequelle, the zone's net
  ''' floor area, the month's day count and Bilanzanteil. Bilanzanteil scales every month equally,
  ''' so 0 gives all-zero months and 1 keeps the full value.
  ''' </summary>
  Public Function Berechnung_Source_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse
    Dim ergebnisse As VarErgebnisse = Nullnummer(0)

    ' A Nutzung value other than Nutz or WE matches no case, so the series comes back exactly as
    ' Nullnummer(0) produced it.
    Select Case Nutzung
      Case VarNutzung.Nutz
        ' Example: a source value of 5 and 200 of net area give 5 * 200 / 1000 = 1. Over 31 days
        ' that is 31, and a Bilanzanteil of 0.5 gives 15.5.
        ergebnisse.Januar = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
        ergebnisse.Februar = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
        ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
        ergebnisse.April = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil
        ergebnisse.Mai = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
        ergebnisse.Juni = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
        ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
        ergebnisse.August = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil
        ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil
        ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
        ergebnisse.November = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil
        ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
        ' Jahr is the plain sum of the twelve months just set, so it scales with the number of
        ' days in the year.
        ergebnisse.Jahr = ergebnisse.Januar + ergebnisse.Februar + ergebnisse.Maerz + ergebnisse.April + ergebnisse.Mai + ergebnisse.Juni + ergebnisse.Juli + ergebnisse.August + ergebnisse.September + ergebnisse.Oktober + ergebnisse.November + ergebnisse.Dezember

      ' Same formula as the Nutz case; only the profile changes to Nutzungsprofil_WE.
      Case VarNutzung.WE
        ergebnisse.Januar = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Januar * Bilanzanteil
        ergebnisse.Februar = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Februar * Bilanzanteil
        ergebnisse.Maerz = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Maerz * Bilanzanteil
        ergebnisse.April = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.April * Bilanzanteil
        ergebnisse.Mai = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Mai * Bilanzanteil
        ergebnisse.Juni = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juni * Bilanzanteil
        ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Juli * Bilanzanteil
        ergebnisse.August = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.August * Bilanzanteil
        ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.September * Bilanzanteil
        ergebnisse.Oktober = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Oktober * Bilanzanteil
        ergebnisse.November = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.November * Bilanzanteil
        ergebnisse.Dezember = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 1000 * Konstante.Anzahl_Tage.Dezember * Bilanzanteil
        ergebnisse.Jahr = ergebnisse.Januar + ergebnisse.Februar + ergebnisse.Maerz + ergebnisse.April + ergebnisse.Mai + ergebnisse.Juni + ergebnisse.Juli + ergebnisse.August + ergebnisse.September + ergebnisse.Oktober + ergebnisse.November + ergebnisse.Dezember
    End Select

    Return ergebnisse
  End Function
  ''' <summary>
  ''' Fills only Juli and September, each with the same value; every other month and Jahr keep what
  ''' Nullnummer(0) returned. There is no day-count factor; the area product is divided by 24
  ''' instead of 1000.
  ''' </summary>
  Public Function Berechnung_Source_Klima_Q_L_WB(ByVal Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As VarErgebnisse
    Dim ergebnisse As VarErgebnisse = Nullnummer(0)


    Select Case Nutzung
      Case VarNutzung.Nutz
        ' Example: a source value of 5, 240 of net area and a Bilanzanteil of 0.5 give 5 * 240 /
        ' 24 * 0.5 = 25 for July, and the same for September.
        ergebnisse.Juli = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24 * Bilanzanteil
        ergebnisse.September = DLL_Zone.Nutzungsprofil_Normal.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24 * Bilanzanteil

      Case VarNutzung.WE
        ergebnisse.Juli = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24 * Bilanzanteil
        ergebnisse.September = DLL_Zone.Nutzungsprofil_WE.Intern_WB_Waermequelle * DLL_Zone.Nettoflaeche / 24 * Bilanzanteil
    End Select

    Return ergebnisse
  End Function

  ''' <summary>
  ''' Returns a monthly correction for zones with reduced use, built from storage mass, temperature
  ''' setback and the per-month non-use days. The result is only non-zero when the zone has fewer
  ''' than 365 usage days and Normal is False. Jahr is never summed here, so it keeps the value from
  ''' Nullnummer(0).
  ''' </summary>
  Public Function Berechnung_delta_Q_C_b(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal v_i_h As VarErgebnisse, ByVal Normal As Boolean) As VarErgebnisse
    ' Storage mass scales linearly with area. Example: a Bauart_Wert of 50 and 200 of net area
    ' give 50 / 1000 * 200 = 10.
    Dim Speichermasse As Single = DLL_Zone.Bauart_Wert / 1000 * DLL_Zone.Nettoflaeche
    Dim Nichtnutzungstage_pro_Woche As Single
    Dim Solltemperatur As Single
    Dim Setback As Single
    Dim f_h0 As Single = DLL_Zone.Nutzungsprofil_Normal.Jaehrliche_Nutzungstage
    ' These per-month non-use day counts multiply every storage bound. A month with 0 non-use days
    ' therefore gets a storage bound of 0.
    Dim f_NU_resi As VarErgebnisse = Berechnung_Anzahl_Nichtnutzungstage()
    Dim ausnutzungsgrad As VarErgebnisse


    Dim ergebnisse As VarErgebnisse = Nullnummer(0)

    ' Only zones with fewer than 365 yearly usage days get a correction. For Nutz and WE this also
    ' keeps Nichtnutzungstage_pro_Woche above zero, so the divisions below never divide by zero. Usage days always
    ' come from the normal profile, even when Nutzung is WE.
    If f_h0 < 365 Then
      Select Case Nutzung
        Case VarNutzung.Nutz
          Solltemperatur = DLL_Zone.Nutzungsprofil_Normal.Raum_Solltemperatur_Heizung
          Setback = DLL_Zone.Nutzungsprofil_Normal.Temperaturabsenkung_reduzierter_Betrieb
          ' Example: 250 usage days give (1 - 250 / 365) * 7 ≈ 2.2. Fewer usage days make Nichtnutzungstage_pro_Woche
          ' larger and so both storage bounds smaller.
          Nichtnutzungstage_pro_Woche = (1 - f_h0 / 365) * 7
        Case VarNutzung.WE
          Solltemperatur = DLL_Zone.Nutzungsprofil_WE.Raum_Solltemperatur_Heizung
          Setback = DLL_Zone.Nutzungsprofil_WE.Temperaturabsenkung_reduzierter_Betrieb
          Nichtnutzungstage_pro_Woche = (1 - f_h0 / 365) * 7
      End Select

      ' The factor is computed with the heating flag False, the same call
      ' Berechnung_Heizwaermebedarf makes. The third bound therefore equals that method's result
      ' before its correction is subtracted.
      ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source, False)
      ' With Normal set, the correction is zero even for zones with reduced use, but the
      ' utilisation factor has already been computed.
      If Normal Then
        ergebnisse = Nullnummer(0)
      Else
        ' Each month takes the smallest of three bounds. The first is twice Speichermasse times
        ' the gap between Solltemperatur and v_i_h. The second is Speichermasse times
        ' Setback. Both are divided by Nichtnutzungstage_pro_Woche and scaled by the month's non-use days. The third
        ' is Q_sink minus ausnutzungsgrad times Q_source. Example: Speichermasse 10,
        ' Solltemperatur 20, v_i_h 17, Setback 4, Nichtnutzungstage_pro_Woche 2.2, f_NU_resi 10 and a third
        ' bound of 300 give min(272.7, 181.8, 300) = 181.8.
        ergebnisse.Januar = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Januar) / Nichtnutzungstage_pro_Woche * f_NU_resi.Januar, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Januar, Q_sink.Januar - ausnutzungsgrad.Januar * Q_source.Januar))
        ' Once v_i_h exceeds Solltemperatur, the first bound turns negative, and this check
        ' forces the month to 0 instead. At exact equality the first bound is 0 and the check does
        ' not fire. Apart from this check nothing clamps the month, so a negative third bound
        ' passes through.
        If Solltemperatur < v_i_h.Januar Then ergebnisse.Januar = 0
        ergebnisse.Februar = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Februar) / Nichtnutzungstage_pro_Woche * f_NU_resi.Februar, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Februar, Q_sink.Februar - ausnutzungsgrad.Februar * Q_source.Februar))
        If Solltemperatur < v_i_h.Februar Then ergebnisse.Februar = 0
        ergebnisse.Maerz = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Maerz) / Nichtnutzungstage_pro_Woche * f_NU_resi.Maerz, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Maerz, Q_sink.Maerz - ausnutzungsgrad.Maerz * Q_source.Maerz))
        If Solltemperatur < v_i_h.Maerz Then ergebnisse.Maerz = 0
        ergebnisse.April = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.April) / Nichtnutzungstage_pro_Woche * f_NU_resi.April, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.April, Q_sink.April - ausnutzungsgrad.April * Q_source.April))
        If Solltemperatur < v_i_h.April Then ergebnisse.April = 0
        ergebnisse.Mai = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Mai) / Nichtnutzungstage_pro_Woche * f_NU_resi.Mai, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Mai, Q_sink.Mai - ausnutzungsgrad.Mai * Q_source.Mai))
        If Solltemperatur < v_i_h.Mai Then ergebnisse.Mai = 0
        ergebnisse.Juni = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Juni) / Nichtnutzungstage_pro_Woche * f_NU_resi.Juni, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Juni, Q_sink.Juni - ausnutzungsgrad.Juni * Q_source.Juni))
        If Solltemperatur < v_i_h.Juni Then ergebnisse.Juni = 0
        ergebnisse.Juli = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Juli) / Nichtnutzungstage_pro_Woche * f_NU_resi.Juli, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Juli, Q_sink.Juli - ausnutzungsgrad.Juli * Q_source.Juli))
        If Solltemperatur < v_i_h.Juli Then ergebnisse.Juli = 0
        ergebnisse.August = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.August) / Nichtnutzungstage_pro_Woche * f_NU_resi.August, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.August, Q_sink.August - ausnutzungsgrad.August * Q_source.August))
        If Solltemperatur < v_i_h.August Then ergebnisse.August = 0
        ergebnisse.September = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.September) / Nichtnutzungstage_pro_Woche * f_NU_resi.September, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.September, Q_sink.September - ausnutzungsgrad.September * Q_source.September))
        If Solltemperatur < v_i_h.September Then ergebnisse.September = 0
        ergebnisse.Oktober = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Oktober) / Nichtnutzungstage_pro_Woche * f_NU_resi.Oktober, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Oktober, Q_sink.Oktober - ausnutzungsgrad.Oktober * Q_source.Oktober))
        If Solltemperatur < v_i_h.Oktober Then ergebnisse.Oktober = 0
        ergebnisse.November = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.November) / Nichtnutzungstage_pro_Woche * f_NU_resi.November, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.November, Q_sink.November - ausnutzungsgrad.November * Q_source.November))
        If Solltemperatur < v_i_h.November Then ergebnisse.November = 0
        ergebnisse.Dezember = Min(Speichermasse * 2 * (Solltemperatur - v_i_h.Dezember) / Nichtnutzungstage_pro_Woche * f_NU_resi.Dezember, Min(Speichermasse * Setback / Nichtnutzungstage_pro_Woche * f_NU_resi.Dezember, Q_sink.Dezember - ausnutzungsgrad.Dezember * Q_source.Dezember))
        If Solltemperatur < v_i_h.Dezember Then ergebnisse.Dezember = 0

      End If
    Else
      ' A zone used on all 365 days, or more, gets no correction.
      ergebnisse = Nullnummer(0)
    End If
    Return ergebnisse
  End Function

  ''' <summary>
  ''' Heating demand per month is Q_sink minus the utilised share of Q_source minus delta_Q_C_b.
  ''' Konditonierung decides whether it is computed at all.
  ''' </summary>
  Public Function Berechnung_Heizwaermebedarf(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal delta_Q_C_b As VarErgebnisse, ByVal v_i_h As VarErgebnisse) As VarErgebnisse
    Dim ergebnisse As VarErgebnisse
    Dim ausnutzungsgrad As VarErgebnisse
    Try
      ergebnisse = Nullnummer(0)

      ' Codes 1 and 3 compute heating and codes 0 and 2 return zeros. Berechnung_Kuehlbedarf uses
      ' codes 2 and 3, so code 3 gets both heating and cooling.
      Select Case DLL_Zone.Konditonierung
        Case 0, 2
          ergebnisse = Nullnummer(0)
        Case 1, 3
          ' Passing False asks Berechnung_Ausnutzungsgrad for the heating utilisation factor.
          ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source, False)

          ' Example: Q_sink 1000, a factor of 0.9 and Q_source 800 give 1000 - 720 = 280.
          ' Subtracting a correction of 50 leaves 230.
          ergebnisse.Januar = Q_sink.Januar - (ausnutzungsgrad.Januar * Q_source.Januar) - delta_Q_C_b.Januar
          ergebnisse.Februar = Q_sink.Februar - (ausnutzungsgrad.Februar * Q_source.Februar) - delta_Q_C_b.Februar
          ergebnisse.Maerz = Q_sink.Maerz - (ausnutzungsgrad.Maerz * Q_source.Maerz) - delta_Q_C_b.Maerz
          ergebnisse.April = Q_sink.April - (ausnutzungsgrad.April * Q_source.April) - delta_Q_C_b.April
          ergebnisse.Mai = Q_sink.Mai - (ausnutzungsgrad.Mai * Q_source.Mai) - delta_Q_C_b.Mai
          ergebnisse.Juni = Q_sink.Juni - (ausnutzungsgrad.Juni * Q_source.Juni) - delta_Q_C_b.Juni
          ergebnisse.Juli = Q_sink.Juli - (ausnutzungsgrad.Juli * Q_source.Juli) - delta_Q_C_b.Juli
          ergebnisse.August = Q_sink.August - (ausnutzungsgrad.August * Q_source.August) - delta_Q_C_b.August
          ergebnisse.September = Q_sink.September - (ausnutzungsgrad.September * Q_source.September) - delta_Q_C_b.September
          ergebnisse.Oktober = Q_sink.Oktober - (ausnutzungsgrad.Oktober * Q_source.Oktober) - delta_Q_C_b.Oktober
          ergebnisse.November = Q_sink.November - (ausnutzungsgrad.November * Q_source.November) - delta_Q_C_b.November
          ergebnisse.Dezember = Q_sink.Dezember - (ausnutzungsgrad.Dezember * Q_source.Dezember) - delta_Q_C_b.Dezember
          ' Anything below 0.1, including every negative result, becomes 0. A month whose gains
          ' and correction exceed its sinks therefore contributes no heating.
          If ergebnisse.Januar < 0.1 Then ergebnisse.Januar = 0
          If ergebnisse.Februar < 0.1 Then ergebnisse.Februar = 0
          If ergebnisse.Maerz < 0.1 Then ergebnisse.Maerz = 0
          If ergebnisse.April < 0.1 Then ergebnisse.April = 0
          If ergebnisse.Mai < 0.1 Then ergebnisse.Mai = 0
          If ergebnisse.Juni < 0.1 Then ergebnisse.Juni = 0
          If ergebnisse.Juli < 0.1 Then ergebnisse.Juli = 0
          If ergebnisse.August < 0.1 Then ergebnisse.August = 0
          If ergebnisse.September < 0.1 Then ergebnisse.September = 0
          If ergebnisse.Oktober < 0.1 Then ergebnisse.Oktober = 0
          If ergebnisse.November < 0.1 Then ergebnisse.November = 0
          If ergebnisse.Dezember < 0.1 Then ergebnisse.Dezember = 0

          ' Jahr is summed after the clamping, so it never includes negative months.
          ergebnisse.Jahr = ergebnisse.Januar + ergebnisse.Februar + ergebnisse.Maerz + ergebnisse.April + ergebnisse.Mai + ergebnisse.Juni + ergebnisse.Juli + ergebnisse.August + ergebnisse.September + ergebnisse.Oktober + ergebnisse.November + ergebnisse.Dezember
      End Select
    Catch ex As Exception
      ' An exception is only shown in a message box and not rethrown. The caller then receives
      ' whatever ergebnisse held at that moment, possibly with only some months filled.
      MsgBox(ex.Message & "-" & ex.StackTrace)
    End Try
    Return ergebnisse
  End Function

  ''' <summary>
  ''' Cooling demand per month is the unused share of Q_source_Kuehl, one minus the cooling
  ''' utilisation factor. Q_sink and Q_source enter only through that factor.
  ''' </summary>
  Public Function Berechnung_Kuehlbedarf(ByVal Nutzung As VarNutzung, ByVal Q_sink As VarErgebnisse, ByVal Q_source As VarErgebnisse, ByVal Q_source_Kuehl As VarErgebnisse, ByVal v_i_h As VarErgebnisse) As VarErgebnisse

    Dim ergebnisse As VarErgebnisse
    Dim ausnutzungsgrad As VarErgebnisse
    Try
      ergebnisse = Nullnummer(0)

      Select Case DLL_Zone.Konditonierung
        Case 0, 1 'Keine Kühlung
          ergebnisse = Nullnummer(0)
        Case 2, 3
          ' Passing True asks Berechnung_Ausnutzungsgrad for the cooling utilisation factor rather
          ' than the heating one.
          ausnutzungsgrad = Berechnung_Ausnutzungsgrad(Nutzung, Q_sink, Q_source, True)


          ' Example: a factor of 0.8 and a Q_source_Kuehl of 500 give (1 - 0.8) * 500 = 100.
          ergebnisse.Januar = (1 - ausnutzungsgrad.Januar) * Q_source_Kuehl.Januar
          ergebnisse.Februar = (1 - ausnutzungsgrad.Februar) * Q_source_Kuehl.Februar
          ergebnisse.Maerz = (1 - ausnutzungsgrad.Maerz) * Q_source_Kuehl.Maerz
          ergebnisse.April = (1 - ausnutzungsgrad.April) * Q_source_Kuehl.April
          ergebnisse.Mai = (1 - ausnutzungsgrad.Mai) * Q_source_Kuehl.Mai
          ergebnisse.Juni = (1 - ausnutzungsgrad.Juni) * Q_source_Kuehl.Juni
          ergebnisse.Juli = (1 - ausnutzungsgrad.Juli) * Q_source_Kuehl.Juli
          ergebnisse.August = (1 - ausnutzungsgrad.August) * Q_source_Kuehl.August
          ergebnisse.September = (1 - ausnutzungsgrad.September) * Q_source_Kuehl.September
          ergebnisse.Oktober = (1 - ausnutzungsgrad.Oktober) * Q_source_Kuehl.Oktober
          ergebnisse.November = (1 - ausnutzungsgrad.November) * Q_source_Kuehl.November
          ergebnisse.Dezember = (1 - ausnutzungsgrad.Dezember) * Q_source_Kuehl.Dezember
          ' Values below 0.1 become 0. This removes the negative results that a factor above 1
          ' would produce with a positive cooling source.
          If ergebnisse.Januar < 0.1 Then ergebnisse.Januar = 0
          If ergebnisse.Februar < 0.1 Then ergebnisse.Februar = 0
          If ergebnisse.Maerz < 0.1 Then ergebnisse.Maerz = 0
          If ergebnisse.April < 0.1 Then ergebnisse.April = 0
          If ergebnisse.Mai < 0.1 Then ergebnisse.Mai = 0
          If ergebnisse.Juni < 0.1 Then ergebnisse.Juni = 0
          If ergebnisse.Juli < 0.1 Then ergebnisse.Juli = 0
          If ergebnisse.August < 0.1 Then ergebnisse.August = 0
          If ergebnisse.September < 0.1 Then ergebnisse.September = 0
          If ergebnisse.Oktober < 0.1 Then ergebnisse.Oktober = 0
          If ergebnisse.November < 0.1 Then ergebnisse.November = 0
          If ergebnisse.Dezember < 0.1 Then ergebnisse.Dezember = 0
          ' Any month whose factor reaches 1 ends at 0 regardless of Q_source_Kuehl, even if that
          ' source is negative.
          If ausnutzungsgrad.Januar >= 1 Then ergebnisse.Januar = 0
          If ausnutzungsgrad.Februar >= 1 Then ergebnisse.Februar = 0
          If ausnutzungsgrad.Maerz >= 1 Then ergebnisse.Maerz = 0
          If ausnutzungsgrad.April >= 1 Then ergebnisse.April = 0
          If ausnutzungsgrad.Mai >= 1 Then ergebnisse.Mai = 0
          If ausnutzungsgrad.Juni >= 1 Then ergebnisse.Juni = 0
          If ausnutzungsgrad.Juli >= 1 Then ergebnisse.Juli = 0
          If ausnutzungsgrad.August >= 1 Then ergebnisse.August = 0
          If ausnutzungsgrad.September >= 1 Then ergebnisse.September = 0
          If ausnutzungsgrad.Oktober >= 1 Then ergebnisse.Oktober = 0
          If ausnutzungsgrad.November >= 1 Then ergebnisse.November = 0
          If ausnutzungsgrad.Dezember >= 1 Then ergebnisse.Dezember = 0

          ' Jahr is summed after both clamping passes, so it only adds months that survived them.
          ergebnisse.Jahr = ergebnisse.Januar + ergebnisse.Februar + ergebnisse.Maerz + ergebnisse.April + ergebnisse.Mai + ergebnisse.Juni + ergebnisse.Juli + ergebnisse.August + ergebnisse.September + ergebnisse.Oktober + ergebnisse.November + ergebnisse.Dezember
      End Select
    Catch ex As Exception
      ' As in the heating method, the error is only displayed and the partly filled series is
      ' still returned.
      MsgBox(ex.Message & "-" & ex.StackTrace)
    End Try
    Return ergebnisse
  End Function

End Class
