' Writes building energy data as XML elements through an XmlWriter, and builds one complete
' confirmation XML file. The section writers never open a document or a root element. They append
' elements at the writer's current position, so the caller must already have the right parent open
' and must call them in the order the target element sequence needs. The component writers loop
' over the module's 1-based component arrays. The zone and energy-carrier writers branch on the
' non-residential calculation mode, and the plant writers emit fixed literal values.
' Daten_KfW_XML_2020_speichern is the only routine that owns its writer: it creates the file,
' writes the root element, calls five section writers in a fixed order and closes the file.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Xml
Imports DLL_Structure
Imports DLL_18599
Imports DLL_6946

Partial Module Modul_Speichern_Laden


    '***********************************************************************************************
    ' 2016
    ' 18599
    '***********************************************************************************************



#Region "XML_2016_Bauteil_Transparent_Schreiben"
    ''' <summary>
    ''' Emits one Bauteil-Transparent element per usable window: all façade windows first, then all
    ''' roof windows, so the output order follows the two arrays. Both loops use the same field
    ''' layout, so a change to the field list has to be made in both places.
    ''' </summary>
    Public Sub XML_2016_Bauteil_Transparent_Schreiben(Xw As XmlWriter)
        '----------------------------------------------------------------------------------------------
        'Funktion XML_2016 - Schreibt die transparenten Bauteile
        '----------------------------------------------------------------------------------------------
        'Input Xw: XmlWriter
        '----------------------------------------------------------------------------------------------

        Dim j As Integer
        ' The array is read from index 1 up to its count, so index 0 is never visited and a count
        ' of zero writes nothing.
        For j = 1 To VB_Anzahl_BT_Fenster
            With VB_BT_Fenster(j)
                ' Only rows with a designation that are also flagged active are exported; And does
                ' not short-circuit, so both operands are always evaluated.
                If .Bezeichnung <> "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Transparent")
                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    ' The gross window area is written as stored, with no deduction, while the U-
                    ' and g-values come from the whole-window totals; the second argument of
                    ' Wert_Schreiben is chosen per field.
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert_Gesamt, 1))
                    XML_Schreiben(Xw, "n1:g-Wert", Wert_Schreiben(.GWert_Gesamt, 1))
                    ' The orientation text is taken ready-made from the record; no conversion
                    ' happens here.
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)
                    Xw.WriteEndElement()
                End If
            End With
        Next
        ' Roof windows use the same element name as façade windows, so the output does not mark
        ' which array an entry came from.
        For j = 1 To VB_Anzahl_BT_Dachfenster
            With VB_BT_Dachfenster(j)
                If .Bezeichnung <> "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Transparent")
                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert_Gesamt, 1))
                    XML_Schreiben(Xw, "n1:g-Wert", Wert_Schreiben(.GWert_Gesamt, 1))
                    XML_Schreiben(Xw, "n1:Ausrichtung", .Himmelsrichtung_XML)
                    Xw.WriteEndElement()
                End If
            End With
        Next

    End Sub
#End Region

#Region "XML_2016_Bauteil_Dach_Schreiben"
    ''' <summary>
    ''' Writes opaque roof surfaces only, using the same active and designation filter as the
    ''' transparent writer but without orientation or g-value.
    ''' </summary>
    Public Sub XML_2016_Bauteil_Dach_Schreiben(Xw As XmlWriter)
        '----------------------------------------------------------------------------------------------
        'Funktion XML_2016 - Schreibt die Bauteiloberflächen
        '----------------------------------------------------------------------------------------------
        'Input Xw: XmlWriter
        '----------------------------------------------------------------------------------------------

        Dim j As Integer
        For j = 1 To VB_Anzahl_BT_Dach
            With VB_BT_Dach(j)
                If .Bezeichnung <> "" And .Aktiv Then
                    Xw.WriteStartElement("n1:Bauteil-Dach")
                    XML_Schreiben(Xw, "n1:Flaechenbezeichnung", .Bezeichnung)
                    ' The exported area is gross minus the deducted area, e.g. Flaeche 120 with
                    ' Abzugsflaeche 20 writes 100.
                    XML_Schreiben(Xw, "n1:Flaeche", Wert_Schreiben(.Flaeche - .Abzugsflaeche, 0))
                    XML_Schreiben(Xw, "n1:U-Wert", Wert_Schreiben(.UWert, 1))
                    Xw.WriteEndElement()
                End If
            End With
        Next

    End Sub
#End Region

#Region "XML_2016_Heizungsanlage_4701_Schreiben"
    ''' <summary>
    ''' Writes a heating-plant block built only from fixed literals; no project state is read, so
    ''' every call produces identical output.
    ''' </summary>
    Public Sub XML_2016_Heizungsanlage_4701_Schreiben(Xw As XmlWriter)


        ' Only the generator details are nested inside Heizungsanlage.
        Xw.WriteStartElement("n1:Heizungsanlage")

        XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-4701", "Standard-Heizkessel als Gas-Spezial-Heizkessel")
        XML_Schreiben(Xw, "n1:Nennleistung", "100")
        XML_Schreiben(Xw, "n1:Waermeerzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Bioöl")
        ' Numbers are passed as literal text with a dot as decimal separator, so the current
        ' culture does not affect them.
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.2")
        ' The element is closed here, so the storage, design-temperature and inside-envelope
        ' fields below become siblings under whatever parent the caller has open.
        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Pufferspeicher-Nenninhalt", "100")
        XML_Schreiben(Xw, "n1:Heizkreisauslegungstemperatur", "55/45")
        XML_Schreiben(Xw, "n1:Heizungsanlage-innerhalb-Huelle", "true")

    End Sub
#End Region

#Region "XML_2016_Trinkwasseranlage_4701_Schreiben"
    ''' <summary>
    ''' Follows the same pattern as the heating writer: fixed literals, the generator nested in its
    ''' own element, and storage and circulation written after that element is closed.
    ''' </summary>
    Public Sub XML_2016_Trinkwasseranlage_4701_Schreiben(Xw As XmlWriter)
        '----------------------------------------------------------------------------------------------
        'Funktion XML_2016_2013 - Schreibt die Trinkwasseranlage
        '----------------------------------------------------------------------------------------------
        'Input Xw: XmlWriter
        '----------------------------------------------------------------------------------------------


        Xw.WriteStartElement("n1:Trinkwarmwasseranlage")

        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Bauweise-4701", "Elektro-Durchlauferhitzer")
        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        ' Closing here places the storage volume and circulation flag outside
        ' Trinkwarmwasseranlage, at the caller's level.
        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Trinkwarmwasserspeicher-Nenninhalt", "50")
        XML_Schreiben(Xw, "n1:Trinkwarmwasserverteilung-Zirkulation", "true")

    End Sub
#End Region


#Region "XML_2016_Heizungsanlage_WB_18599_Schreiben"
    ''' <summary>
    ''' Writes the same literal values as the first heating writer, but under Heizsystem with the
    ''' 18599 construction field. The design temperature element is named Auslegungstemperatur and
    ''' the envelope flag Heizsystem-innerhalb-Huelle.
    ''' </summary>
    Public Sub XML_2016_Heizungsanlage_WB_18599_Schreiben(Xw As XmlWriter)


        Xw.WriteStartElement("n1:Heizsystem")

        XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-18599", "Standard-Heizkessel als Gas-Spezial-Heizkessel")
        XML_Schreiben(Xw, "n1:Nennleistung", "100")
        XML_Schreiben(Xw, "n1:Waermeerzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Bioöl")
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.2")
        ' The trailing three fields are again siblings of Heizsystem, not its children.
        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Pufferspeicher-Nenninhalt", "100")
        XML_Schreiben(Xw, "n1:Auslegungstemperatur", "55/45")
        XML_Schreiben(Xw, "n1:Heizsystem-innerhalb-Huelle", "true")

    End Sub
#End Region

#Region "XML_2016_Trinkwasseranlage_WB_18599_Schreiben"
    ''' <summary>
    ''' Writes under Warmwasserbereitungssystem and uses a different fixed generator type than the
    ''' other domestic hot water writer; everything else is the same layout.
    ''' </summary>
    Public Sub XML_2016_Trinkwasseranlage_WB_18599_Schreiben(Xw As XmlWriter)
        '----------------------------------------------------------------------------------------------
        'Funktion XML_2016_2013 - Schreibt die Trinkwasseranlage
        '----------------------------------------------------------------------------------------------
        'Input Xw: XmlWriter
        '----------------------------------------------------------------------------------------------


        Xw.WriteStartElement("n1:Warmwasserbereitungssystem")

        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Bauweise-18599", "Standard-Heizkessel als Pelletkessel")
        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Trinkwarmwasserspeicher-Nenninhalt", "50")
        XML_Schreiben(Xw, "n1:Trinkwarmwasserverteilung-Zirkulation", "true")

    End Sub
#End Region


#Region "XML_2016_Zone_18599_Schreiben"
    ''' <summary>
    ''' Randbedingung_Berechnungsart selects the zone layout: 0 writes one element per stored zone,
    ''' 1 writes a single aggregated zone, and any other value writes no zone at all.
    ''' </summary>
    Public Sub XML_2016_Zone_18599_Schreiben(Xw As XmlWriter)
        '----------------------------------------------------------------------------------------------
        'Funktion XML_2016 - Schreibt den Teil Zone
        '----------------------------------------------------------------------------------------------
        'Input Xw: XmlWriter
        '----------------------------------------------------------------------------------------------

        Dim j As Integer

        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart

            '************************************************
            '2016 - Erstellung Zone 18599
            '************************************************
            Case 0
                ' Zones are read from index 1 up to VB_Anzahl_Zonen.
                For j = 1 To VB_Anzahl_Zonen
                    With VB_Zonen(j)
                        ' Zones with zero or negative net area are skipped, so the output can hold
                        ' fewer zones than VB_Anzahl_Zonen.
                        If .Nettoflaeche > 0 Then
                            Xw.WriteStartElement("n1:Zone")
                            XML_Schreiben(Xw, "n1:Zonenbezeichnung", .Bezeichnung)
                            ' The usage is exported as the zone's profile number, not as a text
                            ' name.
                            XML_Schreiben(Xw, "n1:Nutzung", .Nutzungsprofil_Normal_Nr)
                            XML_Schreiben(Xw, "n1:Nettogrundflaeche-Zone", Wert_Schreiben(.Nettoflaeche, 0))
                            XML_Schreiben(Xw, "n1:mittlere-lichte-Raumhoehe", Wert_Schreiben(.Hoehe, 2))
                            ' The shading, lighting and control fields are the same constants for
                            ' every zone and are not taken from the zone record.
                            XML_Schreiben(Xw, "n1:Sonnenschutz-System", "nicht relevant")
                            XML_Schreiben(Xw, "n1:Beleuchtungs-System", "LED-Systeme")
                            XML_Schreiben(Xw, "n1:Beleuchtungs-Verteilung", "direkt")
                            XML_Schreiben(Xw, "n1:Praesenzkontrolle-Kunstlicht", "false")
                            XML_Schreiben(Xw, "n1:Tageslichtabhaengige-Kontrollsysteme", "false")

                            ' All seven per-zone end-energy fields are written as zero regardless
                            ' of any calculated results.
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Befeuchtung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Lufttransport", Wert_Schreiben(0, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Hilfsenergie", Wert_Schreiben(0, 0))

                            Xw.WriteEndElement()
                        End If

                    End With
                Next

                '************************************************
                '2016 - Erstellung Einzonengebäude
                '************************************************
            Case 1
                ' In single-zone mode the area comes from the single-zone total and the height
                ' from VB_Einzonengebaeude, with the usage fixed to 1.
                Xw.WriteStartElement("n1:Zone")
                XML_Schreiben(Xw, "n1:Zonenbezeichnung", "Ein-Zonen-Modell")
                XML_Schreiben(Xw, "n1:Nutzung", "1")
                XML_Schreiben(Xw, "n1:Nettogrundflaeche-Zone", Wert_Schreiben(VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche, 0))
                XML_Schreiben(Xw, "n1:mittlere-lichte-Raumhoehe", Wert_Schreiben(VB_Einzonengebaeude.Hoehe, 2))
                XML_Schreiben(Xw, "n1:Sonnenschutz-System", "nicht relevant")
                XML_Schreiben(Xw, "n1:Beleuchtungs-System", "LED-Systeme")
                XML_Schreiben(Xw, "n1:Beleuchtungs-Verteilung", "direkt")
                XML_Schreiben(Xw, "n1:Praesenzkontrolle-Kunstlicht", "false")
                XML_Schreiben(Xw, "n1:Tageslichtabhaengige-Kontrollsysteme", "false")

                ' As in the multi-zone branch, the zone end-energy fields are always zero.
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Befeuchtung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Lufttransport", Wert_Schreiben(0, 0))
                XML_Schreiben(Xw, "n1:Endenergiebedarf-Hilfsenergie", Wert_Schreiben(0, 0))
                Xw.WriteEndElement()
        End Select


    End Sub
#End Region

#Region "XML_2016_Heizungsanlage_NWB_18599_Schreiben"
    ''' <summary>
    ''' Produces exactly the same output as XML_2016_Heizungsanlage_WB_18599_Schreiben; the two are
    ''' kept as separate copies.
    ''' </summary>
    Public Sub XML_2016_Heizungsanlage_NWB_18599_Schreiben(Xw As XmlWriter)


        Xw.WriteStartElement("n1:Heizsystem")

        XML_Schreiben(Xw, "n1:Waermeerzeuger-Bauweise-18599", "Standard-Heizkessel als Gas-Spezial-Heizkessel")
        XML_Schreiben(Xw, "n1:Nennleistung", "100")
        XML_Schreiben(Xw, "n1:Waermeerzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Bioöl")
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.2")
        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Pufferspeicher-Nenninhalt", "100")
        XML_Schreiben(Xw, "n1:Auslegungstemperatur", "55/45")
        XML_Schreiben(Xw, "n1:Heizsystem-innerhalb-Huelle", "true")

    End Sub
#End Region

#Region "XML_2016_Trinkwasseranlage_NWB_18599_Schreiben"
    ''' <summary>
    ''' Produces exactly the same output as the other 18599 domestic hot water writer.
    ''' </summary>
    Public Sub XML_2016_Trinkwasseranlage_NWB_18599_Schreiben(Xw As XmlWriter)
        '----------------------------------------------------------------------------------------------
        'Funktion XML_2016_2013 - Schreibt die Trinkwasseranlage
        '----------------------------------------------------------------------------------------------
        'Input Xw: XmlWriter
        '----------------------------------------------------------------------------------------------


        Xw.WriteStartElement("n1:Warmwasserbereitungssystem")

        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Bauweise-18599", "Standard-Heizkessel als Pelletkessel")
        XML_Schreiben(Xw, "n1:Trinkwarmwassererzeuger-Baujahr", "1989")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        Xw.WriteEndElement()

        XML_Schreiben(Xw, "n1:Trinkwarmwasserspeicher-Nenninhalt", "50")
        XML_Schreiben(Xw, "n1:Trinkwarmwasserverteilung-Zirkulation", "true")

    End Sub
#End Region

#Region "XML_2016_Kaelte_NWB_18599_Schreiben"
    ''' <summary>
    ''' Writes a cooling plant from literals. After the element closes, two coverage shares are
    ''' written as siblings; their values, 20 and 80, add up to 100.
    ''' </summary>
    Public Sub XML_2016_Kaelte_NWB_18599_Schreiben(Xw As XmlWriter)


        Xw.WriteStartElement("n1:Kaelteanlage")

        XML_Schreiben(Xw, "n1:Kaelteerzeuger-Bauweise", "Schrauben- und Turboverdichteranlagen")
        XML_Schreiben(Xw, "n1:Kaelteerzeuger-Regelung", "ein-aus")
        XML_Schreiben(Xw, "n1:Rueckkuehlung-Bauweise", "Wassergekühlt-Nasskühler")
        XML_Schreiben(Xw, "n1:Kaelteverteilung-Primaerkreis-Temperatur", "über 6/12 bis 8/14")
        XML_Schreiben(Xw, "n1:Nennkaelteleistung", "200")
        XML_Schreiben(Xw, "n1:Kaelteerzeuger-Baujahr", "2016")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        XML_Schreiben(Xw, "n1:Energietraeger", "Bioöl")
        XML_Schreiben(Xw, "n1:Primaerenergiefaktor", "1.2")
        Xw.WriteEndElement()

        ' These coverage shares sit outside Kaelteanlage, at the caller's level.
        XML_Schreiben(Xw, "n1:Deckungsanteil-RLT-Kuehlung", "20")
        XML_Schreiben(Xw, "n1:Deckungsanteil-Direkte-Raumkuehlung", "80")

    End Sub
#End Region

#Region "XML_2016_RLT_NWB_18599_Schreiben"
    ''' <summary>
    ''' Unlike the heating and hot water writers, every field of the air-handling system is nested
    ''' inside RLT-System and nothing follows the closing call.
    ''' </summary>
    Public Sub XML_2016_RLT_NWB_18599_Schreiben(Xw As XmlWriter)
        '----------------------------------------------------------------------------------------------
        'Funktion XML_2016_2013 - Schreibt die RLT-Anlage
        '----------------------------------------------------------------------------------------------
        'Input Xw: XmlWriter
        '----------------------------------------------------------------------------------------------


        Xw.WriteStartElement("n1:RLT-System")

        XML_Schreiben(Xw, "n1:Funktion-Zuluft", "true")
        XML_Schreiben(Xw, "n1:Funktion-Abluft", "true")
        XML_Schreiben(Xw, "n1:WRG-Rueckwaermzahl", "5")
        XML_Schreiben(Xw, "n1:Funktion-Heizregister", "true")
        XML_Schreiben(Xw, "n1:Funktion-Kuehlregister", "true")
        XML_Schreiben(Xw, "n1:Funktion-Dampfbefeuchter", "true")
        XML_Schreiben(Xw, "n1:Funktion-Wasserbefeuchter", "true")
        XML_Schreiben(Xw, "n1:Energietraeger-Befeuchtung", "Bioöl")
        XML_Schreiben(Xw, "n1:Anzahl-baugleiche", "0")
        Xw.WriteEndElement()


    End Sub
#End Region

#Region "XML_2016_Energietraeger_NWB_18599_Schreiben"
    ''' <summary>
    ''' Xw has no declared type, so under Option Strict Off it is an Object and every call on it is
    ''' late-bound; a wrong argument type only shows up at run time.
    ''' </summary>
    Public Sub XML_2016_Energietraeger_NWB_18599_Schreiben(Xw)


        Dim j As Integer
        Dim Bezugsflaeche As Single


        Select Case VB_Allgemein.Nichtwohnbau.Randbedingung_Berechnungsart

            '************************************************
            '2016 - Erstellung Zonen 18599
            '************************************************
            Case 0
                ' This loop starts at index 0, so VB_Anzahl_Primaerenergiefaktoren + 1 entries are
                ' checked, unlike the 1-based component loops.
                For j = 0 To VB_Anzahl_Primaerenergiefaktoren
                    With VB_Konstante.Primaerenergiefaktor(j)
                        ' Only energy carriers with a positive annual end energy get a list entry;
                        ' unused carriers are omitted, not written as zeros.
                        If .EE_HW_Ergebnis.Jahr > 0 Then

                            ' The reference area is reassigned on every pass but holds the same
                            ' building total each time.
                            Bezugsflaeche = VB_Allgemein.Nichtwohnbau.Gesamtnettoflaeche

                            Xw.WriteStartElement("n1:Energietraeger-Liste")

                            XML_Schreiben(Xw, "n1:Energietraegerbezeichnung", .Name_XML_2016)
                            ' The factor written is the renewable-share primary energy factor of
                            ' the carrier.
                            XML_Schreiben(Xw, "n1:Primaerenergiefaktor", Wert_Schreiben(.PE_Faktor_Erneuerbarer_Anteil, 1))
                            ' Each demand is divided by the reference area to give a per-area
                            ' value, e.g. 15000 over 1000 writes 15.
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-spezifisch", Wert_Schreiben(.EE_HW_h_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-spezifisch", Wert_Schreiben(.EE_HW_c_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-spezifisch", Wert_Schreiben(.EE_HW_w_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-spezifisch", Wert_Schreiben(.EE_HW_l_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-spezifisch", Wert_Schreiben(.EE_HW_v_Ergebnis / Bezugsflaeche, 0))
                            ' The whole-building value uses the annual total Jahr, which is the
                            ' same figure that decides whether the carrier is listed.
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Energietraeger-Gesamtgebaeude-spezifisch", Wert_Schreiben(.EE_HW_Ergebnis.Jahr / Bezugsflaeche, 0))
                            Xw.WriteEndElement()

                        End If
                    End With
                Next

                '************************************************
                '2016 - Erstellung Einzonengebäude
                '************************************************
            Case 1
                For j = 0 To VB_Anzahl_Primaerenergiefaktoren
                    With VB_Konstante.Primaerenergiefaktor(j)
                        If .EE_HW_Ergebnis.Jahr > 0 Then

                            ' The single-zone branch differs from the zone branch only in where
                            ' the reference area comes from.
                            Bezugsflaeche = VB_Allgemein.Nichtwohnbau_Einzonengebaeude.Gesamtnettoflaeche

                            Xw.WriteStartElement("n1:Energietraeger-Liste")

                            XML_Schreiben(Xw, "n1:Energietraegerbezeichnung", .Name_XML_2016)
                            XML_Schreiben(Xw, "n1:Primaerenergiefaktor", Wert_Schreiben(.PE_Faktor_Erneuerbarer_Anteil, 1))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Heizung-spezifisch", Wert_Schreiben(.EE_HW_h_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Kuehlung-Befeuchtung-spezifisch", Wert_Schreiben(.EE_HW_c_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Trinkwarmwasser-spezifisch", Wert_Schreiben(.EE_HW_w_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Beleuchtung-spezifisch", Wert_Schreiben(.EE_HW_l_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Lueftung-spezifisch", Wert_Schreiben(.EE_HW_v_Ergebnis / Bezugsflaeche, 0))
                            XML_Schreiben(Xw, "n1:Endenergiebedarf-Energietraeger-Gesamtgebaeude-spezifisch", Wert_Schreiben(.EE_HW_Ergebnis.Jahr / Bezugsflaeche, 0))
                            Xw.WriteEndElement()

                        End If
                    End With
                Next
        End Select

    End Sub
#End Region

#Region "XML_2016_EEWaermeG_Schreiben"
    ''' <summary>
    ''' Writes the renewable-heat fields directly under the caller's open element, without a wrapper
    ''' element of its own.
    ''' </summary>
    Public Sub XML_2016_EEWaermeG_Schreiben(Xw As XmlWriter)


        ' The three type/share pairs are always written, whatever their contents.
        XML_Schreiben(Xw, "n1:EEWaermeG-Nutzung-1", VB_Allgemein.EEWaermeG.Energieausweis_Art_1)
        XML_Schreiben(Xw, "n1:Deckungsanteil-1", VB_Allgemein.EEWaermeG.Energieausweis_Anteil_1)
        XML_Schreiben(Xw, "n1:EEWaermeG-Nutzung-2", VB_Allgemein.EEWaermeG.Energieausweis_Art_2)
        XML_Schreiben(Xw, "n1:Deckungsanteil-2", VB_Allgemein.EEWaermeG.Energieausweis_Anteil_2)
        XML_Schreiben(Xw, "n1:EEWaermeG-Nutzung-3", VB_Allgemein.EEWaermeG.Energieausweis_Art_3)
        XML_Schreiben(Xw, "n1:Deckungsanteil-3", VB_Allgemein.EEWaermeG.Energieausweis_Anteil_3)
        ' The Boolean is written as lowercase "true" or "false", the lexical form that XML Schema
        ' booleans use.
        If VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_7_1_2 = True Then
            XML_Schreiben(Xw, "n1:verschaerft-nach-EEWaermeG-7-1-2-eingehalten", "true")
        Else
            XML_Schreiben(Xw, "n1:verschaerft-nach-EEWaermeG-7-1-2-eingehalten", "false")
        End If

        ' This optional value is written only when greater than zero; zero or negative leaves the
        ' element out entirely rather than writing 0.
        If VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_8 > 0 Then
            XML_Schreiben(Xw, "n1:verschaerft-nach-EEWaermeG-8", Wert_Schreiben(VB_Allgemein.EEWaermeG.Energieausweis_verschaerft_nach_8, 0))
        Else
        End If
        ' The tightened primary energy limit follows the same rule: it is written only when
        ' positive.
        If VB_Allgemein.EEWaermeG.Energieausweis_PE_verschaerft > 0 Then
            XML_Schreiben(Xw, "n1:Primaerenergiebedarf-Hoechstwert-verschaerft", Wert_Schreiben(VB_Allgemein.EEWaermeG.Energieausweis_PE_verschaerft, 1))
        Else
        End If
        ' The tightened transmission loss is also omitted unless positive.
        If VB_Allgemein.EEWaermeG.Energieausweis_HT_verschaerft > 0 Then
            XML_Schreiben(Xw, "n1:spezifischer-Transmissionswaermeverlust-verschaerft", Wert_Schreiben(VB_Allgemein.EEWaermeG.Energieausweis_HT_verschaerft, 2))
        Else
        End If


    End Sub
#End Region

    ''' <summary>
    ''' Typ is passed unchanged to each section writer, and the sections appear in the file in the
    ''' order of the calls below, so reordering the calls reorders the elements.
    ''' </summary>
    Public Sub Daten_KfW_XML_2020_speichern(Datei As String, Typ As Integer)
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        'XML - Speichern der KfW-Daten -    2020
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        Dim XWriter As New XmlTextWriter(Datei, System.Text.Encoding.UTF8)

        ' Writes the XML declaration; the writer was created with UTF-8, so that encoding is
        ' declared.
        XWriter.WriteStartDocument()

        ' The root element carries the atb prefix, which the attribute written next binds on the
        ' same element.
        XWriter.WriteStartElement("atb:antragsbestaetigung")
        ' The namespace declarations are written as ordinary attributes, so the prefixes are fixed
        ' exactly as given.
        XWriter.WriteAttributeString("xmlns:atb", "http://www.kfw.de/bestaetigungkreditantrag/external")
        XWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        XWriter.WriteAttributeString("xsi:schemaLocation", "http://www.kfw.de/bestaetigungkreditantrag/external https://www.kfw.de/microsites/Microsite/static/EBS/antragsbestaetigung.xsd ")

        'Allgemeinangaben Investitionsobjekt
        XML_KfW_2020_investitionsobjekt_Schreiben(XWriter, Typ)

        'Effizienzhausniveau
        XML_KfW_2020_effizienzhausniveau_Schreiben(XWriter, Typ)

        'Basisangaben
        XML_KfW_2020_basisangaben_Schreiben(XWriter, Typ)

        'Energieeffizienzangaben
        XML_KfW_2020_energieeffizienzangaben_Schreiben(XWriter, Typ)

        'Antragstellerangaben
        XML_KfW_2020_antragstellerangaben_Schreiben(XWriter, Typ)


        ' Closes the root element opened above; the section writers must leave their own elements
        ' balanced for this to close the right one.
        XWriter.WriteEndElement()

        ' WriteEndDocument closes any elements still open, and Close then flushes the output and
        ' releases the file.
        XWriter.WriteEndDocument()
        XWriter.Close()


    End Sub
#Region "XML_KfW_2020_investitionsobjekt_Schreiben"
    ''' <summary>
    ''' Writes the address of the investment object as unprefixed child elements, unlike the
    ''' n1-prefixed 2016 elements.
    ''' </summary>
    Public Sub XML_KfW_2020_investitionsobjekt_Schreiben(Xw As XmlWriter, Typ As Integer)
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        'XML - Schreiben der Investitionsobjekt-Daten -    2020
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        Xw.WriteStartElement("investitionsobjekt")

        ' Street, postcode and town are taken from VB_Allgemein.KfW and written as they are
        ' stored, without reformatting.
        XML_Schreiben(Xw, "strasseundhausnummer", VB_Allgemein.KfW.Strasseundhausnummer)
        XML_Schreiben(Xw, "plz", VB_Allgemein.KfW.PLZ)
        XML_Schreiben(Xw, "ort", VB_Allgemein.KfW.Ort)

        Xw.WriteEndElement()

    End Sub
#End Region


End Module
