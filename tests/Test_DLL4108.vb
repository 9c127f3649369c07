Imports DLL_4108
Imports DLL_Structure.Class_Structure

''' <summary>
''' Drives the DLL_4108 calculation classes directly, with no screens, and compares their stored
''' results with values worked by hand. Each test takes the constants from Konstante and sets them
''' on every class before Berechnung. A component class (Class_Wand, Class_Dach, Class_Dachfenster,
''' Class_Fenster) fills its DLL_Bauteil record, and that record is then handed to the monthly
''' balance Class_4108_6. The heating tests wrap one Var4701Heizung record in a residential record
''' through Wohnbau and run Class_4701_Heizung through Heizung_Rechnen. On both the balance and the
''' heating class, Clear is called before any input record is written.
''' </summary>
Public Class Test_DLL4108

    ''' <summary>
    ''' Builds the constants every test shares: a volume factor, two heating-period lengths and a
    ''' 12-element primary-energy table (ReDim 11) with only index 0 (Erdgas, 1.1) and index 10
    ''' (Strom, 1.8) filled. The 4701-10 tests multiply by the 1.1 for energy carrier 0, which is
    ''' also the carrier when none is set, so changing that entry changes their expected q_H_P.
    ''' </summary>
    Private Shared Function Konstante() As VarKonstante
        Dim K As New VarKonstante
        K.Faktor_Volumenumrechnung_4108 = 0.32
        K.Dauer_Heizperiode_4701_10 = 185
        K.Dauer_Heizperiode_4701_12 = 275
        ReDim K.Primaerenergiefaktor(11)
        K.Primaerenergiefaktor(0).Name_Kurz = "Erdgas"
        K.Primaerenergiefaktor(0).PE_Faktor_Erneuerbarer_Anteil = 1.1
        K.Primaerenergiefaktor(10).Name_Kurz = "Strom"
        K.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil = 1.8
        Return K
    End Function

    ' One wall (200 m², U 0.5) computed by Class_Wand, then the DIN 4108-6 monthly balance for
    ' January: HT = 100, HV = 0.8·0.34·0.6·500 = 81.6, losses (100 + 81.6)·15 = 2724, internal
    ' gains 5·160 m²·3 = 2400, tau = 50·500/181.6, a = 1 + tau/16, Q = losses − eta·gains.
    <Fact>
    Public Sub Monatsbilanz_Heizwaermebedarf_Januar()
        Dim K As VarKonstante = Konstante()
        ' Only January's loss and gain constants are set, so only the January figures are checked.
        K.Klimazone.Verlustkonstante.Januar = 15
        K.Klimazone.Gewinnkonstante.Januar = 3

        Dim Wand As New Class_Wand
        Wand.Konstante = K
        Wand.DLL_Bauteil.Aktiv = True
        Wand.DLL_Bauteil.Bezeichnung = "AW 1"
        Wand.DLL_Bauteil.Flaeche = 200
        Wand.DLL_Bauteil.UWert = 0.5
        ' The computed record, not the Class_Wand object, is what the balance takes; 200 m² · 0.5
        ' gives the HT of 100.
        Wand.Berechnung()

        Dim Bilanz As New Class_4108_6
        Bilanz.Konstante = K
        Bilanz.DLL_Anzahl_Wand = 1
        ' The wall count is set before Clear, and the record goes into index 1 only after Clear,
        ' the order this test keeps.
        Bilanz.Clear()
        ' With the volume factor 0.32 this gross volume gives the 500 · 0.32 = 160 m² used for the
        ' internal gains and for dividing Q_h_a into Q_h_m2.
        Bilanz.DLL_Wohnbau.Bruttovolumen = 500
        Bilanz.DLL_Wohnbau.Geschosshoehe = 2.75
        Bilanz.DLL_Bauteil_Wand(1) = Wand.DLL_Bauteil
        Bilanz.Berechnung()

        ' Worked: gamma = 2400 / 2724 ≈ 0.881 and tau = 25000 / 181.6 ≈ 137.7, so a ≈ 9.60 and Eta
        ' ≈ 0.704 / 0.739 ≈ 0.952. January then needs about 2724 − 2285 ≈ 438.5, which is about
        ' 2.74 per m².
        Dim Gamma As Double = 2400 / 2724.0
        Dim a As Double = 1 + 50 * 500 / 181.6 / 16
        Dim Eta As Double = (1 - Gamma ^ a) / (1 - Gamma ^ (a + 1))
        With Bilanz.DLL_Wohnbau.Ergebnisse_Projekt
            Assert.Equal(100, .HT, 3)
            Assert.Equal(81.6, .HV, 3)
            Assert.Equal(2724 - 2400 * Eta, .MBV.HWB.Januar, 1)
            ' Equality with the January value shows that no other month adds to the annual demand
            ' in this setup.
            Assert.Equal(.MBV.HWB.Januar, .Q_h_a, 3)
            Assert.Equal(.Q_h_a / 160, .Q_h_m2, 3)
        End With

        ' A flat roof and a horizontal roof window (-8) take the horizontal radiation Solar_0.
        ' Opaque roof 100 m², U 0.5, RSE 0.04: 0.5 · 100 · 0.04 · (100 / 2 − 20) · 0.744 = 44.64,
        ' the reference with its U 0.2: 17.856. Window 2 m², g 0.6, 0.9 · 1 · 0.7 · 0.9 = 0.567.
        K.Klimazone.Solar_0.Januar = 100
        Dim Dach As New Class_Dach
        Dach.Konstante = K
        With Dach.DLL_Bauteil
            .Aktiv = True : .Bezeichnung = "Flachdach" : .Flaeche = 100 : .UWert = 0.5 : .Opak = 1 : .Himmelsrichtung = -8
        End With
        Dach.Berechnung()
        Assert.Equal(44.64, Dach.DLL_Bauteil.OpakErgebnisse.Januar, 2)
        Assert.Equal(17.856, Dach.DLL_Bauteil.OpakErgebnisse_Referenz.Januar, 2)
        ' With Berechnungsart 2 the result uses the Herstellerwerte area 2 m² and g 0.6: 100 · 2 ·
        ' 0.6 · 0.567 · 0.744 ≈ 50.62.
        Dim Dachfenster As New Class_Dachfenster
        Dachfenster.Konstante = K
        With Dachfenster.DLL_Bauteil
            .Aktiv = True : .Bezeichnung = "Lichtkuppel" : .Himmelsrichtung = -8 : .Verschattung_Standard = True
            .Berechnungsart = 2 : .Herstellerwerte_Flaeche = 2 : .Herstellerwerte_UWert = 1.3 : .Herstellerwerte_GWert = 0.6
        End With
        Dachfenster.Berechnung()
        Assert.Equal(100 * 2 * 0.6 * 0.567 * 0.744, Dachfenster.DLL_Bauteil.SolarErgebnisse.Januar, 2)
    End Sub

    ' Window U-value per DIN EN ISO 10077-1 through Class_Fenster: 1.2 × 1.4 m, frame 0.1 m,
    ' Ug 1.1, Uf 1.4, Psi 0.06: Ag = 1.0·1.2 = 1.2, Af = 0.48, lg = 4.4, so
    ' Uw = (1.32 + 0.672 + 0.264) / 1.68 = 1.342857.
    <Fact>
    Public Sub Fenster_UWert_aus_Verglasung_Rahmen_Abstandshalter()
        Dim Fenster As New DLL_4108.Class_Fenster
        Fenster.Konstante = Konstante()
        With Fenster.DLL_Bauteil
            .Aktiv = True
            .Bezeichnung = "F 1"
            .Berechnungsart = 0
            .Fensterbreite = 1.2
            .Fensterhoehe = 1.4
            .Fensteranzahl = 2
            ' The glazing area comes from subtracting the frame twice from each side: (1.2 − 0.2)
            ' · (1.4 − 0.2) = 1.2 m². The frame area is 1.68 − 1.2 = 0.48 m², and the glass edge
            ' length is 2 · (1.0 + 1.2) = 4.4 m.
            .Rahmendicke = 0.1
            .Verglasung.UWert = 1.1
            .Verglasung.GWert = 0.6
            .Rahmen.UWert = 1.4
            .Abstandshalter.UWert = 0.06
        End With
        Fenster.Berechnung()
        ' Flaeche counts both windows (1.2 · 1.4 · 2 = 3.36), while UWert_Gesamt and GWert_Gesamt
        ' stay per window; the total g equals the glazing's 0.6.
        Assert.Equal(3.36, Fenster.DLL_Bauteil.Flaeche, 3)
        Assert.Equal(1.342857, Fenster.DLL_Bauteil.UWert_Gesamt, 4)
        Assert.Equal(0.6, Fenster.DLL_Bauteil.GWert_Gesamt, 4)
    End Sub

    ''' <summary>
    ''' Gives the heating calculation a fixed demand of 60 kWh/m² on 150 m² useful area. Q_H, Q_W
    ''' and Q_V each get one element, so result index 0 exists for the single system.
    ''' </summary>
    Private Shared Function Wohnbau(ByVal Heizung As Var4701Heizung) As VarWohnbau
        Dim W As New VarWohnbau
        W.ANutz = 150
        ReDim W.Heizung(0)
        W.Heizung(0) = Heizung
        ReDim W.Ergebnisse_Projekt.Q_H(0)
        ReDim W.Ergebnisse_Projekt.Q_W(0)
        ReDim W.Ergebnisse_Projekt.Q_V(0)
        W.Ergebnisse_Projekt.Q_h_m2 = 60
        Return W
    End Function

    ''' <summary>
    ''' The three stage losses 1.1 + 2 + 0.5 lift the demand of 60 to 63.6, and their auxiliary
    ''' entries add up to the 0.8 in every expected auxiliary value. Generator 2 stays at 1000 in
    ''' the tests that expect generator 1 to carry the whole share (Anteil_H_g_1 = 1.0).
    ''' </summary>
    Private Shared Function Heizung_Hersteller_Verluste() As Var4701Heizung
        Dim H As New Var4701Heizung
        H.q_h_Anteil = 100
        H.q_h_ce_verfahren = 3 : H.q_h_ce_Hersteller_Verlust = 1.1 : H.q_h_ce_Hersteller_Hilfsenergie = 0.2
        H.q_h_d_verfahren = 3 : H.q_h_d_Hersteller_Verlust = 2 : H.q_h_d_Hersteller_Hilfsenergie = 0.5
        H.q_h_s_verfahren = 3 : H.q_h_s_Hersteller_Verlust = 0.5 : H.q_h_s_Hersteller_Hilfsenergie = 0.1
        H.q_h_g_Erzeuger_2 = 1000
        Return H
    End Function

    ''' <summary>
    ''' Runs the project building (reference flag False) and returns result slot 0. Clear comes
    ''' before DLL_Wohnbau is assigned.
    ''' </summary>
    Private Shared Function Heizung_Rechnen(ByVal H As Var4701Heizung) As VarHeizung4701Ergebnisse
        Dim Heizung As New Class_4701_Heizung
        Heizung.Konstante = Konstante()
        Heizung.DLL_Referenzgebaeude = False
        Heizung.Clear()
        Heizung.DLL_Wohnbau = Wohnbau(H)
        Heizung.Berechnung()
        Return Heizung.DLL_Wohnbau.Ergebnisse_Projekt.Q_H(0)
    End Function

    ' DIN 4701-10 heating system, 150 m², demand 60 kWh/m²: q_H_Outg = 60 + 1.1 + 2 + 0.5 = 63.6,
    ' condensing boiler 55/45 (e = 1.01, auxiliary 0.5 + 50/150) on gas (fP 1.1), auxiliary energy
    ' 0.8 + 0.8333 on electricity (fP 1.8).
    <Fact>
    Public Sub Heizung_4701_10_Endenergie_und_Primaerenergie()
        Dim H As Var4701Heizung = Heizung_Hersteller_Verluste()
        H.q_h_g_Erzeuger_1 = 3
        H.q_h_g_Energietraeger_1 = 0

        ' Worked: q_H_E = 63.6 · 1.01 = 64.236, q_H_P = 64.236 · 1.1 ≈ 70.66 and auxiliary 0.8 +
        ' 0.5 + 0.333 ≈ 1.633, so Q_f = (64.236 + 1.633) · 150 ≈ 9880.4.
        Dim Q As VarHeizung4701Ergebnisse = Heizung_Rechnen(H)
        Assert.Equal(63.6, Q.q_H_Outg, 3)
        Assert.Equal(1.0, Q.Anteil_H_g_1, 4)
        Assert.Equal(63.6 * 1.01, Q.q_H_E, 3)
        Assert.Equal(63.6 * 1.01 * 1.1, Q.q_H_P, 3)
        Assert.Equal(0.8 + 0.5 + 50 / 150, Q.q_H_HE_E, 3)
        Assert.Equal((63.6 * 1.01 + 0.8 + 0.5 + 50 / 150) * 150, Q.Q_f, 0)
        Assert.Equal("Erdgas", Q.q_H_fP_Name_1)
        Assert.False(Q.Fehler_q_H_g)
    End Sub

    ' Shares: second generator 30 %, solar 10 %, the heat pump carries the remaining 60 % with the
    ' expenditure 1 / annual performance factor 4 = 0.25.
    <Fact>
    Public Sub Heizung_4701_10_Deckungsanteile_und_Jahresarbeitszahl()
        Dim H As Var4701Heizung = Heizung_Hersteller_Verluste()
        H.q_h_g_Erzeuger_1 = 7
        H.q_h_g_Energietraeger_1 = 10
        ' With the check set, the expenditure is taken from the entered factor: 1 / 4 = 0.25.
        H.q_h_g_Detailwert_Check_Jahresarbeitszahl_1 = True
        H.q_h_g_Detailwert_Jahresarbeitszahl_1 = 4
        H.q_h_g_Erzeuger_2 = 3
        H.q_h_g_Deckungsanteil_2 = 0.3
        H.q_h_g_Erzeuger_3 = 1
        H.q_h_g_Deckungsanteil_3 = 0.1

        ' Generator 1 keeps 1 − 0.3 − 0.1 = 0.6 and needs 63.6 · 0.6 · 0.25 = 9.54. Generator 2,
        ' the same code 3 as in the first test, needs 63.6 · 0.3 · 1.01 ≈ 19.27. Generator 3 has
        ' no final energy, but its share counts as 63.6 · 0.1 · 150 = 954 in
        ' EE_Klasse_Q_Solarthermie.
        Dim Q As VarHeizung4701Ergebnisse = Heizung_Rechnen(H)
        Assert.Equal(0.6, Q.Anteil_H_g_1, 4)
        Assert.Equal(0.25, Q.e_H_g_1, 4)
        Assert.Equal(63.6 * 0.6 * 0.25, Q.q_H_E_1, 3)
        Assert.Equal(63.6 * 0.3 * 1.01, Q.q_H_E_2, 3)
        Assert.Equal(0, Q.q_H_E_3, 4)
        Assert.Equal(63.6 * 0.1 * 150, Q.EE_Klasse_Q_Solarthermie, 0)
    End Sub

    ' Each kind of generator that the lists offer has its figure and its auxiliary-energy rule:
    ' heating 97 electric and 99 gas room heater without auxiliary energy; hot water (method 2,
    ' 150 m²) existing oil boiler with burner exchange, low-temperature and condensing boilers,
    ' heat pump and gas water heater with 0.3 + 30/150, district heating and electric without.
    <Fact>
    Public Sub Erzeuger_4701_10_der_Auswahllisten_haben_Aufwandszahl_und_Hilfsenergie()
        ' Each case is {generator code, expected expenditure, extra auxiliary} and runs the full
        ' calculation on carrier 0; for code 99, q_H_P = 63.6 · 1.35 · 1.1 = 94.446 and the
        ' auxiliary stays 0.8.
        For Each Fall As Double() In {New Double() {97, 1, 0}, New Double() {99, 1.35, 0}}
            Dim H As Var4701Heizung = Heizung_Hersteller_Verluste()
            H.q_h_g_Erzeuger_1 = Fall(0)
            Dim Q As VarHeizung4701Ergebnisse = Heizung_Rechnen(H)
            Assert.Equal(Fall(1), Q.e_H_g_1, 4)
            Assert.Equal(63.6 * Fall(1) * 1.1, Q.q_H_P, 3)
            Assert.Equal(0.8 + Fall(2), Q.q_H_HE_E, 3)
            Assert.False(Q.Fehler_q_H_g)
        Next

        ' One instance serves all cases because Berechnung_q_TW_g takes its inputs as arguments
        ' and returns a results record. Each case gets a fresh Ergebnisse with one Q_W slot of 150
        ' m².
        Dim Warmwasser As New Class_4701_Warmwasser
        Warmwasser.Konstante = Konstante()
        ' Each case is {generator code, expected e_TW_g_1, expected q_TW_g_HE_1}, all with method
        ' 2.
        For Each Fall As Double() In {New Double() {48, 1.6, 0.5}, New Double() {61, 1.27, 0.5}, New Double() {73, 1.16, 0.5}, New Double() {82, 0.41, 0.5}, New Double() {99, 1.3, 0.5}, New Double() {90, 1.14, 0}, New Double() {98, 1, 0}}
            Dim Ergebnisse As New VarWohnbauErgebnisse
            ReDim Ergebnisse.Q_W(0)
            Ergebnisse.Q_W(0).Nutzflaeche = 150
            Dim W As New Var4701Warmwasser
            W.q_tw_g_verfahren = 2
            W.q_tw_g_Erzeuger_1 = Fall(0)
            With Warmwasser.Berechnung_q_TW_g(W, Ergebnisse, 0).Q_W(0)
                Assert.Equal(Fall(1), .e_TW_g_1, 4)
                Assert.Equal(Fall(2), .q_TW_g_HE_1, 4)
                Assert.False(.Fehler_q_TW_g)
            End With
        Next
    End Sub

End Class
