' Runs the residential energy balance as a single zone, for both the actual building and the
' reference building. Each 2025 routine creates a DLL_18599 calculation object and passes it the
' shared constants. It then feeds the object module-level inputs, runs Berechnung(1) and
' Berechnung(2), copies the results into the global arrays at zone index 1 and writes the returned
' zone back to the global zone variable. Part 5 reads the hot-water results that part 8 writes,
' and part 8 reads the heating results that part 5 writes, so the order of calls decides which of
' them sees fresh values. The 2018 routine chains its own steps and seeds the reference zone from
' the actual zone.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Imports C1.Win.C1FlexGrid

Partial Module Modul_Berechnung_Wohnbau_18599
#Region "DIN V 18599:2025-05"

  ''' <summary>
  ''' Part 5 heating calculation for the actual building. Its inputs come from VB_Wohnbau_18599 and
  ''' from the hot-water results at (1, 0), which part 8 fills. If part 8 has not run yet, those
  ''' inputs are whatever the arrays held before.
  ''' </summary>
  Public Sub Berechnen_WB_18599_5_2025()

    ' Berechnung des zonenweisen Heizenergiebedarfes nach DIN V 18599-5 in der Fassung vom 2025-05 für natürliche Nutzungsrandbedingungen

    With New DLL_18599.Class_18599_5_2025 With {.Konstante = VB_Konstante}

      ' Clear runs before any input is assigned, so every property set below lands on a freshly
      ' reset object.
      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Wohnbau = True
      ' The single-zone flag goes together with the fixed zone index 1 that every global result
      ' array in this module uses.
      .DLL_Ein_Zonen_Modell = True
      .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
      .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
      .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
      .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
      .DLL_theta_e_min = VB_Konstante.Strahlungsintensitaet.Temperatur.Januar
      ' The hot-water inputs are read from the part 8 results slot (1, 0), which
      ' Berechnen_WB_18599_8_2025 overwrites at its end.
      .DLL_Q_w_b = VB_Zonen_Ergebnisse_Warmwasser(1, 0).q_w_b
      .DLL_Q_w_outg_max_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_Normal.Januar
      .DLL_Q_w_outg_max_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_WE.Januar
      ' Only element 0 of these array inputs is filled here, and the same holds for the generator
      ' operating times below.
      .DLL_t_w_100_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
      .DLL_t_w_100_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE
      .DLL_Q_h_sol_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
      .DLL_Q_h_sol_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE
      .DLL_Q_h_sol_aux_Nutz = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
      .DLL_Q_h_sol_aux_WE = VB_Zonen_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE
      .DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
      .DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal
      .DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
      .DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE
      .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
      .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr
      ' The zone object is handed over last. The calculation works on it, and it is read back
      ' after both passes.
      .DLL_Zone = VB_Wohnbau_18599

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      ' Results are collected only after the second pass, so the stored values include both the
      ' Normal and the WE outcomes.
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
      ' The heating inputs of element 0 and the zone results are copied first. Then the global
      ' zone is replaced, so later steps such as part 8 read the zone state this calculation left
      ' behind.
      VB_Zonen_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599 = .DLL_Zone

    End With

  End Sub

  ''' <summary>
  ''' Reference-building version of the part 5 run. It differs by the reference flag, the fixed
  ''' factor and its use of the reference globals for zone and hot-water inputs.
  ''' </summary>
  Public Sub Berechnen_WB_18599_5_2025_Referenzgebaeude()

    ' Berechnung des zonenweisen Heizenergiebedarfes nach DIN V 18599-5 in der Fassung vom 2025-05 für natürliche Nutzungsrandbedingungen

    With New DLL_18599.Class_18599_5_2025 With {.Konstante = VB_Konstante}

      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Referenzgebaeude = True
      ' The fixed value 0.75 is set only in the reference runs of parts 5 and 8. The part 6 and
      ' climate reference runs do not pass it.
      .DLL_Referenzgebaeude_Primaerenergiefaktor = 0.75
      .DLL_Wohnbau = True
      .DLL_Ein_Zonen_Modell = True
      .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Anlass_der_Berechnung
      .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
      .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
      .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE
      .DLL_theta_e_min = VB_Konstante.Strahlungsintensitaet.Temperatur.Januar
      ' Reads the reference hot-water results, so Berechnen_WB_18599_8_2025_Referenzgebaeude has
      ' to run first for these to be current.
      .DLL_Q_w_b = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).q_w_b
      .DLL_Q_w_outg_max_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_Normal.Januar
      .DLL_Q_w_outg_max_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_outg_mit_Solarabzug_WE.Januar
      .DLL_t_w_100_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_Normal
      .DLL_t_w_100_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_Pn_day_WE
      .DLL_Q_h_sol_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_Normal
      .DLL_Q_h_sol_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_WE
      .DLL_Q_h_sol_aux_Nutz = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_Normal
      .DLL_Q_h_sol_aux_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_h_sol_aux_WE
      .DLL_t_w_gen_op_sng_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_Normal
      .DLL_t_w_gen_op_combi_Nutz(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_Normal
      .DLL_t_w_gen_op_sng_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_sng_WE
      .DLL_t_w_gen_op_combi_WE(0) = VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).t_w_gen_op_combi_WE
      ' The profile numbers come from the actual zone, not the reference zone, so both buildings
      ' are calculated with the same usage profiles.
      .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
      .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr
      .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Referenzgebaeude_Eingaben_Heizung(1, 0) = .DLL_Zone.Heizung(0)
      ' Results go to the reference arrays, and the reference zone global is replaced, leaving the
      ' actual-building globals untouched.
      VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

    End With

  End Sub

  ''' <summary>
  ''' Part 6 ventilation calculation. It needs only the zone and the two profile numbers, and it
  ''' stores its results in one-dimensional arrays at index 1 instead of (1, 0).
  ''' </summary>
  Public Sub Berechnen_WB_18599_6_2025()

    ' Berechnung des zonenweisen Luftwechselwärmebedarfes nach DIN V 18599-6 in der Fassung vom 2025-05 für natürliche Nutzungsrandbedingungen

    With New DLL_18599.Class_18599_6_2025 With {.Konstante = VB_Konstante}

      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Wohnbau = True
      ' The zone is passed before the profile numbers here, while part 5 passes it last.
      .DLL_Zone = VB_Wohnbau_18599
      .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
      .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Eingaben_Wohnungslueftung(1) = .DLL_Zone.Wohnungslueftung
      ' The ventilation inputs are taken from the returned zone before the global zone is
      ' overwritten with it.
      VB_Zonen_Ergebnisse_Wohnungslueftung(1) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599 = .DLL_Zone

    End With

  End Sub

  ''' <summary>
  ''' Reference version of part 6. It sets the reference flag but neither the single-zone flag nor
  ''' the 0.75 factor.
  ''' </summary>
  Public Sub Berechnen_WB_18599_6_2025_Referenzgebaeude()

    ' Berechnung des zonenweisen Luftwechselwärmebedarfes nach DIN V 18599-6 in der Fassung vom 2025-05 für natürliche Nutzungsrandbedingungen

    With New DLL_18599.Class_18599_6_2025 With {.Konstante = VB_Konstante}

      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Referenzgebaeude = True
      .DLL_Wohnbau = True
      .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude
      ' As in the part 5 reference run, the profile numbers are read from the actual zone.
      .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
      .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Referenzgebaeude_Eingaben_Wohnungslueftung(1) = .DLL_Zone.Wohnungslueftung
      VB_Zonen_Referenzgebaeude_Ergebnisse_Wohnungslueftung(1) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

    End With

  End Sub

  ''' <summary>
  ''' Climate calculation through Class_18599_7_2025_WB. It passes only the residential flag and the
  ''' zone, then stores the Klima inputs and results at index 1.
  ''' </summary>
  Public Sub Berechnen_WB_18599_Klima_2025()

    With New DLL_18599.Class_18599_7_2025_WB With {.Konstante = VB_Konstante}

      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Wohnbau = True
      .DLL_Zone = VB_Wohnbau_18599

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Eingaben_Klima(1) = .DLL_Zone.Klima
      VB_Zonen_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599 = .DLL_Zone

    End With

  End Sub

  Public Sub Berechnen_WB_18599_Klima_2025_Referenzgebaeude()

    ' Reference climate run on the reference zone. Its outputs go only to the reference arrays and
    ' the reference zone global.
    With New DLL_18599.Class_18599_7_2025_WB With {.Konstante = VB_Konstante}

      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Referenzgebaeude = True
      .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Referenzgebaeude_Eingaben_Klima(1) = .DLL_Zone.Klima
      VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

    End With

  End Sub

  ''' <summary>
  ''' Part 8 hot-water calculation. It takes the heating results at (1, 0) that part 5 produces and
  ''' writes the hot-water results that part 5 reads on its next run.
  ''' </summary>
  Public Sub Berechnen_WB_18599_8_2025()

    ' Berechnung des zonenweisen Endenergiebedarfes nach DIN V 18599-8 in der Fassung vom 2025-05 für natürliche Nutzungsrandbedingungen

    With New DLL_18599.Class_18599_8_2025 With {.Konstante = VB_Konstante}

      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Wohnbau = True
      .DLL_Ein_Zonen_Modell = True
      .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599.Anlass_der_Berechnung
      .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
      ' The same Normal and WE balance temperatures are passed for both storage and generator.
      .DLL_v_i_Speicher_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
      .DLL_v_i_Speicher_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
      .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_Normal
      .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599.Bilanzinnentemperatur_Heiz_WE
      ' These heating inputs come from part 5. Q_h_outg is taken without the solar deduction,
      ' while part 5 receives the hot-water output with the solar deduction.
      .DLL_V_HK_m_g_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
      .DLL_V_HK_m_g_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE
      .DLL_Q_h_outg_Normal = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
      .DLL_Q_h_outg_WE = VB_Zonen_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE
      .DLL_Zone = VB_Wohnbau_18599
      .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
      .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
      ' Overwrites the hot-water slot that the next part 5 run reads as its input.
      VB_Zonen_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599 = .DLL_Zone

    End With

  End Sub

  ''' <summary>
  ''' Reference version of part 8, with the same 0.75 factor as the part 5 reference run. It reads
  ''' the reference heating results and writes the reference hot-water results.
  ''' </summary>
  Public Sub Berechnen_WB_18599_8_2025_Referenzgebaeude()

    ' Berechnung des zonenweisen Endenergiebedarfes nach DIN V 18599-8 in der Fassung vom 2025-05 für natürliche Nutzungsrandbedingungen

    With New DLL_18599.Class_18599_8_2025 With {.Konstante = VB_Konstante}

      .Clear()

      ' Übergabe der Eingabewerte
      .DLL_Referenzgebaeude = True
      .DLL_Referenzgebaeude_Primaerenergiefaktor = 0.75
      .DLL_Wohnbau = True
      .DLL_Ein_Zonen_Modell = True
      .DLL_Anlass_Berechnung = VB_Allgemein.Wohnbau_18599_Referenzgebaeude.Anlass_der_Berechnung
      .DLL_Gesetz = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
      .DLL_v_i_Speicher_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
      .DLL_v_i_Speicher_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE
      .DLL_v_i_Erzeuger_Normal = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_Normal
      .DLL_v_i_Erzeuger_WE = VB_Wohnbau_18599_Referenzgebaeude.Bilanzinnentemperatur_Heiz_WE
      .DLL_V_HK_m_g_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_Normal
      .DLL_V_HK_m_g_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).V_HK_m_g_WE
      .DLL_Q_h_outg_Normal = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_Normal
      .DLL_Q_h_outg_WE = VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_outg_ohne_Solarabzug_WE
      .DLL_Zone = VB_Wohnbau_18599_Referenzgebaeude
      ' The profile numbers again come from the actual zone, so the reference hot-water demand
      ' follows the actual building's usage.
      .DLL_Nutzungsrandbedingung_Normal = VB_Wohnbau_18599.Nutzungsprofil_Normal_Nr
      .DLL_Nutzungsrandbedingung_WE = VB_Wohnbau_18599.Nutzungsprofil_WE_Nr

      ' Berechnung für Normal- und Wohnungseinheiten
      .Berechnung(1)
      .Berechnung(2)

      ' Übergabe der Ergebniswerte
      VB_Zonen_Referenzgebaeude_Eingaben_Warmwasser(1, 0) = .DLL_Zone.Warmwasser(0)
      VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) = .DLL_Zone_Ergebnisse
      VB_Wohnbau_18599_Referenzgebaeude = .DLL_Zone

    End With

  End Sub

#End Region


#Region "DIN V 18599:2018-09"

  ''' <summary>
  ''' Calculation sequence for the 2018 edition. The volume, part 2 and climate steps for the actual
  ''' building run before its totals, and the reference steps follow.
  ''' </summary>
  Public Sub Berechnen_WB_18599_2018()

    ' Berechnung des zonenweisen Energiebedarfes nach DIN V 18599 in der Fassung vom 2018-09 für natürliche Nutzungsrandbedingungen
    Call Berechnen_WB_18599_Volumen()
    Call Berechnen_WB_18599_2_2018()
    Call Berechnen_WB_18599_Klima_2018()
    Call Berechnen_WB_18599_Gesamtergebnisse()

    ' The reference zone is seeded from the actual zone before any reference step runs, so the
    ' reference calculations start from the actual building's zone data.
    VB_Wohnbau_18599_Referenzgebaeude = VB_Wohnbau_18599
    Call Berechnen_WB_18599_2_2018_Referenzgebaeude()
    Call Berechnen_WB_18599_Klima_2018_Referenzgebaeude()
    Call Berechnen_WB_18599_Gesamtergebnisse_Referenzgebaeude()
    ' The evaluation runs only after the totals for both the actual and the reference building
    ' exist.
    Call Berechnen_WB_18599_Bewertung()
    ' Investment cost totals are computed last, with argument 0.
    Call Berechnen_Gesamtergebnisse_Investitionskosten(0)


  End Sub

#End Region


End Module
