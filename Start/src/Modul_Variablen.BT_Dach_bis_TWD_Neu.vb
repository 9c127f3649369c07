' Resets building-component records held in module-level arrays to fixed starting values: roofs,
' basements, Abseite elements, rooms, windows, roof windows, winter gardens and TWD elements.
' Every routine follows one pattern. When Erststart is set, it first reallocates the whole array
' to the matching VB_Anzahl_ upper bound, which discards every earlier entry. It then overwrites
' each record from von through bis. Window and roof-window defaults are copied from the glazing,
' frame and spacer tables in VB_Konstante, so those tables must be filled before either routine
' runs.
Imports DLL_18599
Imports DLL_4108
Imports DLL_Lock
Imports DLL_Structure
Imports DLL_6946

Partial Public Module Modul_Variablen

    '-- Bauteillisten (Allgemeine Variablen unter 'Hauptmodul') --

    'Bauteile


    Public Sub Variablen_BT_Dach_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        ' ReDim without Preserve replaces the roof array, so after a first-start call only records
        ' von..bis carry these defaults and the rest hold whatever ReDim gives them. Example:
        ' VB_Anzahl_BT_Dach = 10 yields indices 0 through 10, eleven records. With Erststart False
        ' the size is kept and only the given range is touched, so von=3, bis=5 resets records 3,
        ' 4 and 5 and leaves all other roofs as they were.
        If (Erststart) Then
            ReDim VB_BT_Dach(VB_Anzahl_BT_Dach)
        End If

        ' The Single counter is used directly as an array index through implicit conversion, so
        ' whole-number bounds address exactly those records. If von is greater than bis the body
        ' never runs. A bis above the array's upper bound raises an index error part way through,
        ' after the lower records have already been reset.
        For n As Single = von To bis
            VB_BT_Dach(n).Bezeichnung = ""
            VB_BT_Dach(n).Aktiv = True
            VB_BT_Dach(n).Flaeche = 0
            VB_BT_Dach(n).Flaeche_Formel = ""
            VB_BT_Dach(n).UWert = 0.0
            VB_BT_Dach(n).FX = 0
            ' -7 is the orientation default every component type in this module receives, windows
            ' and TWD included.
            VB_BT_Dach(n).Himmelsrichtung = -7 'Dach
            VB_BT_Dach(n).Nutzungsart = 0
            VB_BT_Dach(n).Opak = 0
            VB_BT_Dach(n).Opak_Material = 10
            ' Neigung starts at 45 for roofs, against 0 for basements and Abseite elements and 90
            ' for windows and roof windows.
            VB_BT_Dach(n).Neigung = 45
            ' Each envelope record starts in zone 1 with Zone2 = 0. Keller, Abseite, Fenster and
            ' Dachfenster use the same three values, and Raum also sets Zone1 = 1.
            VB_BT_Dach(n).Zone_Bauteillage = 1
            VB_BT_Dach(n).Zone1 = 1
            VB_BT_Dach(n).Zone2 = 0
            VB_BT_Dach(n).Bauteilaufbauten = 0
            ' Dach and Keller are the only types here whose Berechnung_Fensterflaechenanteil
            ' starts False; Abseite, Fenster, Dachfenster and TWD start True.
            VB_BT_Dach(n).Berechnung_Fensterflaechenanteil = False '-- Dach
            VB_BT_Dach(n).Bauteilverfahren = 0
            VB_BT_Dach(n).FX = 0
            VB_BT_Dach(n).Bezeichnungszusatz = ""
            ' Derived results and display texts (UA, FXUA, FX_Ausgabe, the long and short names,
            ' Abzugsflaeche, Nettoflaeche) are cleared as well, so a reused slot keeps no figure
            ' from the component it held before.
            VB_BT_Dach(n).UA = 0
            VB_BT_Dach(n).FXUA = 0
            VB_BT_Dach(n).RSI = 0
            VB_BT_Dach(n).RSE = 0
            VB_BT_Dach(n).FX_Ausgabe = 0
            VB_BT_Dach(n).Opak_Lang = ""
            VB_BT_Dach(n).Nutzungsart_Lang = ""
            VB_BT_Dach(n).Himmelsrichtung_Kurz = ""
            VB_BT_Dach(n).Himmelsrichtung_Lang = ""
            VB_BT_Dach(n).Himmelsrichtung_Offset = 0
            VB_BT_Dach(n).Abzugsflaeche = 0
            VB_BT_Dach(n).Nettoflaeche = 0

        Next

    End Sub

    ''' <summary>
    ''' Resets basement records with the roof routine's pattern and fields, but Neigung starts at 0.
    ''' The routine also clears the floor-slab dimensions and the two resistance fields that only
    ''' basements carry.
    ''' </summary>
    Public Sub Variablen_BT_Keller_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        If (Erststart) Then
            ' As with roofs, a first-start call reallocates the basement array to
            ' VB_Anzahl_BT_Keller and drops all existing basement entries.
            ReDim VB_BT_Keller(VB_Anzahl_BT_Keller)
        End If

        For n As Single = von To bis
            VB_BT_Keller(n).Bezeichnung = ""
            VB_BT_Keller(n).Aktiv = True
            VB_BT_Keller(n).Flaeche = 0
            VB_BT_Keller(n).Flaeche_Formel = ""
            VB_BT_Keller(n).UWert = 0.0
            VB_BT_Keller(n).FX = 0
            VB_BT_Keller(n).Himmelsrichtung = -7 'Keller
            VB_BT_Keller(n).Nutzungsart = 0
            VB_BT_Keller(n).Opak = 0
            VB_BT_Keller(n).Opak_Material = 10
            VB_BT_Keller(n).Neigung = 0
            VB_BT_Keller(n).Zone_Bauteillage = 1
            VB_BT_Keller(n).Zone1 = 1
            VB_BT_Keller(n).Zone2 = 0
            VB_BT_Keller(n).Bauteilaufbauten = 0
            VB_BT_Keller(n).Berechnung_Fensterflaechenanteil = False 'Keller
            VB_BT_Keller(n).Bauteilverfahren = 0
            ' Floor-slab area and perimeter each pair a number with a formula text. Both halves
            ' are cleared together, so value and formula agree again after the reset.
            VB_BT_Keller(n).Bodenplattenmass_Flaeche = 0
            VB_BT_Keller(n).Bodenplattenmass_Flaeche_Formel = ""
            VB_BT_Keller(n).Bodenplattenmass_Umfang = 0
            VB_BT_Keller(n).Bodenplattenmass_Umfang_Formel = ""
            VB_BT_Keller(n).Waermedurchlasswiderstand_Randdaemmung = 0
            VB_BT_Keller(n).Waermedurchlasswiderstand_erdberuehrter_Waende = 0
            VB_BT_Keller(n).FX = 0
            VB_BT_Keller(n).Bezeichnungszusatz = ""
            VB_BT_Keller(n).UA = 0
            VB_BT_Keller(n).FXUA = 0
            VB_BT_Keller(n).RSI = 0
            VB_BT_Keller(n).RSE = 0
            VB_BT_Keller(n).FX_Ausgabe = 0
            VB_BT_Keller(n).Opak_Lang = ""
            VB_BT_Keller(n).Nutzungsart_Lang = ""
            VB_BT_Keller(n).Himmelsrichtung_Kurz = ""
            VB_BT_Keller(n).Himmelsrichtung_Lang = ""
            VB_BT_Keller(n).Himmelsrichtung_Offset = 0
            VB_BT_Keller(n).Abzugsflaeche = 0
            VB_BT_Keller(n).Nettoflaeche = 0

        Next

    End Sub

    ''' <summary>
    ''' Resets Abseite records with the same field set as roofs. The differences are Neigung 0 and
    ''' Berechnung_Fensterflaechenanteil True.
    ''' </summary>
    Public Sub Variablen_BT_Abseite_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        If (Erststart) Then
            ReDim VB_BT_Abseite(VB_Anzahl_BT_Abseite)
        End If

        ' Only records von through bis are overwritten; an empty range (von > bis) leaves the
        ' array as the optional ReDim left it.
        For n As Single = von To bis
            VB_BT_Abseite(n).Bezeichnung = ""
            VB_BT_Abseite(n).Aktiv = True
            VB_BT_Abseite(n).Flaeche = 0
            VB_BT_Abseite(n).Flaeche_Formel = ""
            VB_BT_Abseite(n).UWert = 0.0
            VB_BT_Abseite(n).FX = 0
            VB_BT_Abseite(n).Himmelsrichtung = -7 'Abseite
            VB_BT_Abseite(n).Nutzungsart = 0
            VB_BT_Abseite(n).Opak = 0
            VB_BT_Abseite(n).Opak_Material = 10
            VB_BT_Abseite(n).Neigung = 0
            VB_BT_Abseite(n).Zone_Bauteillage = 1
            VB_BT_Abseite(n).Zone1 = 1
            VB_BT_Abseite(n).Zone2 = 0
            VB_BT_Abseite(n).Bauteilaufbauten = 0
            VB_BT_Abseite(n).Berechnung_Fensterflaechenanteil = True 'Abseite
            VB_BT_Abseite(n).Bauteilverfahren = 0
            VB_BT_Abseite(n).FX = 0
            VB_BT_Abseite(n).Bezeichnungszusatz = ""
            VB_BT_Abseite(n).UA = 0
            VB_BT_Abseite(n).FXUA = 0
            VB_BT_Abseite(n).RSI = 0
            VB_BT_Abseite(n).RSE = 0
            VB_BT_Abseite(n).FX_Ausgabe = 0
            VB_BT_Abseite(n).Opak_Lang = ""
            VB_BT_Abseite(n).Nutzungsart_Lang = ""
            VB_BT_Abseite(n).Himmelsrichtung_Kurz = ""
            VB_BT_Abseite(n).Himmelsrichtung_Lang = ""
            VB_BT_Abseite(n).Himmelsrichtung_Offset = 0
            VB_BT_Abseite(n).Abzugsflaeche = 0
            VB_BT_Abseite(n).Nettoflaeche = 0

        Next

    End Sub


    ''' <summary>
    ''' Room records carry only areas, volumes, their formula texts, the Aktiv flag and a zone.
    ''' </summary>
    Public Sub Variablen_BT_Raum_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        If (Erststart) Then
            ReDim VB_BT_Raum(VB_Anzahl_BT_Raum)
        End If

        For n As Single = von To bis

            VB_BT_Raum(n).Bezeichnung = ""
            VB_BT_Raum(n).Aktiv = True
            VB_BT_Raum(n).Bruttoflaeche = 0.0
            VB_BT_Raum(n).Nettoflaeche = 0.0
            VB_BT_Raum(n).Nutzflaeche = 0.0
            VB_BT_Raum(n).Bruttovolumen = 0.0
            VB_BT_Raum(n).Lueftungsvolumen = 0.0
            ' Unlike the envelope routines, which clear formula fields to an empty string, room
            ' formulas restart as the text "0", matching the numeric 0.0 values above.
            VB_BT_Raum(n).Bruttoflaeche_Formel = "0"
            VB_BT_Raum(n).Lueftungsvolumen_Formel = "0"
            VB_BT_Raum(n).Bruttovolumen_Formel = "0"
            VB_BT_Raum(n).Nettoflaeche_Formel = "0"
            VB_BT_Raum(n).Nutzflaeche_Formel = "0"
            VB_BT_Raum(n).Zone1 = 1


        Next

    End Sub


    ''' <summary>
    ''' Resets window records. Each record gets a fresh g-value array and then copies of the default
    ''' glazing, frame and spacer properties from the VB_Konstante tables; the remaining fields are
    ''' literal defaults.
    ''' </summary>
    Public Sub Variablen_BT_Fenster_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        If (Erststart) Then
            ReDim VB_BT_Fenster(VB_Anzahl_BT_Fenster)
        End If

        ' Each pass first gives the record its own GWert_tot array sized to
        ' VB_Anzahl_Verschattung, so the lines below copy element values instead of sharing the
        ' table's array. That size must be at least 17, because entries 1 through 17 are written;
        ' entry 0 keeps the value ReDim assigns.
        For n As Single = von To bis

            'Hauptmodul (Benutzeroberfläche)
            ReDim VB_BT_Fenster(n).Verglasung.GWert_tot(VB_Anzahl_Verschattung)

            VB_BT_Fenster(n).Bezeichnung = ""
            VB_BT_Fenster(n).Aktiv = True
            VB_BT_Fenster(n).Fensterbreite = 0
            VB_BT_Fenster(n).Fensterhoehe = 0
            VB_BT_Fenster(n).Bruestungshoehe = 0
            VB_BT_Fenster(n).Rahmendicke = 0.1
            VB_BT_Fenster(n).Fensteranzahl = 1

            ' Verglasung_Auswahl indexes VB_Konstante.Verglasung. The record stores copies of that
            ' entry's name, U, g, angle and type values field by field rather than keeping only
            ' the index.
            VB_BT_Fenster(n).Verglasung_Auswahl = 2 'Zweifachverglasung mit einer beschichteten Scheibe (ug <= 1,8 W(m²K)
            VB_BT_Fenster(n).Verglasung.Name = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).Name
            VB_BT_Fenster(n).Verglasung.UWert = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).UWert
            VB_BT_Fenster(n).Verglasung.GWert = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert
            VB_BT_Fenster(n).Verglasung.Teta_e = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).Teta_e
            VB_BT_Fenster(n).Verglasung.Teta_D65 = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).Teta_D65
            VB_BT_Fenster(n).Verglasung.Sonnenschutzverglasung = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).Sonnenschutzverglasung
            VB_BT_Fenster(n).Verglasung.Glastyp = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).Glastyp
            ' Only indices 1 to 17 are copied. Index 0, and any entries above 17 that a larger
            ' VB_Anzahl_Verschattung allows, keep the values ReDim gave them.
            VB_BT_Fenster(n).Verglasung.GWert_tot(1) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(1)
            VB_BT_Fenster(n).Verglasung.GWert_tot(2) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(2)
            VB_BT_Fenster(n).Verglasung.GWert_tot(3) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(3)
            VB_BT_Fenster(n).Verglasung.GWert_tot(4) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(4)
            VB_BT_Fenster(n).Verglasung.GWert_tot(5) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(5)
            VB_BT_Fenster(n).Verglasung.GWert_tot(6) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(6)
            VB_BT_Fenster(n).Verglasung.GWert_tot(7) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(7)
            VB_BT_Fenster(n).Verglasung.GWert_tot(8) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(8)
            VB_BT_Fenster(n).Verglasung.GWert_tot(9) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(9)
            VB_BT_Fenster(n).Verglasung.GWert_tot(10) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(10)
            VB_BT_Fenster(n).Verglasung.GWert_tot(11) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(11)
            VB_BT_Fenster(n).Verglasung.GWert_tot(12) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(12)
            VB_BT_Fenster(n).Verglasung.GWert_tot(13) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(13)
            VB_BT_Fenster(n).Verglasung.GWert_tot(14) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(14)
            VB_BT_Fenster(n).Verglasung.GWert_tot(15) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(15)
            VB_BT_Fenster(n).Verglasung.GWert_tot(16) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(16)
            VB_BT_Fenster(n).Verglasung.GWert_tot(17) = VB_Konstante.Verglasung(VB_BT_Fenster(n).Verglasung_Auswahl).GWert_tot(17)

            ' Frame and spacer both start at table entry 0, so VB_Konstante.Rahmen and
            ' VB_Konstante.Abstandshalter must have an element at index 0.
            VB_BT_Fenster(n).Rahmen_Auswahl = 0
            VB_BT_Fenster(n).Rahmen.Name = VB_Konstante.Rahmen(VB_BT_Fenster(n).Rahmen_Auswahl).Name
            VB_BT_Fenster(n).Rahmen.UWert = VB_Konstante.Rahmen(VB_BT_Fenster(n).Rahmen_Auswahl).UWert

            VB_BT_Fenster(n).Abstandshalter_Auswahl = 0
            VB_BT_Fenster(n).Abstandshalter.Name = VB_Konstante.Abstandshalter(VB_BT_Fenster(n).Abstandshalter_Auswahl).Name
            VB_BT_Fenster(n).Abstandshalter.UWert = VB_Konstante.Abstandshalter(VB_BT_Fenster(n).Abstandshalter_Auswahl).UWert

            VB_BT_Fenster(n).Nutzungsart = 0
            VB_BT_Fenster(n).Himmelsrichtung = -7 'Fenster
            VB_BT_Fenster(n).Neigung = 90
            VB_BT_Fenster(n).Zone_Bauteillage = 1
            VB_BT_Fenster(n).Zone1 = 1
            VB_BT_Fenster(n).Zone2 = 0

            VB_BT_Fenster(n).Sonnenschutz_Art = 0
            VB_BT_Fenster(n).Sonnenschutz_Typ = 0
            ' Shading starts in standard mode: the individual factors F_h, F_o and F_f are 0, and
            ' only Faktor_FF has a non-zero default.
            VB_BT_Fenster(n).Verschattung_Standard = True
            VB_BT_Fenster(n).Faktor_F_h = 0
            VB_BT_Fenster(n).Faktor_F_o = 0
            VB_BT_Fenster(n).Faktor_F_f = 0
            VB_BT_Fenster(n).Faktor_FF = 0.7 'Standardwert
            ' The daylight area starts with a depth of 5 and a width of 0.
            VB_BT_Fenster(n).Tageslichtbereich_Tiefe = 5
            VB_BT_Fenster(n).Tageslichtbereich_Breite = 0
            VB_BT_Fenster(n).Bemerkung = ""
            ' Only window records carry a Wintergarten link and the four _w factors (0.9, 1, 0.9,
            ' 0.9). The winter-garden routine resets the matching _e factors on its own array.
            VB_BT_Fenster(n).Wintergarten = 0 'kein Wintergarten
            VB_BT_Fenster(n).Faktor_F_S_w = 0.9
            VB_BT_Fenster(n).Faktor_F_C_w = 1
            VB_BT_Fenster(n).Faktor_F_F_w = 0.9
            VB_BT_Fenster(n).Faktor_F_W_w = 0.9
            VB_BT_Fenster(n).Berechnung_Fensterflaechenanteil = True
            ' All manufacturer values start at zero with an empty area formula, together with
            ' Berechnungsart 0 and Referenzfenster 0.
            VB_BT_Fenster(n).Berechnungsart = 0
            VB_BT_Fenster(n).Herstellerwerte_Flaeche = 0
            VB_BT_Fenster(n).Herstellerwerte_Flaeche_Formel = ""
            VB_BT_Fenster(n).Herstellerwerte_UWert = 0
            VB_BT_Fenster(n).Herstellerwerte_GWert = 0
            VB_BT_Fenster(n).Herstellerwerte_TD65 = 0
            VB_BT_Fenster(n).Referenzfenster = 0
            VB_BT_Fenster(n).Bauteilverfahren = 0
            ' Strahlungsabsorptionsgrad is assigned only in this window routine; the roof-window
            ' routine sets no such field.
            VB_BT_Fenster(n).Strahlungsabsorptionsgrad = 0.6
        Next


    End Sub

    ''' <summary>
    ''' Resets roof-window records step by step like the window routine, with the same glazing,
    ''' frame and spacer sources and Neigung 90. It sets no Wintergarten link, no _w factors and no
    ''' Strahlungsabsorptionsgrad.
    ''' </summary>
    Public Sub Variablen_BT_Dachfenster_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        If (Erststart) Then
            ' A first-start call reallocates the roof-window array to VB_Anzahl_BT_Dachfenster and
            ' drops existing entries.
            ReDim VB_BT_Dachfenster(VB_Anzahl_BT_Dachfenster)
        End If

        ' As for windows, each record first gets its own GWert_tot array of size
        ' VB_Anzahl_Verschattung, which must reach at least 17 for the copies below.
        For n As Single = von To bis

            'Hauptmodul (Benutzeroberfläche)
            ReDim VB_BT_Dachfenster(n).Verglasung.GWert_tot(VB_Anzahl_Verschattung)

            VB_BT_Dachfenster(n).Bezeichnung = ""
            VB_BT_Dachfenster(n).Aktiv = True
            VB_BT_Dachfenster(n).Fensterbreite = 0
            VB_BT_Dachfenster(n).Fensterhoehe = 0
            VB_BT_Dachfenster(n).Bruestungshoehe = 0
            VB_BT_Dachfenster(n).Rahmendicke = 0.1
            VB_BT_Dachfenster(n).Fensteranzahl = 1

            ' Roof windows use the same glazing entry 2 as windows, so both types start with
            ' identical glazing values.
            VB_BT_Dachfenster(n).Verglasung_Auswahl = 2 'Zweifachverglasung mit einer beschichteten Scheibe (ug <= 1,8 W(m²K)
            VB_BT_Dachfenster(n).Verglasung.Name = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).Name
            VB_BT_Dachfenster(n).Verglasung.UWert = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).UWert
            VB_BT_Dachfenster(n).Verglasung.GWert = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert
            VB_BT_Dachfenster(n).Verglasung.Teta_e = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).Teta_e
            VB_BT_Dachfenster(n).Verglasung.Teta_D65 = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).Teta_D65
            VB_BT_Dachfenster(n).Verglasung.Sonnenschutzverglasung = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).Sonnenschutzverglasung
            VB_BT_Dachfenster(n).Verglasung.Glastyp = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).Glastyp
            ' The same seventeen g-value entries are copied as for windows; index 0 is again left
            ' as ReDim set it.
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(1) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(1)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(2) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(2)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(3) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(3)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(4) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(4)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(5) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(5)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(6) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(6)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(7) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(7)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(8) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(8)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(9) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(9)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(10) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(10)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(11) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(11)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(12) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(12)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(13) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(13)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(14) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(14)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(15) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(15)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(16) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(16)
            VB_BT_Dachfenster(n).Verglasung.GWert_tot(17) = VB_Konstante.Verglasung(VB_BT_Dachfenster(n).Verglasung_Auswahl).GWert_tot(17)

            ' Frame and spacer again start from entry 0 of their tables, which must exist.
            VB_BT_Dachfenster(n).Rahmen_Auswahl = 0
            VB_BT_Dachfenster(n).Rahmen.Name = VB_Konstante.Rahmen(VB_BT_Dachfenster(n).Rahmen_Auswahl).Name
            VB_BT_Dachfenster(n).Rahmen.UWert = VB_Konstante.Rahmen(VB_BT_Dachfenster(n).Rahmen_Auswahl).UWert

            VB_BT_Dachfenster(n).Abstandshalter_Auswahl = 0
            VB_BT_Dachfenster(n).Abstandshalter.Name = VB_Konstante.Abstandshalter(VB_BT_Dachfenster(n).Abstandshalter_Auswahl).Name
            VB_BT_Dachfenster(n).Abstandshalter.UWert = VB_Konstante.Abstandshalter(VB_BT_Dachfenster(n).Abstandshalter_Auswahl).UWert

            VB_BT_Dachfenster(n).Nutzungsart = 0
            VB_BT_Dachfenster(n).Himmelsrichtung = -7
            VB_BT_Dachfenster(n).Neigung = 90
            VB_BT_Dachfenster(n).Zone_Bauteillage = 1
            VB_BT_Dachfenster(n).Zone1 = 1
            VB_BT_Dachfenster(n).Zone2 = 0

            VB_BT_Dachfenster(n).Sonnenschutz_Art = 0
            VB_BT_Dachfenster(n).Sonnenschutz_Typ = 0
            VB_BT_Dachfenster(n).Verschattung_Standard = True
            VB_BT_Dachfenster(n).Faktor_F_h = 0
            VB_BT_Dachfenster(n).Faktor_F_o = 0
            VB_BT_Dachfenster(n).Faktor_F_f = 0
            VB_BT_Dachfenster(n).Faktor_FF = 0.7 'Standardwert
            VB_BT_Dachfenster(n).Tageslichtbereich_Tiefe = 5
            VB_BT_Dachfenster(n).Tageslichtbereich_Breite = 0
            VB_BT_Dachfenster(n).Bemerkung = ""
            ' Roof windows start with Berechnung_Fensterflaechenanteil True, unlike roof records,
            ' which start False.
            VB_BT_Dachfenster(n).Berechnung_Fensterflaechenanteil = True '-- Dach
            VB_BT_Dachfenster(n).Berechnungsart = 0
            VB_BT_Dachfenster(n).Herstellerwerte_Flaeche = 0
            VB_BT_Dachfenster(n).Herstellerwerte_Flaeche_Formel = ""
            VB_BT_Dachfenster(n).Herstellerwerte_UWert = 0
            VB_BT_Dachfenster(n).Herstellerwerte_GWert = 0
            VB_BT_Dachfenster(n).Herstellerwerte_TD65 = 0
            VB_BT_Dachfenster(n).Referenzfenster = 0
            VB_BT_Dachfenster(n).Bauteilverfahren = 0

        Next


    End Sub

    ''' <summary>
    ''' Winter-garden records hold only a name, the Aktiv flag and six factors. Faktor_F_F_e starts
    ''' at 0.7, whereas the window-side Faktor_F_F_w starts at 0.9.
    ''' </summary>
    Public Sub Variablen_BT_Wintergarten_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        If (Erststart) Then
            ReDim VB_BT_Wintergarten(VB_Anzahl_BT_Wintergarten)
        End If

        ' Unlike the window routines, no per-record arrays are allocated here, so only the scalar
        ' fields of records von..bis change.
        For n As Single = von To bis
            VB_BT_Wintergarten(n).Bezeichnung = ""
            VB_BT_Wintergarten(n).Aktiv = True
            VB_BT_Wintergarten(n).Faktor_F_S_e = 0.9
            VB_BT_Wintergarten(n).Faktor_F_C_e = 1
            VB_BT_Wintergarten(n).Faktor_F_F_e = 0.7
            VB_BT_Wintergarten(n).Faktor_F_W_e = 0.9
            VB_BT_Wintergarten(n).Faktor_g_e = 0.6
            VB_BT_Wintergarten(n).Faktor_F_x = 0.5
        Next

    End Sub

    ''' <summary>
    ''' Resets TWD records. Unlike the opaque types, FX and Faktor_Fx start at 1, and the surface
    ''' resistances start at non-zero values.
    ''' </summary>
    Public Sub Variablen_BT_TWD_Neu(ByVal von As Single, ByVal bis As Single, ByVal Erststart As Boolean)

        If (Erststart) Then
            ReDim VB_BT_TWD(VB_Anzahl_BT_TWD)
        End If

        For n As Single = von To bis
            VB_BT_TWD(n).Bezeichnung = ""
            VB_BT_TWD(n).Aktiv = True
            VB_BT_TWD(n).Flaeche = 0
            VB_BT_TWD(n).Flaeche_Formel = ""
            VB_BT_TWD(n).UWert = 0
            VB_BT_TWD(n).UeWert = 0
            VB_BT_TWD(n).FX = 1
            VB_BT_TWD(n).Himmelsrichtung = -7 'TWD
            ' RSI and RSE receive fixed values here, whereas the roof, basement and Abseite
            ' routines clear them to 0.
            VB_BT_TWD(n).RSI = 0.04
            VB_BT_TWD(n).RSE = 0.13
            VB_BT_TWD(n).Faktor_Fx = 1
            VB_BT_TWD(n).Oberflaeche = 0

            ' Flaeche, UWert, UeWert and Oberflaeche are the only numeric TWD fields left at 0.
            ' Absorption, emission, form factor, transmittance, radiation coefficient, temperature
            ' difference, shading and Rahmenanteil all start from fixed non-zero values.
            VB_BT_TWD(n).Absorptionskoeffizient = 0.4
            VB_BT_TWD(n).Emissionsgrad = 0.8
            VB_BT_TWD(n).Formfaktor = 0.5

            VB_BT_TWD(n).Energiedurchlassgrad = 0.5
            VB_BT_TWD(n).Abstralungskoeffizient = 4
            VB_BT_TWD(n).Temperaturdifferenz = 10
            VB_BT_TWD(n).Verschattung = 0.9
            VB_BT_TWD(n).Rahmenanteil = 1

            ' TWD shares the True default for Berechnung_Fensterflaechenanteil with Abseite,
            ' Fenster and Dachfenster.
            VB_BT_TWD(n).Berechnung_Fensterflaechenanteil = True
        Next

    End Sub


End Module
