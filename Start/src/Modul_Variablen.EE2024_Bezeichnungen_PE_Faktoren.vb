' Fills the shared VB_Konstante object with built-in reference data. One routine copies the labels
' for generators and energy carriers from the application settings into freshly sized arrays. The
' other resizes the Primaerenergiefaktor table and writes a fixed record for each carrier: display
' names, names for two XML naming schemes, primary energy factors, price values, heating value
' with its unit, emission factors and three flags. Both routines use ReDim without Preserve, so
' each call throws away what the arrays held before. Both also depend on the module-level counts
' being at least as large as the highest index they write.
Partial Public Module Modul_Variablen


    ''' <summary>
    ''' Standard-Abkürzungen der Erzeuger aus den Settings laden
    ''' </summary>
    Public Sub EE2024_Bezeichnungen_Laden()
        ' Every assignment in this block lands on members of the module-level VB_Konstante, so
        ' whatever this routine writes is seen by any code that reads those arrays afterwards.
        With VB_Konstante
            ' ReDim with upper bound N creates N+1 slots, 0 through N, and discards any earlier
            ' labels. The lines below write indices 0 to 51, so VB_Anzahl_EE2024_Erzeuger must be
            ' at least 51 or the first out-of-range write throws IndexOutOfRangeException. Any
            ' slots above 51 stay Nothing.
            ReDim .EE2024_Erzeuger(VB_Anzahl_EE2024_Erzeuger)
            ' Same rule for the energy carrier labels: indices 0 to 14 are written below, so
            ' VB_Anzahl_EE2024_Energietraeger must be at least 14.
            ReDim .EE2024_Energietraeger(VB_Anzahl_EE2024_Energietraeger)

            ' Each label is read once from the setting whose suffix matches the array index, so
            ' slot 5 takes Beschriftung_Erzeuger_EE2024_5. Later changes to the settings only
            ' reach the array when this routine runs again. Adding a generator needs a new
            ' setting, a new line here and a count large enough for it.
            .EE2024_Erzeuger(0) = My.Settings.Beschriftung_Erzeuger_EE2024_0
            .EE2024_Erzeuger(1) = My.Settings.Beschriftung_Erzeuger_EE2024_1
            .EE2024_Erzeuger(2) = My.Settings.Beschriftung_Erzeuger_EE2024_2
            .EE2024_Erzeuger(3) = My.Settings.Beschriftung_Erzeuger_EE2024_3
            .EE2024_Erzeuger(4) = My.Settings.Beschriftung_Erzeuger_EE2024_4
            .EE2024_Erzeuger(5) = My.Settings.Beschriftung_Erzeuger_EE2024_5
            .EE2024_Erzeuger(6) = My.Settings.Beschriftung_Erzeuger_EE2024_6
            .EE2024_Erzeuger(7) = My.Settings.Beschriftung_Erzeuger_EE2024_7
            .EE2024_Erzeuger(8) = My.Settings.Beschriftung_Erzeuger_EE2024_8
            .EE2024_Erzeuger(9) = My.Settings.Beschriftung_Erzeuger_EE2024_9
            .EE2024_Erzeuger(10) = My.Settings.Beschriftung_Erzeuger_EE2024_10
            .EE2024_Erzeuger(11) = My.Settings.Beschriftung_Erzeuger_EE2024_11
            .EE2024_Erzeuger(12) = My.Settings.Beschriftung_Erzeuger_EE2024_12
            .EE2024_Erzeuger(13) = My.Settings.Beschriftung_Erzeuger_EE2024_13
            .EE2024_Erzeuger(14) = My.Settings.Beschriftung_Erzeuger_EE2024_14
            .EE2024_Erzeuger(15) = My.Settings.Beschriftung_Erzeuger_EE2024_15
            .EE2024_Erzeuger(16) = My.Settings.Beschriftung_Erzeuger_EE2024_16
            .EE2024_Erzeuger(17) = My.Settings.Beschriftung_Erzeuger_EE2024_17
            .EE2024_Erzeuger(18) = My.Settings.Beschriftung_Erzeuger_EE2024_18
            .EE2024_Erzeuger(19) = My.Settings.Beschriftung_Erzeuger_EE2024_19
            .EE2024_Erzeuger(20) = My.Settings.Beschriftung_Erzeuger_EE2024_20
            .EE2024_Erzeuger(21) = My.Settings.Beschriftung_Erzeuger_EE2024_21
            .EE2024_Erzeuger(22) = My.Settings.Beschriftung_Erzeuger_EE2024_22
            .EE2024_Erzeuger(23) = My.Settings.Beschriftung_Erzeuger_EE2024_23
            .EE2024_Erzeuger(24) = My.Settings.Beschriftung_Erzeuger_EE2024_24
            .EE2024_Erzeuger(25) = My.Settings.Beschriftung_Erzeuger_EE2024_25
            .EE2024_Erzeuger(26) = My.Settings.Beschriftung_Erzeuger_EE2024_26
            .EE2024_Erzeuger(27) = My.Settings.Beschriftung_Erzeuger_EE2024_27
            .EE2024_Erzeuger(28) = My.Settings.Beschriftung_Erzeuger_EE2024_28
            .EE2024_Erzeuger(29) = My.Settings.Beschriftung_Erzeuger_EE2024_29
            .EE2024_Erzeuger(30) = My.Settings.Beschriftung_Erzeuger_EE2024_30
            .EE2024_Erzeuger(31) = My.Settings.Beschriftung_Erzeuger_EE2024_31
            .EE2024_Erzeuger(32) = My.Settings.Beschriftung_Erzeuger_EE2024_32
            .EE2024_Erzeuger(33) = My.Settings.Beschriftung_Erzeuger_EE2024_33
            .EE2024_Erzeuger(34) = My.Settings.Beschriftung_Erzeuger_EE2024_34
            .EE2024_Erzeuger(35) = My.Settings.Beschriftung_Erzeuger_EE2024_35
            .EE2024_Erzeuger(36) = My.Settings.Beschriftung_Erzeuger_EE2024_36
            .EE2024_Erzeuger(37) = My.Settings.Beschriftung_Erzeuger_EE2024_37
            .EE2024_Erzeuger(38) = My.Settings.Beschriftung_Erzeuger_EE2024_38
            .EE2024_Erzeuger(39) = My.Settings.Beschriftung_Erzeuger_EE2024_39
            .EE2024_Erzeuger(40) = My.Settings.Beschriftung_Erzeuger_EE2024_40
            .EE2024_Erzeuger(41) = My.Settings.Beschriftung_Erzeuger_EE2024_41
            .EE2024_Erzeuger(42) = My.Settings.Beschriftung_Erzeuger_EE2024_42
            .EE2024_Erzeuger(43) = My.Settings.Beschriftung_Erzeuger_EE2024_43
            .EE2024_Erzeuger(44) = My.Settings.Beschriftung_Erzeuger_EE2024_44
            .EE2024_Erzeuger(45) = My.Settings.Beschriftung_Erzeuger_EE2024_45
            .EE2024_Erzeuger(46) = My.Settings.Beschriftung_Erzeuger_EE2024_46
            .EE2024_Erzeuger(47) = My.Settings.Beschriftung_Erzeuger_EE2024_47
            .EE2024_Erzeuger(48) = My.Settings.Beschriftung_Erzeuger_EE2024_48
            .EE2024_Erzeuger(49) = My.Settings.Beschriftung_Erzeuger_EE2024_49
            .EE2024_Erzeuger(50) = My.Settings.Beschriftung_Erzeuger_EE2024_50
            .EE2024_Erzeuger(51) = My.Settings.Beschriftung_Erzeuger_EE2024_51

            ' This array has 15 labels and is filled separately from Primaerenergiefaktor, which
            ' gets 18 records below. Nothing in this file ties the two arrays together by index.
            .EE2024_Energietraeger(0) = My.Settings.Beschriftung_Energietraeger_EE2024_0
            .EE2024_Energietraeger(1) = My.Settings.Beschriftung_Energietraeger_EE2024_1
            .EE2024_Energietraeger(2) = My.Settings.Beschriftung_Energietraeger_EE2024_2
            .EE2024_Energietraeger(3) = My.Settings.Beschriftung_Energietraeger_EE2024_3
            .EE2024_Energietraeger(4) = My.Settings.Beschriftung_Energietraeger_EE2024_4
            .EE2024_Energietraeger(5) = My.Settings.Beschriftung_Energietraeger_EE2024_5
            .EE2024_Energietraeger(6) = My.Settings.Beschriftung_Energietraeger_EE2024_6
            .EE2024_Energietraeger(7) = My.Settings.Beschriftung_Energietraeger_EE2024_7
            .EE2024_Energietraeger(8) = My.Settings.Beschriftung_Energietraeger_EE2024_8
            .EE2024_Energietraeger(9) = My.Settings.Beschriftung_Energietraeger_EE2024_9
            .EE2024_Energietraeger(10) = My.Settings.Beschriftung_Energietraeger_EE2024_10
            .EE2024_Energietraeger(11) = My.Settings.Beschriftung_Energietraeger_EE2024_11
            .EE2024_Energietraeger(12) = My.Settings.Beschriftung_Energietraeger_EE2024_12
            .EE2024_Energietraeger(13) = My.Settings.Beschriftung_Energietraeger_EE2024_13
            .EE2024_Energietraeger(14) = My.Settings.Beschriftung_Energietraeger_EE2024_14
        End With
    End Sub


    ''' <summary>
    ''' Standard-Konstanten laden
    ''' </summary>
    Public Sub PE_Faktoren_Konstante_Laden()

        ' Unlike the labels, the factor table is hard-coded rather than read from settings.
        ' Because of the ReDim below, calling this routine again replaces every record with these
        ' defaults, including any values written into the table since the last call.
        With VB_Konstante
            ' Indices 0 to 17 are written below, so VB_Anzahl_Primaerenergiefaktoren must be at
            ' least 17. Any higher slots keep their default values. Records are addressed only by
            ' their position, so moving a block changes which carrier sits at each index.
            ReDim .Primaerenergiefaktor(VB_Anzahl_Primaerenergiefaktoren)

            'Standardfaktoren:
            With .Primaerenergiefaktor(0) 'Heizöl
                ' Each record carries four names: two for display and one for each XML naming
                ' scheme. For this entry the 2020 name is "Heizöl" and the 2016 name is "Heizöl
                ' EL", so which text is used depends on which field the caller reads.
                .Name = "Heizöl"
                .Name_Kurz = "Heizöl"
                .Name_XML_2020 = "Heizöl"
                .Name_XML_2016 = "Heizöl EL"
                ' In entries 0–4, 6, 8, 12, 14 and 15 the two PE factors are equal. In entries 5,
                ' 7, 9, 10, 11, 13, 16 and 17 they differ.
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 1.1
                .Faktor_fHS_HI = 1.06
                ' Grundpreis is non-zero in only three records: 1 (115), 2 (15) and 10 (95.5).
                ' Every other entry sets it to 0.
                .Grundpreis = 0
                .Verbrauchskosten = 0.32
                ' Heizwert is read together with Einheit. At 10.2 kWh per litre, 100 L of this
                ' carrier corresponds to 100 × 10.2 = 1020 kWh.
                .Heizwert = 10.2 'kWh/l
                .Einheit = "L"
                .Faktor_CO2 = 310
                .Faktor_SO2 = 0.455
                .Faktor_NO2 = 0.227
                .Faktor_CO = 0.192
                ' Anzeigen is True in every record except entry 11.
                .Anzeigen = True
                ' Veraenderbar is False for entries 0–5, 10 and 11 and True for entries 6–9 and
                ' 12–17.
                .Veraenderbar = False
                ' PE_Faktor_eigener_Wert starts as False in all 18 records.
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(1) 'Erdgas
                .Name = "Erdgas"
                .Name_Kurz = "Erdgas"
                .Name_XML_2020 = "Erdgas"
                .Name_XML_2016 = "Erdgas H"
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 1.1
                ' This Faktor_fHS_HI value of 1.11 also appears in the two biogas records, 12 and
                ' 13.
                .Faktor_fHS_HI = 1.11
                .Grundpreis = 115
                .Verbrauchskosten = 0.05
                ' Measured in m³: 1000 m³ at 10.4 kWh/m³ gives 10 400 kWh.
                .Heizwert = 10.4 'kWh/m³
                .Einheit = "m³"
                .Faktor_CO2 = 240
                .Faktor_SO2 = 0.157
                .Faktor_NO2 = 0.2
                .Faktor_CO = 0.145
                .Anzeigen = True
                .Veraenderbar = False
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(2) 'Flüssiggas
                .Name = "Flüssiggas"
                .Name_Kurz = "Flüssiggas"
                .Name_XML_2020 = "Flüssiggas"
                .Name_XML_2016 = "Flüssiggas"
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 1.1
                ' Entry 14 reuses this record's Faktor_fHS_HI of 1.09 and heating value of 12.5
                ' kWh/l. It differs in its CO2 factor, its zero costs and its zero SO2, NO2 and CO
                ' values.
                .Faktor_fHS_HI = 1.09
                .Grundpreis = 15
                .Verbrauchskosten = 0.55
                .Heizwert = 12.5 'kWh/l
                .Einheit = "L"
                .Faktor_CO2 = 270
                .Faktor_SO2 = 0.11
                .Faktor_NO2 = 0.26
                .Faktor_CO = 0.219
                .Anzeigen = True
                .Veraenderbar = False
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(3) 'Steinkohle / Koks
                .Name = "Steinkohle"
                .Name_Kurz = "Steinkohle"
                .Name_XML_2020 = "Steinkohle"
                .Name_XML_2016 = ""
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 1.1
                .Faktor_fHS_HI = 1.04
                .Grundpreis = 0
                .Verbrauchskosten = 0.25
                ' Solid fuels use kg as the unit. For example, 50 kg × 8.71 kWh/kg = 435.5 kWh.
                .Heizwert = 8.71 'kWh/kg
                .Einheit = "kg"
                .Faktor_CO2 = 400
                .Faktor_SO2 = 2.245
                .Faktor_NO2 = 0.249
                .Faktor_CO = 12.675
                .Anzeigen = True
                .Veraenderbar = False
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(4) 'Braunkohle
                .Name = "Braunkohle"
                .Name_Kurz = "Braunkohle"
                .Name_XML_2020 = "Braunkohle"
                .Name_XML_2016 = "Braunkohle"
                ' This is the first record with 1.2 for both PE factors. Entry 5 shares the 1.2
                ' total but has a different second factor.
                .PE_Faktor_Insgesamt = 1.2
                .PE_Faktor_Erneuerbarer_Anteil = 1.2
                .Faktor_fHS_HI = 1.07
                .Grundpreis = 0
                .Verbrauchskosten = 0.23
                .Heizwert = 5.42 'kWh/kg
                .Einheit = "kg"
                .Faktor_CO2 = 430
                .Faktor_SO2 = 0.339
                .Faktor_NO2 = 0.911
                .Faktor_CO = 12.6
                .Anzeigen = True
                .Veraenderbar = False
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(5) 'Holz
                .Name = "Holz"
                .Name_Kurz = "Holz"
                .Name_XML_2020 = "Holz"
                .Name_XML_2016 = "Holz"
                ' This is the first record where the two PE factors differ: 1.2 in total against
                ' 0.2, a gap of 1.0.
                .PE_Faktor_Insgesamt = 1.2
                .PE_Faktor_Erneuerbarer_Anteil = 0.2
                .Faktor_fHS_HI = 1.08
                .Grundpreis = 0
                .Verbrauchskosten = 0.17
                ' The heating value is given per m³ here, so 2 m³ gives 2 × 4.9 = 9.8 kWh.
                .Heizwert = 4.9 'kWh/m³
                .Einheit = "m³"
                .Faktor_CO2 = 20
                .Faktor_SO2 = 0.68
                .Faktor_NO2 = 0.799
                .Faktor_CO = 0.3399
                .Anzeigen = True
                .Veraenderbar = False
                .PE_Faktor_eigener_Wert = False
            End With

            'nicht bearbeitbare Faktoren:
            'Im folgenden werden die PE-Faktoren von Fernwärme anderen, als den Grundeinstellungen angepasst werden.

            'Die Faktoren entsprechen gleichzeitig der Erstfassung der GEG_EnEV 2014, welche dort durch Additionsverfahren berechnet wurde. Die Faktoren können dank einer Ausnahmeregelung verwendet werden. diese gilt bis 31.Dez. 2017. Voraussetzung ist die Angebenen genaue Fernwärme-Quelle. Regulär muss mit den Faktoren des Allokationsverfahrens gerechnet werden.

            With .Primaerenergiefaktor(6) 'Nah-/Fernwärme aus KWK, fossiler Brennstoff
                .Name = "Nah-/Fernwärme aus KWK, fossiler Brennstoff"
                .Name_Kurz = "Nah-/Fernwärme aus KWK, fossiler Brennstoff"
                .Name_XML_2020 = "Nah-/Fernwärme aus KWK, fossiler Brennstoff (Gasförmige und flüssige Brennstoffe) bzw. Energieträger"
                .Name_XML_2016 = "Nah-/Fernwärme aus KWK, fossiler Brennstoff"
                ' Entries 6–9 are measured directly in kWh with Heizwert 1, so a quantity in kWh
                ' passes through unchanged: 500 kWh stays 500 kWh.
                .PE_Faktor_Insgesamt = 0.7
                .PE_Faktor_Erneuerbarer_Anteil = 0.7
                .Faktor_fHS_HI = 1 'Der Faktor fHS wird als Dummywert 1 festgesetzt, da sich der Primärenergiefaktor fp auf den End- bzw. Zwischenenergieträger und nciht abergmals auf einen Brennstoff bezieht. 
                .Grundpreis = 0
                .Verbrauchskosten = 0.05
                .Heizwert = 1 'kWh/kWh
                .Einheit = "kWh"
                .Faktor_CO2 = 300
                ' This is the only negative emission factor in the table. Any code that sums or
                ' displays Faktor_SO2 has to allow values below zero.
                .Faktor_SO2 = -0.134
                .Faktor_NO2 = 0.357
                .Faktor_CO = 0
                .Anzeigen = True
                ' The district heat records 6–9 are the first in the table with Veraenderbar True.
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(7) 'Nah-/Fernwärme aus KWK, erneuerbarer Brennstoff
                .Name = "Nah-/Fernwärme aus KWK, erneuerbarer Brennstoff bzw. Energieträger"
                .Name_Kurz = "Nah-/Fernwärme aus KWK, erneuerbarer Brennstoff"
                .Name_XML_2020 = "Nah-/Fernwärme aus KWK, erneuerbarer Brennstoff bzw. Energieträger"
                .Name_XML_2016 = "Nah-/Fernwärme aus KWK, erneuerbarer Brennstoff"
                .PE_Faktor_Insgesamt = 0.7
                ' This entry has the same 0.7 total as entry 6 but 0 for the second factor. It is
                ' one of the two records in the table where that field is zero; the other is entry
                ' 11.
                .PE_Faktor_Erneuerbarer_Anteil = 0
                .Faktor_fHS_HI = 1
                .Grundpreis = 0
                .Verbrauchskosten = 0.05
                .Heizwert = 1 'kWh/kWh
                .Einheit = "kWh"
                .Faktor_CO2 = 40
                .Faktor_SO2 = 0.567
                .Faktor_NO2 = 1.068
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(8) 'Nah-/Fernwärme aus Heizwerken, fossiler Brennstoff
                .Name = "Nah-/Fernwärme aus Heizwerken, fossiler Brennstoff"
                .Name_Kurz = "Nah-/Fernwärme aus Heizwerken, fossiler Brennstoff"
                .Name_XML_2020 = "Nah-/Fernwärme aus Heizwerken, fossiler Brennstoff (Gasförmige und flüssige Brennstoffe) bzw. Energieträger"
                .Name_XML_2016 = "Nah-/Fernwärme aus Heizwerken, fossiler Brennstoff"
                ' Entry 8 is the fossil heating-plant counterpart of entry 6. Its total factor is
                ' 1.3 against entry 6's 0.7, and both of its factors are equal.
                .PE_Faktor_Insgesamt = 1.3
                .PE_Faktor_Erneuerbarer_Anteil = 1.3
                .Faktor_fHS_HI = 1
                .Grundpreis = 0
                .Verbrauchskosten = 0.05
                .Heizwert = 1 'kWh/kWh
                .Einheit = "kWh"
                .Faktor_CO2 = 400
                .Faktor_SO2 = 0.69
                .Faktor_NO2 = 0.058
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(9) 'Nah-/Fernwärme aus Heizwerken, erneuerbarer Brennstoff
                .Name = "Nah-/ Fernwärme aus Heizwerken, erneuerbarer Brennstoff bzw. Energieträger"
                .Name_Kurz = "Nah-/ Fernwärme aus Heizwerken, erneuerbarer Brennstoff"
                .Name_XML_2020 = "Nah-/Fernwärme aus Heizwerken, erneuerbarer Brennstoff bzw. Energieträger"
                .Name_XML_2016 = "Nah-/Fernwärme aus Heizwerken, erneuerbarer Brennstoff"
                ' Among the four district heat records this one has the highest total factor, 1.8,
                ' with 0.4 as the second factor.
                .PE_Faktor_Insgesamt = 1.8
                .PE_Faktor_Erneuerbarer_Anteil = 0.4
                .Faktor_fHS_HI = 1
                .Grundpreis = 0
                .Verbrauchskosten = 0.05
                .Heizwert = 1 'kWh/kWh
                .Einheit = "kWh"
                .Faktor_CO2 = 60
                .Faktor_SO2 = 0.606
                .Faktor_NO2 = 0.477
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(10) 'Strom
                .Name = "Strom netzbezogen"
                .Name_Kurz = "Strom netzbezogen"
                .Name_XML_2020 = "Strom netzbezogen"
                .Name_XML_2016 = "allgemeiner Strommix"
                ' At 2.8, this is the highest PE_Faktor_Insgesamt in the table, with a gap of 1.0
                ' to the second factor.
                .PE_Faktor_Insgesamt = 2.8
                .PE_Faktor_Erneuerbarer_Anteil = 1.8
                .Faktor_fHS_HI = 1
                ' Electricity is one of the three records with a Grundpreis. Together with the
                ' per-kWh Verbrauchskosten described below, it is the only record with both a
                ' non-zero Grundpreis and a Heizwert of 1 kWh/kWh.
                .Grundpreis = 95.5
                .Verbrauchskosten = 0.11 'für Netzstrom der Arbeitspreis -> Preis für ein kWh (Stromzähler)
                .Heizwert = 1 'kWh/kWh
                .Einheit = "kWh"
                .Faktor_CO2 = 560
                .Faktor_SO2 = 1.111
                .Faktor_NO2 = 0.583
                .Faktor_CO = 0.227
                .Anzeigen = True
                ' Unlike the district heat records above, grid electricity keeps Veraenderbar
                ' False.
                .Veraenderbar = False
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(11) 'Solar
                ' The display name and the 2016 name say "Solarenergie", while the 2020 name
                ' describes electricity generated near the building. Which label appears depends
                ' on which field is read.
                .Name = "Solarenergie"
                .Name_Kurz = "Solarenergie"
                .Name_XML_2020 = "Strom gebäudenah erzeugt (aus Photovoltaik, Windkraft)"
                .Name_XML_2016 = "Solarenergie"
                .PE_Faktor_Insgesamt = 1
                .PE_Faktor_Erneuerbarer_Anteil = 0
                .Faktor_fHS_HI = 1
                .Grundpreis = 0
                ' All cost and emission values are zero here, and entry 11 is the only record with
                ' Anzeigen False.
                .Verbrauchskosten = 0
                .Heizwert = 1 'kWh/kWh
                .Einheit = "kWh"
                .Faktor_CO2 = 0
                .Faktor_SO2 = 0
                .Faktor_NO2 = 0
                .Faktor_CO = 0
                .Anzeigen = False
                .Veraenderbar = False
                .PE_Faktor_eigener_Wert = False
            End With

            'Ergänzungslieferungen nach DIN BER4710
            With .Primaerenergiefaktor(12) 'Biogas
                ' Entries 12–17 all have Grundpreis and Verbrauchskosten of 0 and zero SO2, NO2
                ' and CO factors. Only Faktor_CO2 is non-zero for them.
                .Name = "Biogas"
                .Name_Kurz = "Biogas"
                .Name_XML_2020 = "Biogas"
                .Name_XML_2016 = "Biogas"
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 1.1
                .Faktor_fHS_HI = 1.11
                .Grundpreis = 0
                .Verbrauchskosten = 0
                .Heizwert = 10.4 'kWh/m³
                .Einheit = "m³"
                .Faktor_CO2 = 140
                .Faktor_SO2 = 0
                .Faktor_NO2 = 0
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(13) 'Biogas- eigene fP´s -liefern gebäudenah erzeugt
                ' This record shares its heating value, unit and Faktor_fHS_HI with entry 12. It
                ' differs in the second PE factor (0.3 against 1.1) and in CO2 (75 against 140).
                .Name = "Biogas, gebäudenah erzeugt"
                .Name_Kurz = "Biogas, gebäudenah erzeugt"
                .Name_XML_2020 = "Biogas, gebäudenah erzeugt"
                ' Entries 12 and 13 have the same Name_XML_2016, so a lookup by that field alone
                ' cannot tell them apart.
                .Name_XML_2016 = "Biogas"
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 0.3
                .Faktor_fHS_HI = 1.11
                .Grundpreis = 0
                .Verbrauchskosten = 0
                .Heizwert = 10.4 'kWh/m³
                .Einheit = "m³"
                .Faktor_CO2 = 75
                .Faktor_SO2 = 0
                .Faktor_NO2 = 0
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(14) 'biogenes Flüssiggas
                .Name = "biogenes Flüssiggas"
                .Name_Kurz = "biogenes Flüssiggas"
                .Name_XML_2020 = "biogenes Flüssiggas"
                ' This Name_XML_2016 is the same as entry 2's, so the fossil and the biogenic
                ' liquid gas share one name in that scheme.
                .Name_XML_2016 = "Flüssiggas"
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 1.1
                .Faktor_fHS_HI = 1.09
                .Grundpreis = 0
                .Verbrauchskosten = 0
                .Heizwert = 12.5 'kWh/l
                .Einheit = "L"
                ' At 180, this CO2 factor is lower than entry 2's 270, even though the heating
                ' value and Faktor_fHS_HI are the same.
                .Faktor_CO2 = 180
                .Faktor_SO2 = 0
                .Faktor_NO2 = 0
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(15) 'Bioöl
                .Name = "Bioöl"
                .Name_Kurz = "Bioöl"
                .Name_XML_2020 = "Bioöl"
                .Name_XML_2016 = "Bioöl"
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 1.1
                .Faktor_fHS_HI = 1.06
                .Grundpreis = 0
                .Verbrauchskosten = 0
                .Heizwert = 10.2 'kWh/l
                .Einheit = "L"
                ' Entry 15 uses the same heating value, unit and Faktor_fHS_HI as entry 0. Its CO2
                ' factor is 210 against entry 0's 310.
                .Faktor_CO2 = 210
                .Faktor_SO2 = 0
                .Faktor_NO2 = 0
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(16) 'Bioöl- eigene fP´s -liefern gebäudenah erzeugt
                .Name = "Bioöl, gebäudenah erzeugt"
                .Name_Kurz = "Bioöl, gebäudenah erzeugt"
                .Name_XML_2020 = "Bioöl, gebäudenah erzeugt"
                ' Entries 15 and 16 share the Name_XML_2016 "Bioöl". Only the 2020 name and the
                ' display names separate them.
                .Name_XML_2016 = "Bioöl"
                .PE_Faktor_Insgesamt = 1.1
                .PE_Faktor_Erneuerbarer_Anteil = 0.3
                .Faktor_fHS_HI = 1.06
                .Grundpreis = 0
                .Verbrauchskosten = 0
                .Heizwert = 10.2 'kWh/l
                .Einheit = "L"
                ' The CO2 factor of 105 is exactly half of entry 15's 210, the same ratio as
                ' between entries 13 and 12 (75 against 140 is close to, but not exactly, half).
                .Faktor_CO2 = 105
                .Faktor_SO2 = 0
                .Faktor_NO2 = 0
                .Faktor_CO = 0
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

            With .Primaerenergiefaktor(17) 'Wasserstoff
                .Name = "Grüner Wasserstoff"
                .Name_Kurz = "Grüner Wasserstoff"
                .Name_XML_2020 = ""
                .Name_XML_2016 = ""
                ' The last record has a total factor of 1.6 and a second factor of 0.1.
                .PE_Faktor_Insgesamt = 1.6
                .PE_Faktor_Erneuerbarer_Anteil = 0.1
                ' At 1.18, this is the largest Faktor_fHS_HI in the table.
                .Faktor_fHS_HI = 1.18
                .Grundpreis = 0
                .Verbrauchskosten = 0
                .Heizwert = 1
                .Einheit = "m³"
                .Faktor_CO2 = 20
                .Faktor_SO2 = 0
                .Faktor_NO2 = 0
                .Faktor_CO = 0
                ' Like the other bio records from 12 onward, this one is shown and has
                ' Veraenderbar True. That makes entries 12–17 a block with the same flag values.
                .Anzeigen = True
                .Veraenderbar = True
                .PE_Faktor_eigener_Wert = False
            End With

        End With

    End Sub

End Module
