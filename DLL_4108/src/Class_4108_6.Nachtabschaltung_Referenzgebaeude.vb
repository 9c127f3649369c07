' Computes monthly and annual heat-demand values for a reference building whose heating is off for
' a set number of hours each day. It also supplies helpers for a utilisation factor, a heat demand
' clamped at zero, an annual sum and month-by-month addition of VarErgebnisse values. The main
' function reads the building data in DLL_Wohnbau, the conductance results already stored in its
' Ergebnisse_Referenzgebaeude, and the monthly climate values in Konstante. From these it derives
' conductances, a capacity and a time constant once, then runs the same chain of temperature steps
' for each month, ending in a monthly demand that is summed by Jahressumme and passed through
' Negieren. Ergebnisse_Referenzgebaeude must already hold its HV, FXUA, UWB_Wert and MBV values
' before the call, and the call can write a default into DLL_Wohnbau.Nachtabschaltung_Stunden.
Imports System.Math
Imports DLL_Structure.Class_Structure

Partial Public Class Class_4108_6

#Region "Berechnung Nachtabschaltung Referenzgebaeude"
    ''' <summary>
    ''' Returns twelve monthly values plus Jahr. When ANutz is zero or negative, or Nachtabschaltung
    ''' is False, nothing is calculated and the caller gets the Nullnummer(0) value unchanged. Every
    ''' month uses the same building-wide conductances, capacity and time constant. Only the
    ''' climate-zone temperatures and the day count differ between months, so any change to one
    ''' month's statement must be repeated in the other eleven to keep the months consistent.
    ''' </summary>
    Public Function Berechnung_Nachtabschaltung_Referenzgebaeude() As VarErgebnisse
        Dim Ergebnisse_Nachtabschaltung As VarErgebnisse
        ' This starting value is also the return value for both skipped branches, so it has to be
        ' a complete result even when no calculation runs.
        Ergebnisse_Nachtabschaltung = Nullnummer(0)

        ' Every leading-dot name below reads or writes a member of DLL_Wohnbau, including the
        ' assignment to Nachtabschaltung_Stunden further down.
        With DLL_Wohnbau
            '
            If .ANutz > 0 Then
                '
                If .Nachtabschaltung = True Then

                    '############################################################################
                    ' Berechnungsgrößen
                    ' Thermische Masse Csb = Wirksame Wärmespeicherkapazität (Gleichung C.16)
                    Dim CWirk_Zeitraum As Single

                    ' Bauart Außenwände
                    Select Case .Bauart
                        ' The capacity is Bruttovolumen times a construction factor: Bauart 0 uses
                        ' 18 and Bauart 1 uses 12, so a Bruttovolumen of 500 gives 9000 or 6000.
                        ' Any other Bauart value matches no Case and leaves CWirk_Zeitraum at 0
                        ' unless the override below applies, and Zeitkonstante_Tau is then zero as
                        ' well.
                        Case 0 'leicht
                            CWirk_Zeitraum = .Bruttovolumen * 18
                        Case 1 'mittel
                            CWirk_Zeitraum = .Bruttovolumen * 12
                    End Select

                    ' When CWirk_NA is True, the Bauart result is discarded in favour of
                    ' Bruttovolumen times CWirk_NA_Wert. This check must therefore stay after the
                    ' Select Case, or the override would be overwritten.
                    If .CWirk_NA = True Then
                        CWirk_Zeitraum = .Bruttovolumen * .CWirk_NA_Wert
                    End If

                    '####################################################################################################################################################################################################################################################################################################################################################################
                    'Lösung für einen Zeitpunkt
                    '####################################################################################################################################################################################################################################################################################################################################################################

                    'Parameterberechnungen (Summe FXUA)
                    Dim SummeHVFXUA As Single = .Ergebnisse_Referenzgebaeude.HV '(Gleichung C.20)
                    ' The opaque-element conductance adds the stored FXUA totals for wall, floor
                    ' slab, ceiling, roof, cellar, Abseite and TWD, plus the summed areas of those
                    ' same elements times UWB_Wert. For example, FXUA totals of 150 with 500 of
                    ' area at an UWB_Wert of 0.1 give 200.
                    Dim SummeQVFXUA As Single
                    SummeQVFXUA = .Ergebnisse_Referenzgebaeude.Gesamt_Wand_FXUA + .Ergebnisse_Referenzgebaeude.Gesamt_Sohle_FXUA + .Ergebnisse_Referenzgebaeude.Gesamt_Decke_FXUA + .Ergebnisse_Referenzgebaeude.Gesamt_Dach_FXUA + .Ergebnisse_Referenzgebaeude.Gesamt_Keller_FXUA + .Ergebnisse_Referenzgebaeude.Gesamt_Abseite_FXUA + .Ergebnisse_Referenzgebaeude.Gesamt_TWD_FXUA + (.Gesamt_Wand_Flaeche + .Gesamt_Sohle_Flaeche + .Gesamt_Decke_Flaeche + .Gesamt_Dach_Flaeche + .Gesamt_Keller_Flaeche + .Gesamt_Abseite_Flaeche + .Gesamt_TWD_Flaeche) * .Ergebnisse_Referenzgebaeude.UWB_Wert
                    ' The window conductance is built the same way, from the window and
                    ' roof-window FXUA totals plus their areas times UWB_Wert.
                    Dim SummeQFFXUA As Single
                    SummeQFFXUA = .Ergebnisse_Referenzgebaeude.Gesamt_Fenster_FXUA + .Ergebnisse_Referenzgebaeude.Gesamt_Dachfenster_FXUA + (.Gesamt_Fenster_Flaeche + .Gesamt_Dachfenster_Flaeche) * .Ergebnisse_Referenzgebaeude.UWB_Wert
                    ' SummeHTFXUA joins the HV value with the window part only. The opaque part
                    ' stays separate because FXUA below is derived from the difference between the
                    ' full sum and this one.
                    Dim SummeHTFXUA As Single = SummeHVFXUA + SummeQFFXUA

                    ' HV+UBH (Gleichung C.1)
                    Dim SummeHVUBHFXUA As Single = SummeQVFXUA + SummeQFFXUA + SummeHVFXUA
                    ' FXUA und mHtr (Gleichung C.4)
                    Dim mHtr As Single = 4.0F * .ANutz / 0.13
                    ' SummeHVUBHFXUA minus SummeHTFXUA is exactly SummeQVFXUA, so FXUA is mHtr
                    ' times SummeQVFXUA over mHtr minus SummeQVFXUA: the series combination of the
                    ' opaque conductance with mHtr. Example: ANutz 130 gives mHtr = 4 * 130 / 0.13
                    ' = 4000, and with SummeQVFXUA 200, FXUA = 800000 / 3800 ≈ 210.5. The
                    ' denominator is zero when SummeQVFXUA equals mHtr. Above that, FXUA turns
                    ' negative and f_sink leaves the 0 to 1 range.
                    Dim FXUA As Single = (mHtr * (SummeHVUBHFXUA - SummeHTFXUA)) / (mHtr - (SummeHVUBHFXUA - SummeHTFXUA))
                    ' Berechnung der mittleren Verlusttemperatur theta_sink (Gleichung C.3)
                    Dim f_sink As Single = mHtr / (mHtr + FXUA)
                    ' f_sink reduces to 1 - SummeQVFXUA / mHtr, which is 0.95 in the example.
                    ' f_source is mHtr over mHtr plus SummeHTFXUA, so with HV 100 and a window
                    ' conductance of 50 it is 4000 / 4150 ≈ 0.964. f_sink blends every effective
                    ' temperature toward the outside value, and f_source converts between the
                    ' Theta_ and Thetam_ values in the monthly steps.
                    Dim f_source As Single = mHtr / (mHtr + SummeHTFXUA)
                    ' Tau is divided against Nachtabschaltung_Stunden in the exponential and also
                    ' scales the logarithm for the reheating duration, so all three share one time
                    ' unit. Example: CWirk_Zeitraum 9000 and a total conductance of 350 (200 + 50
                    ' + 100) give 0.95 * 9000 / (0.964 * 350) ≈ 25.3.
                    Dim Zeitkonstante_Tau As Single = f_sink * CWirk_Zeitraum / (f_source * SummeHVUBHFXUA)

                    ' Maximale Heizleistung beim Wiederaufheizen
                    Dim Phi_Heiz_Max As Single = 1.5 * (SummeQVFXUA + SummeQFFXUA + 0.34 * .Ergebnisse_Referenzgebaeude.MBV.Luftvolumen * 0.5 * .Bruttovolumen) * 31

                    ' A zero or negative hour count is replaced by 7 and written back into
                    ' DLL_Wohnbau, so later readers of Nachtabschaltung_Stunden also see 7. This
                    ' single hour count drives both Tnacht and the cooling exponent for all
                    ' months.
                    If .Nachtabschaltung_Stunden <= 0 Then
                        .Nachtabschaltung_Stunden = 7
                    End If

                    '####################################################################################################################################################################################################################################################################################################################################################################
                    'Lösung für den Transmissions- und Lüftungswärmebedarf
                    '####################################################################################################################################################################################################################################################################################################################################################################

                    '############################################################################
                    ' Ermittlung der intermittierend beheizten Zeiten

                    'Außentemperaturen
                    Dim Thetae As New VarErgebnisse
                    ' These are the monthly outside temperatures of the selected climate zone;
                    ' every effective temperature below is blended outward from Thetae.
                    Thetae.Januar = Konstante.Klimazone.Aussentemperatur.Januar
                    Thetae.Februar = Konstante.Klimazone.Aussentemperatur.Februar
                    Thetae.Maerz = Konstante.Klimazone.Aussentemperatur.Maerz
                    Thetae.April = Konstante.Klimazone.Aussentemperatur.April
                    Thetae.Mai = Konstante.Klimazone.Aussentemperatur.Mai
                    Thetae.Juni = Konstante.Klimazone.Aussentemperatur.Juni
                    Thetae.Juli = Konstante.Klimazone.Aussentemperatur.Juli
                    Thetae.August = Konstante.Klimazone.Aussentemperatur.August
                    Thetae.September = Konstante.Klimazone.Aussentemperatur.September
                    Thetae.Oktober = Konstante.Klimazone.Aussentemperatur.Oktober
                    Thetae.November = Konstante.Klimazone.Aussentemperatur.November
                    Thetae.Dezember = Konstante.Klimazone.Aussentemperatur.Dezember

                    'Innentemperaturen
                    Dim Thetai As New VarErgebnisse
                    ' These monthly inside temperatures set the state at switch-off and the target
                    ' temperature in the denominator of the reheating logarithm.
                    Thetai.Januar = Konstante.Klimazone.Innentemperatur.Januar
                    Thetai.Februar = Konstante.Klimazone.Innentemperatur.Februar
                    Thetai.Maerz = Konstante.Klimazone.Innentemperatur.Maerz
                    Thetai.April = Konstante.Klimazone.Innentemperatur.April
                    Thetai.Mai = Konstante.Klimazone.Innentemperatur.Mai
                    Thetai.Juni = Konstante.Klimazone.Innentemperatur.Juni
                    Thetai.Juli = Konstante.Klimazone.Innentemperatur.Juli
                    Thetai.August = Konstante.Klimazone.Innentemperatur.August
                    Thetai.September = Konstante.Klimazone.Innentemperatur.September
                    Thetai.Oktober = Konstante.Klimazone.Innentemperatur.Oktober
                    Thetai.November = Konstante.Klimazone.Innentemperatur.November
                    Thetai.Dezember = Konstante.Klimazone.Innentemperatur.Dezember

                    'Abgesenkte Innentemperatur Annahme 7°
                    Dim Thetai_Absenkung As New VarErgebnisse
                    ' This value reaches the demand only through (Thetai - Thetai_Absenkung) *
                    ' Tabsenkung, so changing it alone has no effect while Tabsenkung is zero.
                    Thetai_Absenkung.Januar = 7
                    Thetai_Absenkung.Februar = 7
                    Thetai_Absenkung.Maerz = 7
                    Thetai_Absenkung.April = 7
                    Thetai_Absenkung.Mai = 7
                    Thetai_Absenkung.Juni = 7
                    Thetai_Absenkung.Juli = 7
                    Thetai_Absenkung.August = 7
                    Thetai_Absenkung.September = 7
                    Thetai_Absenkung.Oktober = 7
                    Thetai_Absenkung.November = 7
                    Thetai_Absenkung.Dezember = 7

                    'Zusätzliche Heizleistung
                    Dim Phi_Zusatz As New VarErgebnisse
                    ' This power is added to Phi_Heiz_Max in Theta_Aufheiz; with every month at 0,
                    ' the reheating temperature depends on Phi_Heiz_Max alone.
                    Phi_Zusatz.Januar = 0
                    Phi_Zusatz.Februar = 0
                    Phi_Zusatz.Maerz = 0
                    Phi_Zusatz.April = 0
                    Phi_Zusatz.Mai = 0
                    Phi_Zusatz.Juni = 0
                    Phi_Zusatz.Juli = 0
                    Phi_Zusatz.August = 0
                    Phi_Zusatz.September = 0
                    Phi_Zusatz.Oktober = 0
                    Phi_Zusatz.November = 0
                    Phi_Zusatz.Dezember = 0

                    '############################################################################
                    ' Daten in das Ergebnisfeld einfügen

                    'Daten nach Tab.1
                    Dim Anzahl_Tage As New VarErgebnisse
                    ' The day count of each month turns the daily demand into a monthly total in
                    ' the final formula, before the division by 1000.
                    Anzahl_Tage.Januar = Konstante.Anzahl_Tage.Januar
                    Anzahl_Tage.Februar = Konstante.Anzahl_Tage.Februar
                    Anzahl_Tage.Maerz = Konstante.Anzahl_Tage.Maerz
                    Anzahl_Tage.April = Konstante.Anzahl_Tage.April
                    Anzahl_Tage.Mai = Konstante.Anzahl_Tage.Mai
                    Anzahl_Tage.Juni = Konstante.Anzahl_Tage.Juni
                    Anzahl_Tage.Juli = Konstante.Anzahl_Tage.Juli
                    Anzahl_Tage.August = Konstante.Anzahl_Tage.August
                    Anzahl_Tage.September = Konstante.Anzahl_Tage.September
                    Anzahl_Tage.Oktober = Konstante.Anzahl_Tage.Oktober
                    Anzahl_Tage.November = Konstante.Anzahl_Tage.November
                    Anzahl_Tage.Dezember = Konstante.Anzahl_Tage.Dezember

                    '############################################################################
                    ' Daten in das Ergebnisfeld einfügen
                    'Tägliche Nutzungszeiten
                    Dim Tnacht As New VarErgebnisse
                    ' Tnacht holds the same hour count in every month and weights the loss term of
                    ' the off period in the monthly demand.
                    Tnacht.Januar = .Nachtabschaltung_Stunden
                    Tnacht.Februar = .Nachtabschaltung_Stunden
                    Tnacht.Maerz = .Nachtabschaltung_Stunden
                    Tnacht.April = .Nachtabschaltung_Stunden
                    Tnacht.Mai = .Nachtabschaltung_Stunden
                    Tnacht.Juni = .Nachtabschaltung_Stunden
                    Tnacht.Juli = .Nachtabschaltung_Stunden
                    Tnacht.August = .Nachtabschaltung_Stunden
                    Tnacht.September = .Nachtabschaltung_Stunden
                    Tnacht.Oktober = .Nachtabschaltung_Stunden
                    Tnacht.November = .Nachtabschaltung_Stunden
                    Tnacht.Dezember = .Nachtabschaltung_Stunden

                    'Monatsbezogener Eintragsfaktor Solar
                    Dim Solar As Single = 0

                    'Effektive Temperatur bei Beginn der Abschaltung
                    Dim Thetae_Eff_Nacht As New VarErgebnisse
                    ' The effective temperature at switch-off is the outside temperature moved
                    ' toward the inside temperature by f_sink. Example: Thetae 0 and Thetai 19
                    ' with f_sink 0.95 give 18.05. The same blending form is reused below for the
                    ' lowered, reheating and free-running temperatures.
                    Thetae_Eff_Nacht.Januar = Thetae.Januar + f_sink * (Thetai.Januar - Thetae.Januar)
                    Thetae_Eff_Nacht.Februar = Thetae.Februar + f_sink * (Thetai.Februar - Thetae.Februar)
                    Thetae_Eff_Nacht.Maerz = Thetae.Maerz + f_sink * (Thetai.Maerz - Thetae.Maerz)
                    Thetae_Eff_Nacht.April = Thetae.April + f_sink * (Thetai.April - Thetae.April)
                    Thetae_Eff_Nacht.Mai = Thetae.Mai + f_sink * (Thetai.Mai - Thetae.Mai)
                    Thetae_Eff_Nacht.Juni = Thetae.Juni + f_sink * (Thetai.Juni - Thetae.Juni)
                    Thetae_Eff_Nacht.Juli = Thetae.Juli + f_sink * (Thetai.Juli - Thetae.Juli)
                    Thetae_Eff_Nacht.August = Thetae.August + f_sink * (Thetai.August - Thetae.August)
                    Thetae_Eff_Nacht.September = Thetae.September + f_sink * (Thetai.September - Thetae.September)
                    Thetae_Eff_Nacht.Oktober = Thetae.Oktober + f_sink * (Thetai.Oktober - Thetae.Oktober)
                    Thetae_Eff_Nacht.November = Thetae.November + f_sink * (Thetai.November - Thetae.November)
                    Thetae_Eff_Nacht.Dezember = Thetae.Dezember + f_sink * (Thetai.Dezember - Thetae.Dezember)

                    'Effektive Temperatur bei abgesenkter Innentemperatur
                    Dim Thetae_Eff_Absenkung As New VarErgebnisse
                    Thetae_Eff_Absenkung.Januar = Thetae.Januar + f_sink * (Thetai_Absenkung.Januar - Thetae.Januar)
                    Thetae_Eff_Absenkung.Februar = Thetae.Februar + f_sink * (Thetai_Absenkung.Februar - Thetae.Februar)
                    Thetae_Eff_Absenkung.Maerz = Thetae.Maerz + f_sink * (Thetai_Absenkung.Maerz - Thetae.Maerz)
                    Thetae_Eff_Absenkung.April = Thetae.April + f_sink * (Thetai_Absenkung.April - Thetae.April)
                    Thetae_Eff_Absenkung.Mai = Thetae.Mai + f_sink * (Thetai_Absenkung.Mai - Thetae.Mai)
                    Thetae_Eff_Absenkung.Juni = Thetae.Juni + f_sink * (Thetai_Absenkung.Juni - Thetae.Juni)
                    Thetae_Eff_Absenkung.Juli = Thetae.Juli + f_sink * (Thetai_Absenkung.Juli - Thetae.Juli)
                    Thetae_Eff_Absenkung.August = Thetae.August + f_sink * (Thetai_Absenkung.August - Thetae.August)
                    Thetae_Eff_Absenkung.September = Thetae.September + f_sink * (Thetai_Absenkung.September - Thetae.September)
                    Thetae_Eff_Absenkung.Oktober = Thetae.Oktober + f_sink * (Thetai_Absenkung.Oktober - Thetae.Oktober)
                    Thetae_Eff_Absenkung.November = Thetae.November + f_sink * (Thetai_Absenkung.November - Thetae.November)
                    Thetae_Eff_Absenkung.Dezember = Thetae.Dezember + f_sink * (Thetai_Absenkung.Dezember - Thetae.Dezember)

                    'Temperatur beim Wiederaufheizen
                    Dim Theta_Aufheiz As New VarErgebnisse
                    ' The reheating temperature is the outside temperature plus the reheating
                    ' power divided by the total conductance. Phi_Heiz_Max is one value for all
                    ' months: 1.5 times the opaque and window conductances plus the term built
                    ' from MBV.Luftvolumen and Bruttovolumen, all times 31. With that term at
                    ' zero, the example gives 1.5 * 250 * 31 = 11625, and 11625 / 350 ≈ 33.2 above
                    ' Thetae.
                    Theta_Aufheiz.Januar = Thetae.Januar + (Phi_Heiz_Max + Phi_Zusatz.Januar) / SummeHVUBHFXUA
                    Theta_Aufheiz.Februar = Thetae.Februar + (Phi_Heiz_Max + Phi_Zusatz.Februar) / SummeHVUBHFXUA
                    Theta_Aufheiz.Maerz = Thetae.Maerz + (Phi_Heiz_Max + Phi_Zusatz.Maerz) / SummeHVUBHFXUA
                    Theta_Aufheiz.April = Thetae.April + (Phi_Heiz_Max + Phi_Zusatz.April) / SummeHVUBHFXUA
                    Theta_Aufheiz.Mai = Thetae.Mai + (Phi_Heiz_Max + Phi_Zusatz.Mai) / SummeHVUBHFXUA
                    Theta_Aufheiz.Juni = Thetae.Juni + (Phi_Heiz_Max + Phi_Zusatz.Juni) / SummeHVUBHFXUA
                    Theta_Aufheiz.Juli = Thetae.Juli + (Phi_Heiz_Max + Phi_Zusatz.Juli) / SummeHVUBHFXUA
                    Theta_Aufheiz.August = Thetae.August + (Phi_Heiz_Max + Phi_Zusatz.August) / SummeHVUBHFXUA
                    Theta_Aufheiz.September = Thetae.September + (Phi_Heiz_Max + Phi_Zusatz.September) / SummeHVUBHFXUA
                    Theta_Aufheiz.Oktober = Thetae.Oktober + (Phi_Heiz_Max + Phi_Zusatz.Oktober) / SummeHVUBHFXUA
                    Theta_Aufheiz.November = Thetae.November + (Phi_Heiz_Max + Phi_Zusatz.November) / SummeHVUBHFXUA
                    Theta_Aufheiz.Dezember = Thetae.Dezember + (Phi_Heiz_Max + Phi_Zusatz.Dezember) / SummeHVUBHFXUA

                    ' This blends the reheating temperature with f_sink, giving 0 + 0.95 * 33.2 ≈
                    ' 31.5 in the example. It feeds both the reheating duration and
                    ' Thetam_Ende_Aufheiz.
                    Dim Thetae_Eff_Aufheiz As New VarErgebnisse
                    Thetae_Eff_Aufheiz.Januar = Thetae.Januar + f_sink * (Theta_Aufheiz.Januar - Thetae.Januar)
                    Thetae_Eff_Aufheiz.Februar = Thetae.Februar + f_sink * (Theta_Aufheiz.Februar - Thetae.Februar)
                    Thetae_Eff_Aufheiz.Maerz = Thetae.Maerz + f_sink * (Theta_Aufheiz.Maerz - Thetae.Maerz)
                    Thetae_Eff_Aufheiz.April = Thetae.April + f_sink * (Theta_Aufheiz.April - Thetae.April)
                    Thetae_Eff_Aufheiz.Mai = Thetae.Mai + f_sink * (Theta_Aufheiz.Mai - Thetae.Mai)
                    Thetae_Eff_Aufheiz.Juni = Thetae.Juni + f_sink * (Theta_Aufheiz.Juni - Thetae.Juni)
                    Thetae_Eff_Aufheiz.Juli = Thetae.Juli + f_sink * (Theta_Aufheiz.Juli - Thetae.Juli)
                    Thetae_Eff_Aufheiz.August = Thetae.August + f_sink * (Theta_Aufheiz.August - Thetae.August)
                    Thetae_Eff_Aufheiz.September = Thetae.September + f_sink * (Theta_Aufheiz.September - Thetae.September)
                    Thetae_Eff_Aufheiz.Oktober = Thetae.Oktober + f_sink * (Theta_Aufheiz.Oktober - Thetae.Oktober)
                    Thetae_Eff_Aufheiz.November = Thetae.November + f_sink * (Theta_Aufheiz.November - Thetae.November)
                    Thetae_Eff_Aufheiz.Dezember = Thetae.Dezember + f_sink * (Theta_Aufheiz.Dezember - Thetae.Dezember)

                    'Temperatur ohne Heizung
                    Dim Theta_Frei As New VarErgebnisse
                    ' The free-running temperature is the outside temperature plus Solar over the
                    ' total conductance. Since Solar is 0, Theta_Frei equals Thetae in every
                    ' month.
                    Theta_Frei.Januar = Thetae.Januar + Solar / SummeHVUBHFXUA
                    Theta_Frei.Februar = Thetae.Februar + Solar / SummeHVUBHFXUA
                    Theta_Frei.Maerz = Thetae.Maerz + Solar / SummeHVUBHFXUA
                    Theta_Frei.April = Thetae.April + Solar / SummeHVUBHFXUA
                    Theta_Frei.Mai = Thetae.Mai + Solar / SummeHVUBHFXUA
                    Theta_Frei.Juni = Thetae.Juni + Solar / SummeHVUBHFXUA
                    Theta_Frei.Juli = Thetae.Juli + Solar / SummeHVUBHFXUA
                    Theta_Frei.August = Thetae.August + Solar / SummeHVUBHFXUA
                    Theta_Frei.September = Thetae.September + Solar / SummeHVUBHFXUA
                    Theta_Frei.Oktober = Thetae.Oktober + Solar / SummeHVUBHFXUA
                    Theta_Frei.November = Thetae.November + Solar / SummeHVUBHFXUA
                    Theta_Frei.Dezember = Thetae.Dezember + Solar / SummeHVUBHFXUA

                    ' This blends Theta_Frei with f_sink, so while Solar is 0 it also equals
                    ' Thetae and the off period decays toward the outside temperature. A nonzero
                    ' Solar would raise Theta_Frei by Solar / SummeHVUBHFXUA and this value by
                    ' f_sink times that offset.
                    Dim Thetae_Eff_Frei As New VarErgebnisse
                    Thetae_Eff_Frei.Januar = Thetae.Januar + f_sink * (Theta_Frei.Januar - Thetae.Januar)
                    Thetae_Eff_Frei.Februar = Thetae.Februar + f_sink * (Theta_Frei.Februar - Thetae.Februar)
                    Thetae_Eff_Frei.Maerz = Thetae.Maerz + f_sink * (Theta_Frei.Maerz - Thetae.Maerz)
                    Thetae_Eff_Frei.April = Thetae.April + f_sink * (Theta_Frei.April - Thetae.April)
                    Thetae_Eff_Frei.Mai = Thetae.Mai + f_sink * (Theta_Frei.Mai - Thetae.Mai)
                    Thetae_Eff_Frei.Juni = Thetae.Juni + f_sink * (Theta_Frei.Juni - Thetae.Juni)
                    Thetae_Eff_Frei.Juli = Thetae.Juli + f_sink * (Theta_Frei.Juli - Thetae.Juli)
                    Thetae_Eff_Frei.August = Thetae.August + f_sink * (Theta_Frei.August - Thetae.August)
                    Thetae_Eff_Frei.September = Thetae.September + f_sink * (Theta_Frei.September - Thetae.September)
                    Thetae_Eff_Frei.Oktober = Thetae.Oktober + f_sink * (Theta_Frei.Oktober - Thetae.Oktober)
                    Thetae_Eff_Frei.November = Thetae.November + f_sink * (Theta_Frei.November - Thetae.November)
                    Thetae_Eff_Frei.Dezember = Thetae.Dezember + f_sink * (Theta_Frei.Dezember - Thetae.Dezember)

                    'Temperatur am Ende der Abschaltung
                    Dim Theta_Ende_Absch As New VarErgebnisse
                    ' The temperature at the end of the off period decays exponentially from the
                    ' switch-off state toward the free-running state over
                    ' Nachtabschaltung_Stunden, with time constant Tau. Example: exp(-7 / 25.3) ≈
                    ' 0.758, so 0 + 0.964 * (18.05 - 0) * 0.758 ≈ 13.19. Longer off periods or a
                    ' smaller Tau bring the value closer to Theta_Frei.
                    Theta_Ende_Absch.Januar = Theta_Frei.Januar + f_source * (Thetae_Eff_Nacht.Januar - Thetae_Eff_Frei.Januar) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.Februar = Theta_Frei.Februar + f_source * (Thetae_Eff_Nacht.Februar - Thetae_Eff_Frei.Februar) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.Maerz = Theta_Frei.Maerz + f_source * (Thetae_Eff_Nacht.Maerz - Thetae_Eff_Frei.Maerz) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.April = Theta_Frei.April + f_source * (Thetae_Eff_Nacht.April - Thetae_Eff_Frei.April) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.Mai = Theta_Frei.Mai + f_source * (Thetae_Eff_Nacht.Mai - Thetae_Eff_Frei.Mai) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.Juni = Theta_Frei.Juni + f_source * (Thetae_Eff_Nacht.Juni - Thetae_Eff_Frei.Juni) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.Juli = Theta_Frei.Juli + f_source * (Thetae_Eff_Nacht.Juli - Thetae_Eff_Frei.Juli) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.August = Theta_Frei.August + f_source * (Thetae_Eff_Nacht.August - Thetae_Eff_Frei.August) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.September = Theta_Frei.September + f_source * (Thetae_Eff_Nacht.September - Thetae_Eff_Frei.September) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.Oktober = Theta_Frei.Oktober + f_source * (Thetae_Eff_Nacht.Oktober - Thetae_Eff_Frei.Oktober) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.November = Theta_Frei.November + f_source * (Thetae_Eff_Nacht.November - Thetae_Eff_Frei.November) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))
                    Theta_Ende_Absch.Dezember = Theta_Frei.Dezember + f_source * (Thetae_Eff_Nacht.Dezember - Thetae_Eff_Frei.Dezember) * Exp(-(.Nachtabschaltung_Stunden / Zeitkonstante_Tau))

                    ' Dividing by f_source cancels the factor applied in Theta_Ende_Absch, so this
                    ' equals Thetae_Eff_Frei plus (Thetae_Eff_Nacht - Thetae_Eff_Frei) times the
                    ' exponential. In the example that is 18.05 * 0.758 ≈ 13.68.
                    Dim Thetam_Ende_Absch As New VarErgebnisse
                    Thetam_Ende_Absch.Januar = Thetae_Eff_Frei.Januar + (Theta_Ende_Absch.Januar - Theta_Frei.Januar) / f_source
                    Thetam_Ende_Absch.Februar = Thetae_Eff_Frei.Februar + (Theta_Ende_Absch.Februar - Theta_Frei.Februar) / f_source
                    Thetam_Ende_Absch.Maerz = Thetae_Eff_Frei.Maerz + (Theta_Ende_Absch.Maerz - Theta_Frei.Maerz) / f_source
                    Thetam_Ende_Absch.April = Thetae_Eff_Frei.April + (Theta_Ende_Absch.April - Theta_Frei.April) / f_source
                    Thetam_Ende_Absch.Mai = Thetae_Eff_Frei.Mai + (Theta_Ende_Absch.Mai - Theta_Frei.Mai) / f_source
                    Thetam_Ende_Absch.Juni = Thetae_Eff_Frei.Juni + (Theta_Ende_Absch.Juni - Theta_Frei.Juni) / f_source
                    Thetam_Ende_Absch.Juli = Thetae_Eff_Frei.Juli + (Theta_Ende_Absch.Juli - Theta_Frei.Juli) / f_source
                    Thetam_Ende_Absch.August = Thetae_Eff_Frei.August + (Theta_Ende_Absch.August - Theta_Frei.August) / f_source
                    Thetam_Ende_Absch.September = Thetae_Eff_Frei.September + (Theta_Ende_Absch.September - Theta_Frei.September) / f_source
                    Thetam_Ende_Absch.Oktober = Thetae_Eff_Frei.Oktober + (Theta_Ende_Absch.Oktober - Theta_Frei.Oktober) / f_source
                    Thetam_Ende_Absch.November = Thetae_Eff_Frei.November + (Theta_Ende_Absch.November - Theta_Frei.November) / f_source
                    Thetam_Ende_Absch.Dezember = Thetae_Eff_Frei.Dezember + (Theta_Ende_Absch.Dezember - Theta_Frei.Dezember) / f_source

                    ' Thetam_Ende is a plain copy of Thetam_Ende_Absch. In the demand formula the
                    ' minus Thetam_Ende_Absch and plus Thetam_Ende terms therefore cancel, and the
                    ' storage bracket reduces to Thetae_Eff_Nacht minus Thetam_Ende_Aufheiz.
                    Dim Thetam_Ende As New VarErgebnisse
                    Thetam_Ende.Januar = Thetam_Ende_Absch.Januar
                    Thetam_Ende.Februar = Thetam_Ende_Absch.Februar
                    Thetam_Ende.Maerz = Thetam_Ende_Absch.Maerz
                    Thetam_Ende.April = Thetam_Ende_Absch.April
                    Thetam_Ende.Mai = Thetam_Ende_Absch.Mai
                    Thetam_Ende.Juni = Thetam_Ende_Absch.Juni
                    Thetam_Ende.Juli = Thetam_Ende_Absch.Juli
                    Thetam_Ende.August = Thetam_Ende_Absch.August
                    Thetam_Ende.September = Thetam_Ende_Absch.September
                    Thetam_Ende.Oktober = Thetam_Ende_Absch.Oktober
                    Thetam_Ende.November = Thetam_Ende_Absch.November
                    Thetam_Ende.Dezember = Thetam_Ende_Absch.Dezember

                    'Dauer des Wiederaufheizens
                    Dim Taufheiz As New VarErgebnisse
                    ' The reheating duration is Tau times the natural logarithm (Log from the
                    ' System.Math import) of f_source * (Thetae_Eff_Aufheiz - Thetam_Ende) divided
                    ' by (Theta_Aufheiz - Thetai). Example: 0.964 * (31.5 - 13.68) ≈ 17.2 over
                    ' 33.2 - 19 = 14.2 gives 25.3 * ln(1.21) ≈ 4.9 hours.
                    Taufheiz.Januar = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Januar - Thetam_Ende.Januar) / (Theta_Aufheiz.Januar - Thetai.Januar))
                    ' A ratio below 1 gives a negative logarithm. The duration is then set to 0,
                    ' which removes the reheating term from the demand and keeps
                    ' Thetam_Ende_Aufheiz at Thetam_Ende. The same clamp follows each month.
                    If Taufheiz.Januar < 0 Then
                        Taufheiz.Januar = 0
                    End If
                    Taufheiz.Februar = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Februar - Thetam_Ende.Februar) / (Theta_Aufheiz.Februar - Thetai.Februar))
                    If Taufheiz.Februar < 0 Then
                        Taufheiz.Februar = 0
                    End If
                    Taufheiz.Maerz = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Maerz - Thetam_Ende.Maerz) / (Theta_Aufheiz.Maerz - Thetai.Maerz))
                    If Taufheiz.Maerz < 0 Then
                        Taufheiz.Maerz = 0
                    End If
                    Taufheiz.April = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.April - Thetam_Ende.April) / (Theta_Aufheiz.April - Thetai.April))
                    If Taufheiz.April < 0 Then
                        Taufheiz.April = 0
                    End If
                    Taufheiz.Mai = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Mai - Thetam_Ende.Mai) / (Theta_Aufheiz.Mai - Thetai.Mai))
                    If Taufheiz.Mai < 0 Then
                        Taufheiz.Mai = 0
                    End If
                    Taufheiz.Juni = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Juni - Thetam_Ende.Juni) / (Theta_Aufheiz.Juni - Thetai.Juni))
                    If Taufheiz.Juni < 0 Then
                        Taufheiz.Juni = 0
                    End If
                    Taufheiz.Juli = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Juli - Thetam_Ende.Juli) / (Theta_Aufheiz.Juli - Thetai.Juli))
                    If Taufheiz.Juli < 0 Then
                        Taufheiz.Juli = 0
                    End If
                    Taufheiz.August = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.August - Thetam_Ende.August) / (Theta_Aufheiz.August - Thetai.August))
                    If Taufheiz.August < 0 Then
                        Taufheiz.August = 0
                    End If
                    Taufheiz.September = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.September - Thetam_Ende.September) / (Theta_Aufheiz.September - Thetai.September))
                    If Taufheiz.September < 0 Then
                        Taufheiz.September = 0
                    End If
                    Taufheiz.Oktober = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Oktober - Thetam_Ende.Oktober) / (Theta_Aufheiz.Oktober - Thetai.Oktober))
                    If Taufheiz.Oktober < 0 Then
                        Taufheiz.Oktober = 0
                    End If
                    Taufheiz.November = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.November - Thetam_Ende.November) / (Theta_Aufheiz.November - Thetai.November))
                    If Taufheiz.November < 0 Then
                        Taufheiz.November = 0
                    End If
                    Taufheiz.Dezember = Zeitkonstante_Tau * Log(f_source * (Thetae_Eff_Aufheiz.Dezember - Thetam_Ende.Dezember) / (Theta_Aufheiz.Dezember - Thetai.Dezember))
                    If Taufheiz.Dezember < 0 Then
                        Taufheiz.Dezember = 0
                    End If

                    'Dauer der abgesenkten Innentemperatur
                    Dim Tabsenkung As New VarErgebnisse
                    ' With every month at 0, the lowered-temperature phase has no length and its
                    ' term drops out of the monthly demand.
                    Tabsenkung.Januar = 0
                    Tabsenkung.Februar = 0
                    Tabsenkung.Maerz = 0
                    Tabsenkung.April = 0
                    Tabsenkung.Mai = 0
                    Tabsenkung.Juni = 0
                    Tabsenkung.Juli = 0
                    Tabsenkung.August = 0
                    Tabsenkung.September = 0
                    Tabsenkung.Oktober = 0
                    Tabsenkung.November = 0
                    Tabsenkung.Dezember = 0

                    ' This starts as a copy of Thetam_Ende, so a month without reheating keeps the
                    ' storage bracket at Thetae_Eff_Nacht minus Thetam_Ende. The next block
                    ' replaces the value only where Taufheiz is positive.
                    Dim Thetam_Ende_Aufheiz As New VarErgebnisse
                    Thetam_Ende_Aufheiz.Januar = Thetam_Ende.Januar
                    Thetam_Ende_Aufheiz.Februar = Thetam_Ende.Februar
                    Thetam_Ende_Aufheiz.Maerz = Thetam_Ende.Maerz
                    Thetam_Ende_Aufheiz.April = Thetam_Ende.April
                    Thetam_Ende_Aufheiz.Mai = Thetam_Ende.Mai
                    Thetam_Ende_Aufheiz.Juni = Thetam_Ende.Juni
                    Thetam_Ende_Aufheiz.Juli = Thetam_Ende.Juli
                    Thetam_Ende_Aufheiz.August = Thetam_Ende.August
                    Thetam_Ende_Aufheiz.September = Thetam_Ende.September
                    Thetam_Ende_Aufheiz.Oktober = Thetam_Ende.Oktober
                    Thetam_Ende_Aufheiz.November = Thetam_Ende.November
                    Thetam_Ende_Aufheiz.Dezember = Thetam_Ende.Dezember

                    ' With a reheating phase, the end value is Thetae_Eff_Aufheiz plus (Thetai -
                    ' Theta_Aufheiz) / f_source, for example 31.5 + (19 - 33.2) / 0.964 ≈ 16.8.
                    ' This block must run after the Taufheiz clamps, because a clamped zero skips
                    ' the assignment.
                    If Taufheiz.Januar > 0 Then Thetam_Ende_Aufheiz.Januar = Thetae_Eff_Aufheiz.Januar + (Thetai.Januar - Theta_Aufheiz.Januar) / f_source
                    If Taufheiz.Februar > 0 Then Thetam_Ende_Aufheiz.Februar = Thetae_Eff_Aufheiz.Februar + (Thetai.Februar - Theta_Aufheiz.Februar) / f_source
                    If Taufheiz.Maerz > 0 Then Thetam_Ende_Aufheiz.Maerz = Thetae_Eff_Aufheiz.Maerz + (Thetai.Maerz - Theta_Aufheiz.Maerz) / f_source
                    If Taufheiz.April > 0 Then Thetam_Ende_Aufheiz.April = Thetae_Eff_Aufheiz.April + (Thetai.April - Theta_Aufheiz.April) / f_source
                    If Taufheiz.Mai > 0 Then Thetam_Ende_Aufheiz.Mai = Thetae_Eff_Aufheiz.Mai + (Thetai.Mai - Theta_Aufheiz.Mai) / f_source
                    If Taufheiz.Juni > 0 Then Thetam_Ende_Aufheiz.Juni = Thetae_Eff_Aufheiz.Juni + (Thetai.Juni - Theta_Aufheiz.Juni) / f_source
                    If Taufheiz.Juli > 0 Then Thetam_Ende_Aufheiz.Juli = Thetae_Eff_Aufheiz.Juli + (Thetai.Juli - Theta_Aufheiz.Juli) / f_source
                    If Taufheiz.August > 0 Then Thetam_Ende_Aufheiz.August = Thetae_Eff_Aufheiz.August + (Thetai.August - Theta_Aufheiz.August) / f_source
                    If Taufheiz.September > 0 Then Thetam_Ende_Aufheiz.September = Thetae_Eff_Aufheiz.September + (Thetai.September - Theta_Aufheiz.September) / f_source
                    If Taufheiz.Oktober > 0 Then Thetam_Ende_Aufheiz.Oktober = Thetae_Eff_Aufheiz.Oktober + (Thetai.Oktober - Theta_Aufheiz.Oktober) / f_source
                    If Taufheiz.November > 0 Then Thetam_Ende_Aufheiz.November = Thetae_Eff_Aufheiz.November + (Thetai.November - Theta_Aufheiz.November) / f_source
                    If Taufheiz.Dezember > 0 Then Thetam_Ende_Aufheiz.Dezember = Thetae_Eff_Aufheiz.Dezember + (Thetai.Dezember - Theta_Aufheiz.Dezember) / f_source

                    'Monatsbezogener Wärmebedarf
                    Ergebnisse_Nachtabschaltung.Januar = (SummeHVUBHFXUA * ((Thetai.Januar - Theta_Frei.Januar) * Tnacht.Januar + _
                                                           (Thetai.Januar - Thetai_Absenkung.Januar) * Tabsenkung.Januar + _
                                                           (Thetai.Januar - Theta_Aufheiz.Januar) * Taufheiz.Januar) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Januar - Thetam_Ende_Absch.Januar + Thetam_Ende.Januar - Thetam_Ende_Aufheiz.Januar)) * _
                                                            Anzahl_Tage.Januar / 1000

                    ' Each month's demand, built like the January statement above, is the total
                    ' conductance times the hour-weighted temperature differences of the off,
                    ' lowered and reheating phases. From that, the capacity times f_sink times the
                    ' change of the stored temperature is subtracted, then the result is
                    ' multiplied by the days and divided by 1000. Example with 31 days: 350 * (19
                    ' * 7 + (19 - 33.2) * 4.9) ≈ 22200, minus 9000 * 0.95 * (18.05 - 16.8) ≈
                    ' 10700, gives about 11500, and 11500 * 31 / 1000 ≈ 357.
                    Ergebnisse_Nachtabschaltung.Februar = (SummeHVUBHFXUA * ((Thetai.Februar - Theta_Frei.Februar) * Tnacht.Februar + _
                                                           (Thetai.Februar - Thetai_Absenkung.Februar) * Tabsenkung.Februar + _
                                                           (Thetai.Februar - Theta_Aufheiz.Februar) * Taufheiz.Februar) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Februar - Thetam_Ende_Absch.Februar + Thetam_Ende.Februar - Thetam_Ende_Aufheiz.Februar)) * _
                                                            Anzahl_Tage.Februar / 1000

                    ' The remaining months repeat the same expression with their own month fields,
                    ' so all twelve must change together.
                    Ergebnisse_Nachtabschaltung.Maerz = (SummeHVUBHFXUA * ((Thetai.Maerz - Theta_Frei.Maerz) * Tnacht.Maerz + _
                                                           (Thetai.Maerz - Thetai_Absenkung.Maerz) * Tabsenkung.Maerz + _
                                                           (Thetai.Maerz - Theta_Aufheiz.Maerz) * Taufheiz.Maerz) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Maerz - Thetam_Ende_Absch.Maerz + Thetam_Ende.Maerz - Thetam_Ende_Aufheiz.Maerz)) * _
                                                            Anzahl_Tage.Maerz / 1000

                    Ergebnisse_Nachtabschaltung.April = (SummeHVUBHFXUA * ((Thetai.April - Theta_Frei.April) * Tnacht.April + _
                                                           (Thetai.April - Thetai_Absenkung.April) * Tabsenkung.April + _
                                                           (Thetai.April - Theta_Aufheiz.April) * Taufheiz.April) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.April - Thetam_Ende_Absch.April + Thetam_Ende.April - Thetam_Ende_Aufheiz.April)) * _
                                                            Anzahl_Tage.April / 1000

                    Ergebnisse_Nachtabschaltung.Mai = (SummeHVUBHFXUA * ((Thetai.Mai - Theta_Frei.Mai) * Tnacht.Mai + _
                                                           (Thetai.Mai - Thetai_Absenkung.Mai) * Tabsenkung.Mai + _
                                                           (Thetai.Mai - Theta_Aufheiz.Mai) * Taufheiz.Mai) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Mai - Thetam_Ende_Absch.Mai + Thetam_Ende.Mai - Thetam_Ende_Aufheiz.Mai)) * _
                                                            Anzahl_Tage.Mai / 1000

                    Ergebnisse_Nachtabschaltung.Juni = (SummeHVUBHFXUA * ((Thetai.Juni - Theta_Frei.Juni) * Tnacht.Juni + _
                                                           (Thetai.Juni - Thetai_Absenkung.Juni) * Tabsenkung.Juni + _
                                                           (Thetai.Juni - Theta_Aufheiz.Juni) * Taufheiz.Juni) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Juni - Thetam_Ende_Absch.Juni + Thetam_Ende.Juni - Thetam_Ende_Aufheiz.Juni)) * _
                                                            Anzahl_Tage.Juni / 1000

                    Ergebnisse_Nachtabschaltung.Juli = (SummeHVUBHFXUA * ((Thetai.Juli - Theta_Frei.Juli) * Tnacht.Juli + _
                                                           (Thetai.Juli - Thetai_Absenkung.Juli) * Tabsenkung.Juli + _
                                                           (Thetai.Juli - Theta_Aufheiz.Juli) * Taufheiz.Juli) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Juli - Thetam_Ende_Absch.Juli + Thetam_Ende.Juli - Thetam_Ende_Aufheiz.Juli)) * _
                                                            Anzahl_Tage.Juli / 1000

                    Ergebnisse_Nachtabschaltung.August = (SummeHVUBHFXUA * ((Thetai.August - Theta_Frei.August) * Tnacht.August + _
                                                           (Thetai.August - Thetai_Absenkung.August) * Tabsenkung.August + _
                                                           (Thetai.August - Theta_Aufheiz.August) * Taufheiz.August) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.August - Thetam_Ende_Absch.August + Thetam_Ende.August - Thetam_Ende_Aufheiz.August)) * _
                                                            Anzahl_Tage.August / 1000

                    Ergebnisse_Nachtabschaltung.September = (SummeHVUBHFXUA * ((Thetai.September - Theta_Frei.September) * Tnacht.September + _
                                                           (Thetai.September - Thetai_Absenkung.September) * Tabsenkung.September + _
                                                           (Thetai.September - Theta_Aufheiz.September) * Taufheiz.September) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.September - Thetam_Ende_Absch.September + Thetam_Ende.September - Thetam_Ende_Aufheiz.September)) * _
                                                            Anzahl_Tage.September / 1000

                    Ergebnisse_Nachtabschaltung.Oktober = (SummeHVUBHFXUA * ((Thetai.Oktober - Theta_Frei.Oktober) * Tnacht.Oktober + _
                                                           (Thetai.Oktober - Thetai_Absenkung.Oktober) * Tabsenkung.Oktober + _
                                                           (Thetai.Oktober - Theta_Aufheiz.Oktober) * Taufheiz.Oktober) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Oktober - Thetam_Ende_Absch.Oktober + Thetam_Ende.Oktober - Thetam_Ende_Aufheiz.Oktober)) * _
                                                            Anzahl_Tage.Oktober / 1000

                    Ergebnisse_Nachtabschaltung.November = (SummeHVUBHFXUA * ((Thetai.November - Theta_Frei.November) * Tnacht.November + _
                                                           (Thetai.November - Thetai_Absenkung.November) * Tabsenkung.November + _
                                                           (Thetai.November - Theta_Aufheiz.November) * Taufheiz.November) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.November - Thetam_Ende_Absch.November + Thetam_Ende.November - Thetam_Ende_Aufheiz.November)) * _
                                                            Anzahl_Tage.November / 1000

                    Ergebnisse_Nachtabschaltung.Dezember = (SummeHVUBHFXUA * ((Thetai.Dezember - Theta_Frei.Dezember) * Tnacht.Dezember + _
                                                           (Thetai.Dezember - Thetai_Absenkung.Dezember) * Tabsenkung.Dezember + _
                                                           (Thetai.Dezember - Theta_Aufheiz.Dezember) * Taufheiz.Dezember) - _
                                                            CWirk_Zeitraum * f_sink * _
                                                            (Thetae_Eff_Nacht.Dezember - Thetam_Ende_Absch.Dezember + Thetam_Ende.Dezember - Thetam_Ende_Aufheiz.Dezember)) * _
                                                            Anzahl_Tage.Dezember / 1000

                    ' Jahressumme adds only the twelve month fields and ignores the existing Jahr
                    ' field. Jahr is set here, before Negieren, from the monthly values as
                    ' calculated above.
                    Ergebnisse_Nachtabschaltung.Jahr = Jahressumme(Ergebnisse_Nachtabschaltung)
                    ' The value returned by Negieren replaces the whole result, so callers receive
                    ' Negieren's output for the months and for Jahr.
                    Ergebnisse_Nachtabschaltung = Negieren(Ergebnisse_Nachtabschaltung)

                End If

            End If
            '
        End With

        ' In the skipped branches this is still the Nullnummer(0) value, which has not passed
        ' through Negieren.
        Return Ergebnisse_Nachtabschaltung

    End Function

#End Region

#Region "Berechnung Eta Referenzgebaeude"

    'Berechnung des Ausnutzungsgrades Eta (C.14)
    Function Berechnung_Eta_Referenzgebaeude _
        (ByVal Gamma As Single, _
         ByVal Numerischer_Parameter As Single) As Single

        ' Eta starts at 0 and keeps that value when no branch matches, which happens only for a
        ' Gamma that fails every comparison, such as NaN.
        Dim Eta As Single

        ' A negative Gamma gives a utilisation factor of 0.
        If Gamma < 0 Then
            Eta = 0
        ElseIf Gamma = 1 Then
            ' At Gamma = 1 the general formula below would be 0 / 0, so the value a / (a + 1) is
            ' used instead; with Numerischer_Parameter 2 that is 2 / 3 ≈ 0.667.
            Eta = Numerischer_Parameter / (Numerischer_Parameter + 1)
        ElseIf (Gamma >= 0 And Gamma <= 1) Or Gamma > 1 Then
            ' This covers every remaining non-negative Gamma. With Numerischer_Parameter 2, Gamma
            ' 0.5 gives (1 - 0.25) / (1 - 0.125) ≈ 0.857 and Gamma 2 gives (1 - 4) / (1 - 8) ≈
            ' 0.429, so a larger Gamma lowers Eta. Gamma 0 gives 1 when the parameter is positive.
            Eta = (1 - Math.Pow((Gamma), Numerischer_Parameter)) / (1 - Math.Pow((Gamma), (Numerischer_Parameter + 1)))
        End If

        ' The result is returned by assigning to the function name.
        Berechnung_Eta_Referenzgebaeude = Eta

    End Function


#End Region

#Region "Berechnung Heizwärmebedarf Referenzgebäude"

    ''' <summary>
    ''' Computes heat demand as losses minus utilised gains, never below zero; Eta is typically the
    ''' value from Berechnung_Eta_Referenzgebaeude.
    ''' </summary>
    Function Berechnung_HWB_Referenzgebaeude(ByVal Verluste As Single, ByVal Gewinne As Single, ByVal Eta As Single) As Single

        Dim HWB_Ref As Single

        ' Example: Verluste 1000, Gewinne 800 and Eta 0.857 give 1000 - 685.6 = 314.4.
        HWB_Ref = Verluste - (Gewinne * Eta)
        ' When utilised gains exceed the losses, as with Verluste 500 in the same example, the
        ' demand is clamped to 0 instead of going negative.
        If HWB_Ref < 0 Then
            HWB_Ref = 0
        End If

        Berechnung_HWB_Referenzgebaeude = HWB_Ref

    End Function

#End Region

#Region "Funktionen"

    'Berechnung der Jahressumme
    Function Jahressumme(ByVal Wert As VarErgebnisse) As Single
        '
        Jahressumme = Wert.Januar + Wert.Februar + Wert.Maerz + Wert.April + _
                      Wert.Mai + Wert.Juni + Wert.Juli + Wert.August + _
                      Wert.September + Wert.Oktober + Wert.November + Wert.Dezember
        '
    End Function

    'Berechnung der Monatssumme
    Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse) As VarErgebnisse
        ' Each Addition overload adds its arguments field by field for all twelve months and for
        ' Jahr. The result is built in the function's implicit return value, so nothing is written
        ' back to the inputs.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz
        Addition.April = Wert_1.April + Wert_2.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli
        Addition.August = Wert_1.August + Wert_2.August
        Addition.September = Wert_1.September + Wert_2.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober
        Addition.November = Wert_1.November + Wert_2.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember
        ' Jahr is the sum of the inputs' Jahr fields, not a new sum of the months. It matches
        ' Jahressumme of the result only if each input's Jahr already equals the sum of its own
        ' months.
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr
    End Function

    'Berechnung der Monatssumme
    Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse) As VarErgebnisse
        ' The three-argument form follows the same pattern. Each overload returns a VarErgebnisse,
        ' so calls can be nested to add more than five inputs.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr
    End Function

    'Berechnung der Monatssumme
    Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse) As VarErgebnisse
        ' The four-argument form sums month by month exactly like the two-argument form.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr
    End Function

    'Berechnung der Monatssumme
    Function Addition(ByVal Wert_1 As VarErgebnisse, ByVal Wert_2 As VarErgebnisse, ByVal Wert_3 As VarErgebnisse, ByVal Wert_4 As VarErgebnisse, ByVal Wert_5 As VarErgebnisse) As VarErgebnisse
        ' The five-argument form is the largest overload. Its Jahr line below follows the same
        ' rule as the other overloads, adding the inputs' stored Jahr values.
        Addition.Januar = Wert_1.Januar + Wert_2.Januar + Wert_3.Januar + Wert_4.Januar + Wert_5.Januar
        Addition.Februar = Wert_1.Februar + Wert_2.Februar + Wert_3.Februar + Wert_4.Februar + Wert_5.Februar
        Addition.Maerz = Wert_1.Maerz + Wert_2.Maerz + Wert_3.Maerz + Wert_4.Maerz + Wert_5.Maerz
        Addition.April = Wert_1.April + Wert_2.April + Wert_3.April + Wert_4.April + Wert_5.April
        Addition.Mai = Wert_1.Mai + Wert_2.Mai + Wert_3.Mai + Wert_4.Mai + Wert_5.Mai
        Addition.Juni = Wert_1.Juni + Wert_2.Juni + Wert_3.Juni + Wert_4.Juni + Wert_5.Juni
        Addition.Juli = Wert_1.Juli + Wert_2.Juli + Wert_3.Juli + Wert_4.Juli + Wert_5.Juli
        Addition.August = Wert_1.August + Wert_2.August + Wert_3.August + Wert_4.August + Wert_5.August
        Addition.September = Wert_1.September + Wert_2.September + Wert_3.September + Wert_4.September + Wert_5.September
        Addition.Oktober = Wert_1.Oktober + Wert_2.Oktober + Wert_3.Oktober + Wert_4.Oktober + Wert_5.Oktober
        Addition.November = Wert_1.November + Wert_2.November + Wert_3.November + Wert_4.November + Wert_5.November
        Addition.Dezember = Wert_1.Dezember + Wert_2.Dezember + Wert_3.Dezember + Wert_4.Dezember + Wert_5.Dezember
        Addition.Jahr = Wert_1.Jahr + Wert_2.Jahr + Wert_3.Jahr + Wert_4.Jahr + Wert_5.Jahr
    End Function

#End Region

End Class
