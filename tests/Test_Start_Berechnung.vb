Imports System.IO
Imports DLL_Structure.Class_Structure
Imports Start

''' <summary>
''' Jobs of the program that run through its own modules: copying a construction, reading a
''' project file's construction and climate keys, listing which components use a construction,
''' the totals of the non-residential single-zone model and the emission factor sets.
''' </summary>
Public Class Test_Start_Berechnung

    ''' <summary>
    ''' Copies construction 3 with Kopieren_Bauteilaufbauten and pastes it into slot 7 with
    ''' Einfuegen_Bauteilaufbauten, then checks that the name, plain fields, a 2010 climate value
    ''' and layer cells at two different index pairs all arrive unchanged.
    ''' </summary>
    <Fact>
    Public Sub Bauteilaufbau_kopieren_und_einfuegen()
        ' A fresh folder named by a new GUID, so this run never meets files from another run, and
        ' the Finally block can delete all of it.
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(Ordner, "temp"))
        Try
            ' The copy and paste run while VB_Version.DatenPfadTemp points at this folder, so
            ' whatever they keep under that path stays inside the folder this test owns.
            VB_Version.DatenPfadTemp = Ordner
            ' Resets every construction slot from 0 to VB_Anzahl_Bauteilaufbauten, so slots 5 and
            ' 8 start without a name and nothing set by an earlier test shows up in the checks
            ' below.
            Variablen_Bauteilaufbauten_Neu(0, VB_Anzahl_Bauteilaufbauten)
            With VB_Bauteilaufbauten(3)
                ' The angle brackets and the ß check that a name with such characters comes back
                ' exactly as written.
                .Bezeichnung = "Außenwand <neu>"
                .Typ = 2
                .DIN_Norm_4108_3 = 1
                .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach = 1900
                ' Two layer cells at different positions, (2, 4) and (4, 15), show that the whole
                ' layer table is carried over and not just its first cell.
                .Schichtaufbau(2, 4).Material = "Kalksandstein"
                .Schichtaufbau(2, 4).Dicke = 175
                .Schichtaufbau(4, 15).Muster = 20
            End With

            ' Kopieren_Bauteilaufbauten must run before Einfuegen_Bauteilaufbauten, because the
            ' paste takes what the copy left.
            Kopieren_Bauteilaufbauten(3)
            Einfuegen_Bauteilaufbauten(7)

            With VB_Bauteilaufbauten(7)
                Assert.Equal("Außenwand <neu>", .Bezeichnung)
                Assert.Equal(2.0F, .Typ)
                Assert.Equal(1.0F, .DIN_Norm_4108_3)
                Assert.Equal(1900.0F, .Klima_2010.Dunst_Saettigungsdampfdruck_Taubereich_Dach)
                ' The default climate of a new construction travels along.
                Assert.Equal(-10.0F, .Klima.Tau_Temp_Aussen)
                Assert.Equal("Kalksandstein", .Schichtaufbau(2, 4).Material)
                Assert.Equal(175.0F, .Schichtaufbau(2, 4).Dicke)
                Assert.Equal(20.0F, .Schichtaufbau(4, 15).Muster)
            End With

            ' A construction without a name writes nothing, so pasting it changes no slot.
            Kopieren_Bauteilaufbauten(5)
            Einfuegen_Bauteilaufbauten(8)
            ' Slot 8 still holds the empty name it got from the reset above.
            Assert.Equal("", VB_Bauteilaufbauten(8).Bezeichnung)
        Finally
            ' Deleting recursively also removes the temp subfolder and anything the copy put
            ' there.
            Directory.Delete(Ordner, True)
        End Try
    End Sub

    ''' <summary>
    ''' Reads single project-file records with Datensatz_Lesen_Neu, each a key and a text value. In
    ''' the RB keys the numbers pick the slot in the shown order: "RB-2-S3-4-5-x" sets
    ''' VB_Bauteilaufbauten(2).Schichtaufbau(3, 4).Dicke, and the last number picks the field (1 is
    ''' Material, 5 is Dicke, 8 is MueMax).
    ''' </summary>
    <Fact>
    Public Sub Projektdatei_Schichten_und_Klimawerte_einlesen()
        Variablen_Bauteilaufbauten_Neu(0, VB_Anzahl_Bauteilaufbauten)
        ' Values arrive as text. "12" and "80" below come back as the Single values 12 and 80.
        Datensatz_Lesen_Neu("RB-2-S3-4-1-x", "Beton")
        Datensatz_Lesen_Neu("RB-2-S3-4-5-x", "12")
        Datensatz_Lesen_Neu("RB-2-S3-4-8-x", "80")
        With VB_Bauteilaufbauten(2).Schichtaufbau(3, 4)
            Assert.Equal("Beton", .Material)
            Assert.Equal(12.0F, .Dicke)
            Assert.Equal(80.0F, .MueMax)
        End With

        ' Group 00: temperatures; group 01: name, Solar_0, then 13 values per direction and tilt;
        ' group 02: three radiation values per row.
        Datensatz_Lesen_Neu("SI-00-00-00-26-x", "20")
        ' In group 01 each block holds 13 values, and the last of them is the year. Field 13 ends
        ' the Solar_0 block on its Jahr value. Field 27 is the first value of the block that
        ' begins after 26, which is S.Solar_45 in January. Field 429 = 33 × 13 ends a later block
        ' on N.Solar_90's Jahr.
        Datensatz_Lesen_Neu("SI-00-01-00-00-x", "Potsdam")
        Datensatz_Lesen_Neu("SI-00-01-00-13-x", "950")
        Datensatz_Lesen_Neu("SI-00-01-00-27-x", "321")
        Datensatz_Lesen_Neu("SI-00-01-00-429-x", "7")
        ' Field 20 of group 02 lands on the July value of the NW direction.
        Datensatz_Lesen_Neu("SI-00-02-00-20-x", "55")
        With VB_Konstante
            Assert.Equal(20.0F, .Klimazone.Innentemperatur.Jahr)
            Assert.Equal("Potsdam", .Klimazone.Name)
            Assert.Equal(950.0F, .Klimazone.Solar_0.Jahr)
            Assert.Equal(321.0F, .Klimazone.S.Solar_45.Januar)
            Assert.Equal(7.0F, .Klimazone.N.Solar_90.Jahr)
            Assert.Equal(55.0F, .Strahlungsintensitaet.NW.Juli)
        End With
    End Sub

    ''' <summary>
    ''' Bauteilaufbauten_Zuordnung fills each construction's Zuweisung list with the walls and roofs
    ''' whose Bauteilaufbauten number points to it. The list starts at index 1, and each entry holds
    ''' the group, component number, name, area and direction.
    ''' </summary>
    <Fact>
    Public Sub Bauteilaufbau_listet_die_Bauteile_die_ihn_nutzen()
        Variablen_Bauteilaufbauten_Neu(0, VB_Anzahl_Bauteilaufbauten)
        ' Walls and roofs are reset as well, so only the components set here can point to
        ' construction 2.
        Variablen_BT_Wand_Neu(0, VB_Anzahl_BT_Wand, True)
        Variablen_BT_Dach_Neu(0, VB_Anzahl_BT_Dach, True)
        With VB_BT_Wand(1)
            .Bezeichnung = "AW Nord" : .Bauteilaufbauten = 2 : .Flaeche = 12.5 : .Himmelsrichtung_Lang = "Nord"
        End With
        ' Wall 2 gets a name but no construction number, so it must not appear in construction 2's
        ' list. The empty third entry checked below confirms this.
        VB_BT_Wand(2).Bezeichnung = "AW Ost"
        With VB_BT_Dach(3)
            .Bezeichnung = "Dach" : .Bauteilaufbauten = 2 : .Flaeche = 80
        End With

        ' Run twice: the second run replaces the first list instead of appending to it.
        Bauteilaufbauten_Zuordnung()
        Bauteilaufbauten_Zuordnung()

        With VB_Bauteilaufbauten(2)
            ' The wall comes before the roof, so walls are listed ahead of roofs.
            Assert.Equal("Wand", .Zuweisung(1).Gruppe)
            Assert.Equal(1.0F, .Zuweisung(1).Nummer)
            Assert.Equal("AW Nord", .Zuweisung(1).Bezeichnung)
            Assert.Equal(12.5F, .Zuweisung(1).Flaeche)
            Assert.Equal("Nord", .Zuweisung(1).Himmelsrichtung)
            Assert.Equal("Dach", .Zuweisung(2).Gruppe)
            Assert.Equal(3.0F, .Zuweisung(2).Nummer)
            ' Behind the two users the next entry is empty, which marks where the list ends.
            Assert.True(String.IsNullOrEmpty(.Zuweisung(3).Gruppe))
        End With
        ' Construction 1 is used by no component, so its list is empty from the first entry on.
        Assert.True(String.IsNullOrEmpty(VB_Bauteilaufbauten(1).Zuweisung(1).Gruppe))
    End Sub

    ''' <summary>
    ''' The totals of the single-zone model gather zone 1's result sets into
    ''' VB_Allgemein.Nichtwohnbau_Einzonengebaeude and book the final energy per energy carrier in
    ''' VB_Konstante.Primaerenergiefaktor.
    ''' </summary>
    <Fact>
    Public Sub Nichtwohnbau_Einzonenmodell_Gesamtergebnisse()
        ' The factor table is loaded first because the totals are booked into its entries, 1 and
        ' 10 below.
        PE_Faktoren_Konstante_Laden()
        Variablen_Einzonengebaeude_Neu()
        VB_Einzonengebaeude.Heizung(0).Erzeuger_Energietraeger = 1
        VB_Einzonengebaeude.Nettoflaeche = 500
        ' All four result sets of zone 1 are created. Warm water and cooling stay at zero, so only
        ' heating and lighting feed the totals.
        VB_Zonen_Ergebnisse_Beleuchtung(1) = New VarBeleuchtungErgebnisse
        VB_Zonen_Ergebnisse_Warmwasser(1, 0) = New VarWarmwasserErgebnisse
        VB_Zonen_Ergebnisse_Klima(1) = New VarKlimaErgebnisse
        VB_Zonen_Ergebnisse_Heizung(1, 0) = New VarHeizungErgebnisse
        VB_Zonen_Ergebnisse_Beleuchtung(1).Q_l_f_BW_Normal.Januar = 10
        With VB_Zonen_Ergebnisse_Heizung(1, 0)
            .Q_h_f_BW_Normal = New VarErgebnisse With {.Januar = 100}
            .Q_h_f_BW_WE = New VarErgebnisse With {.Januar = 20}
            .Q_h_f_BW_aux_Normal = New VarErgebnisse With {.Januar = 3}
            .Q_h_p_Normal = New VarErgebnisse With {.Januar = 110}
        End With

        ' A second run starts from zero again.
        Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude()
        Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude()

        With VB_Allgemein.Nichtwohnbau_Einzonengebaeude
            ' Worked sum: heating 100 normal + 20 WE + 3 auxiliary = 123, plus 10 for lighting =
            ' 133. After the two runs it is still 133 and not 266. Jahr equals Januar because
            ' every other month is zero.
            Assert.Equal(133.0F, .Q_f_BW.Januar)
            Assert.Equal(133.0F, .Q_f_BW.Jahr)
            Assert.Equal(123.0F, .Q_h_f_BW.Januar)
            Assert.Equal(10.0F, .Q_l_f_BW.Januar)
            ' The actual building is not reduced: its primary energy equals the value without
            ' deduction.
            Assert.Equal(110.0F, .Q_p.Januar)
            Assert.Equal(.Q_p.Jahr, .Q_p_ohne_Abschlag.Jahr)
            ' The total net area is the building's 500, counted as one zone.
            Assert.Equal(500.0F, .Gesamtnettoflaeche)
            Assert.Equal(1.0F, .Anzahl_Zonen)
        End With
        ' The heat goes to the generator's carrier, lighting and auxiliary energy to electricity.
        Assert.Equal(120.0F, VB_Konstante.Primaerenergiefaktor(1).EE_BW_Ergebnis.Januar)
        ' Entry 1 gets the 100 + 20 of heat, and entry 10 gets the 10 of lighting + the 3 of
        ' auxiliary energy.
        Assert.Equal(13.0F, VB_Konstante.Primaerenergiefaktor(10).EE_BW_Ergebnis.Januar)
        Assert.Equal(123.0F, VB_Heizung_Einzonengebaeude.Q_h_f_BW.Jahr + VB_Heizung_Einzonengebaeude.Q_h_f_BW_aux.Jahr)
    End Sub

    ''' <summary>
    ''' Three factor loaders run in turn, and each later one overwrites the CO2 factors of the
    ''' entries it sets.
    ''' </summary>
    <Fact>
    Public Sub Emissionsfaktoren_des_GEG_und_nach_GEMIS()
        PE_Faktoren_Konstante_Laden()
        ' GEMIS is loaded over the table. Entries 0, 7 and 10 then hold its values, and entry 12
        ' keeps the table's 140.
        PE_Faktoren_Konstante_Gemis_Laden()
        With VB_Konstante
            Assert.Equal(302.0F, .Primaerenergiefaktor(0).Faktor_CO2)
            Assert.Equal(-329.0F, .Primaerenergiefaktor(7).Faktor_CO2)
            Assert.Equal(633.0F, .Primaerenergiefaktor(10).Faktor_CO2)
            ' The GEMIS set has no values for the entries from 12 on, so they keep the table's.
            Assert.Equal(140.0F, .Primaerenergiefaktor(12).Faktor_CO2)
        End With
        ' Loading the GEG set afterwards changes entry 10 from 633 to 560, so the loader called
        ' last decides.
        PE_Faktoren_Konstante_GEG_Laden()
        Assert.Equal(560.0F, VB_Konstante.Primaerenergiefaktor(10).Faktor_CO2)
        Assert.Equal(270.0F, VB_Konstante.Primaerenergiefaktor(2).Faktor_CO2)
    End Sub

    <Fact>
    Public Sub Raumsummen_bei_Neuberechnung()
        Variablen_BT_Raum_Neu(0, VB_Anzahl_BT_Raum, True)
        With VB_BT_Raum(1)
            .Bezeichnung = "Büro" : .Bruttoflaeche = 120 : .Nettoflaeche = 100 : .Nutzflaeche = 80
        End With
        ' A recalculation replaces the totals of the first run.
        Bauteil_Raum_NWB_18599_Berechnen()
        Bauteil_Raum_NWB_18599_Berechnen()
        ' One room with 80 m² usable and 100 m² net area. Two runs still give 80 and 100, not 160
        ' and 200.
        Assert.Equal(80.0F, VB_Allgemein.BauteilErgebnisse.Raum.Nutzflaeche)
        Assert.Equal(100.0F, VB_Allgemein.BauteilErgebnisse.Raum.Nettoflaeche)
    End Sub

    ''' <summary>
    ''' Berechnen_NWB_18599_Zonen_EZM gives the building's net area to the selected lighting, warm
    ''' water and heating inputs of zone 1.
    ''' </summary>
    <Fact>
    Public Sub Nichtwohnbau_Einzonenmodell_Anlagenflaechen_und_Referenzgebaeude()
        PE_Faktoren_Konstante_Laden()
        Variablen_Einzonengebaeude_Neu()
        With VB_Einzonengebaeude
            ' System number 1 is chosen for lighting, warm water and heating. The warm water and
            ' heating inputs then appear at index (1, 0).
            .Nettoflaeche = 500 : .Beleuchtung_Nr = 1 : .Warmwasser_Nr(0) = 1 : .Heizung_Nr(0) = 1
        End With
        Berechnen_NWB_18599_Zonen_EZM()
        ' The second run still gives 500 and not 1000, so the area is set, not added.
        Berechnen_NWB_18599_Zonen_EZM()
        Assert.Equal(500.0F, VB_Einzonengebaeude.Beleuchtung.Flaeche)
        Assert.Equal(500.0F, VB_Zonen_Eingaben_Warmwasser(1, 0).Flaeche)
        Assert.Equal(500.0F, VB_Zonen_Eingaben_Heizung(1, 0).Flaeche)

        VB_Zonen_Referenzgebaeude_Ergebnisse_Beleuchtung(1) = New VarBeleuchtungErgebnisse
        VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0) = New VarWarmwasserErgebnisse
        VB_Zonen_Referenzgebaeude_Ergebnisse_Klima(1) = New VarKlimaErgebnisse
        VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0) = New VarHeizungErgebnisse
        ' Only warm water (40) and heating (60) get a January demand. Two runs would give 80 and
        ' 120 if the values were added.
        VB_Zonen_Referenzgebaeude_Ergebnisse_Warmwasser(1, 0).Q_w_b_Normal = New VarErgebnisse With {.Januar = 40}
        VB_Zonen_Referenzgebaeude_Ergebnisse_Heizung(1, 0).Q_h_b_Anteil_Normal = New VarErgebnisse With {.Januar = 60}
        ' The reference building's demands start from zero on every run.
        Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude_Referenzgebaeude()
        Berechnen_NWB_18599_Gesamtergebnisse_Einzonengebaeude_Referenzgebaeude()
        Assert.Equal(40.0F, VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_w_b.Januar)
        Assert.Equal(60.0F, VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_h_b.Januar)
    End Sub

    ''' <summary>
    ''' The allowed yearly values come from the reference building's totals per m² of net area:
    ''' 50000 / 500 = 100 for final energy and 60000 / 500 = 120 for primary energy. They are
    ''' compared to three decimal places.
    ''' </summary>
    <Fact>
    Public Sub Nichtwohnbau_Einzonenmodell_Anforderungen()
        VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche = 500
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_f_HW = New VarErgebnisse With {.Jahr = 50000}
        VB_Allgemein.Nichtwohnbau_Einzonengebaeude_Referenzgebaeude.Q_p = New VarErgebnisse With {.Jahr = 60000}
        Berechnen_NWB_18599_Bewertung_EZM_Allgemein()
        Assert.Equal(100.0F, VB_Allgemein.Bewertung.Q_f_zul_Jahr, 3)
        Assert.Equal(120.0F, VB_Allgemein.Bewertung.Q_p_zul_Jahr, 3)
    End Sub

    ''' <summary>
    ''' Each percentage is the number of zones that meet a limit out of the four present: 2 / 4 = 50
    ''' % opaque, 4 / 4 = 100 % transparent and 0 / 4 = 0 % for the EH 40 transparent limit.
    ''' </summary>
    <Fact>
    Public Sub U_Durchschnitt_Anteil_der_erfuellten_Zonen()
        ' Four zones: two meet the opaque limits, all four the others, none the EH 40 transparent one.
        With VB_Allgemein.Nichtwohnbau_U_Durchschnitt
            .U_Durchschnitt_Erfuellt = True : .U_Durchschnitt_Zonen_vorh = 4
            .U_Durchschnitt_Zonen_Opake_erfuellt = 2 : .U_Durchschnitt_Zonen_Transparent_erfuellt = 4 : .U_Durchschnitt_Zonen_Lichtband_erfuellt = 4
            .U_Durchschnitt_Zonen_BEG_40_Opake_erfuellt = 2 : .U_Durchschnitt_Zonen_BEG_40_Transparent_erfuellt = 0 : .U_Durchschnitt_Zonen_BEG_40_Lichtband_erfuellt = 4
        End With
        ' The Zonen evaluation runs before the BEG one, and each fills its own fields of
        ' VB_Allgemein.Bewertung.
        Berechnen_NWB_18599_Bewertung_Zonen(500)
        Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Zonen(500)
        With VB_Allgemein.Bewertung
            Assert.Equal(50.0F, .U_Durchschnitt_Zonen_Opake_Prozent)
            Assert.Equal(100.0F, .U_Durchschnitt_Zonen_Transparent_Prozent)
            ' U_Durchschnitt_Erfuellt was True on entry and ends False, because only half the
            ' zones meet the opaque limit.
            Assert.False(.U_Durchschnitt_Erfuellt)
            Assert.Equal(50.0F, .KfW.U_Durchschnitt_Zonen_BEG_40_Opake_Prozent)
            Assert.Equal(0.0F, .KfW.U_Durchschnitt_Zonen_BEG_40_Transparent_Prozent)
            Assert.Equal(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_EH40), .KfW.U_Durchschnitt_Zonen_BEG_40_Bewertung_Text)
        End With
    End Sub

    ''' <summary>
    ''' Transparent parts (1.3 against 1.9) and light bands (2 against 3.1) stay below their limits.
    ''' Only the opaque parts (0.5 against 0.35) exceed theirs.
    ''' </summary>
    <Fact>
    Public Sub U_Durchschnitt_Einzonenmodell_ueber_der_Anforderung()
        ' The opaque parts exceed the legal mean U-value, so the building fails in every edition.
        VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 1
        Variablen_Einzonengebaeude_Neu()
        With VB_Einzonengebaeude
            .Nettoflaeche = 500
            .U_Durchschnitt_Opake_vorh = 0.5 : .U_Durchschnitt_Opake_zul = 0.35
            .U_Durchschnitt_Transparent_vorh = 1.3 : .U_Durchschnitt_Transparent_zul = 1.9
            .U_Durchschnitt_Lichtband_vorh = 2 : .U_Durchschnitt_Lichtband_zul = 3.1
        End With
        ' The three editions run in turn on the same input, and each sets U_Durchschnitt_Erfuellt
        ' again, so each check reads that edition's own result.
        Berechnen_NWB_18599_mittlerer_U_Wert_2009_2014()
        Assert.False(VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt)
        Berechnen_NWB_18599_mittlerer_U_Wert_2018()
        Assert.False(VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt)
        Berechnen_NWB_18599_mittlerer_U_Wert_2025()
        Assert.False(VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Erfuellt)
    End Sub

    ''' <summary>
    ''' Every primary energy and mean U-value flag for EH 55 and EH 40 is met. With
    ''' Foerderbedingungen_KFN_Klasse False the overall BEG rating still fails.
    ''' </summary>
    <Fact>
    Public Sub BEG_ab_12_2025_Neubau_EH_40_ohne_KFN()
        VB_Allgemein.Nichtwohnbau.U_Durchschnitt_Betrachtung = 2
        VB_Allgemein.Nichtwohnbau.Anlass_der_Berechnung = 0
        VB_Allgemein.Nichtwohnbau.Foerderbedingungen_KFN_Klasse = False
        With VB_Allgemein.Bewertung.KfW
            .QP_EH_55 = True : .QP_EH_40 = True : .U_Durchschnitt_EH_55 = True : .U_Durchschnitt_EH_40 = True
            ' The result of an earlier run.
            .Anforderung_erfuellt = True : .Gesamt_Bewertung_Text = "EH 40"
        End With
        Berechnen_NWB_18599_Bewertung_BEG_ab_12_2025_Gesamtbewertung()
        ' The True and the "EH 40" text left from the earlier run are replaced, not kept.
        Assert.False(VB_Allgemein.Bewertung.KfW.Anforderung_erfuellt)
        Assert.Equal(MySprache(Global.Start.My.MySettingsProperty.Settings.Beschriftung_EH_nicht_erfuellt), VB_Allgemein.Bewertung.KfW.Gesamt_Bewertung_Text)
    End Sub

    <Fact>
    Public Sub Primaerenergiefaktoren_je_Gesetz()
        ' Sets the version, then Typ 6, then new values for all variables. A full calculation is
        ' then run with law 14 set in the non-residential settings.
        Modul_Version.Version_Setzen()
        VB_Version.Typ = 6
        Variablen_Alle_Neu()
        VB_Version.Onlineberechnung = True
        VB_Allgemein.Nichtwohnbau_Allgemein.Energiegesetzgebung = 14
        VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart = 0
        ' The factors an earlier calculation after law 12 left.
        VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Insgesamt = 2.8
        VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 1.8
        Alles_Berechnen()
        Assert.Equal(2.2F, VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Insgesamt)
        Assert.Equal(1.5F, VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)

        ' A value the user entered stays for every law.
        VB_Version.Typ = 7
        ' With Typ 7 the law is set in the residential settings.
        VB_Allgemein.Wohnbau_Allgemein.Energiegesetz = 9
        With VB_Konstante.Primaerenergiefaktor(10)
            ' With PE_Faktor_eigener_Wert set, the recalculation keeps the entered 1.2.
            .PE_Faktor_eigener_Wert = True : .PE_Faktor_Erneuerbarer_Anteil = 1.2
        End With
        Alles_Berechnen()
        Assert.Equal(1.2F, VB_Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil)
    End Sub

End Class
