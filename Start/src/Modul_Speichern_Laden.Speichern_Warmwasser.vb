' Writes one hot-water entry of the project file as an XML element, so the entry can be stored
' with the rest of the project. The entry is looked up by its number in VB_Warmwasser, and each of
' its fields is passed to XML_Schreiben together with a key built from the type prefix, the entry
' number and a two-digit field code. Each field is written by a separate call in a fixed sequence
' between one start tag and its matching end tag. The caller supplies the open XmlTextWriter and
' decides which entry numbers to save.
Imports System.Windows.Forms
Imports System.IO.Compression
Imports System.Xml


Partial Module Modul_Speichern_Laden

#Region "Speichern bzw. Laden Projektdatei"

    '1- Speichern XML
    '2- Laden XML
    '3- Allgemeine Funktionen

#Region "1- Speichern XML"


    ''' <summary>
    ''' WertZZ selects the entry and is also embedded in every key and in the Nr attribute. Xw must
    ''' be in a state where a new element may start, because the element is opened here and closed
    ''' before returning.
    ''' </summary>
    Private Sub Daten_Speichern_Warmwasser(ByVal WertZZ As Single, Xw As XmlTextWriter)

        ' The type prefix starts every key. For example, entry 3 yields keys of the form
        ' "WW-3-00-00-NN-x".
        Dim MyART As String = "WW"
        With VB_Warmwasser(WertZZ)

            ' Entries with a blank Bezeichnung produce no output at all, not even an empty
            ' element. VB string comparison treats Nothing as equal to "", so a Bezeichnung of
            ' Nothing is skipped the same way.
            If .Bezeichnung <> "" Then

                ' The element name is the result of MySprache applied to a user setting, not a
                ' literal. The keys passed to XML_Schreiben, rather than the element name, carry
                ' the field identity.
                Xw.WriteStartElement(MySprache(My.Settings.Beschriftung_Warmwasser))
                ' WertZZ is a Single and is implicitly converted to text for the attribute. A
                ' whole number such as 3 becomes "3", matching the number inside the keys.
                Xw.WriteAttributeString("Nr", WertZZ)

                ' Field code 00 stores the entry number again as a value, followed by the name
                ' under code 01. With WertZZ = 3 the keys are "WW-3-00-00-00-x" and
                ' "WW-3-00-00-01-x".
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-00-x", WertZZ)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-01-x", .Bezeichnung)

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-02-x", .Aktiv)

                ' Codes 03 to 10 hold the storage-tank fields, and codes 11 to 16 hold the solar
                ' fields. Each key is written at most once per entry.
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-03-x", .Speicher_vorhanden)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-04-x", .Speicher_Typ)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-05-x", .Speicher_Zone)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-06-x", .Speicher_Baujahr_1) '31.08.2018
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-07-x", .Speicher_Baujahr_2) '31.08.2018
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-08-x", .Speicher_Baujahr_3) '31.08.2018
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-09-x", .Speicher_Aufstellung)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-10-x", .Speicher_Elektrospeichertyp) '13.06.2012

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-11-x", .Solaranlage_vorhanden)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-12-x", .Solar_Anlagentyp)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-13-x", .Solar_Kollektortyp)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-14-x", .Solar_Baujahr)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-15-x", .Solar_Neigung)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-16-x", .Solar_Ausrichtung)

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-17-x", .Erzeuger_Typ)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-18-x", .Erzeuger_Energietraeger)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-19-x", .Erzeuger_Zone)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-20-x", .Speicher_selber_Raum) '14.09.2015

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-21-x", .Solar_Manuell_Kollektorflaeche) '26.10.2007
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-22-x", .Solar_Manuell_Speichervolumen_Bereitschaftsteil) '26.10.2007
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-23-x", .Solar_Manuell_Speichervolumen_Solarteil) '26.10.2007
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-24-x", .Solar_Manuell_Kollektorflaeche_Aktiv)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-25-x", .Solar_Manuell_Speichervolumen_Bereitschaftsteil_Aktiv)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-26-x", .Solar_Manuell_Speichervolumen_Solarteil_Aktiv)

                ' The pipe-type fields use codes 30 to 32. The codes jump from 26 straight to 30,
                ' so gaps in the numbering are normal.
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-30-x", .Verteilleitungen_Typ)  ' 26.07.2023
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-31-x", .Strangleitungen_Typ)  ' 26.07.2023
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-32-x", .Stichleitungen_Typ)  ' 26.07.2023

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-33-x", .Verteilung_Art_Berechnung)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-34-x", .Verteilung_Zirkulation)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-35-x", .Verteilung_Installationswand)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-36-x", .Verteilung_Dezentral)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-37-x", .Verteilung_Zirkulationspumpe)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-38-x", .Referenzanlage)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-39-x", .Erzeuger_Fernwaerme_Art_Hausstation)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-40-x", .Erzeuger_Fernwaerme_Daemmklasse)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-41-x", .Verteilung_Gruppe_Berechnung) '01.07.2011

                'EnEV 2014
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-42-x", .Leitungsverlegung)

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-43-x", .Verteilung_Gruppe_Dezentral_Berechnung)

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-44-x", .Gleicher_Erzeuger_Heizung) '14.09.2015

                ' 10.12.2018
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-45-x", .Erzeuger_Kessel_Elektrisch_betriebene_Kesselregelung)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-46-x", .Erzeuger_Fernwaerme_Hausstation_Aufstellung)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-47-x", .Erzeuger_Fernwaerme_Vorlauftemperaturregelung)

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-48-x", .Erzeuger_WP_Betriebsmodus)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-49-x", .Erzeuger_WP_Baujahr) ' 20.05.2019

                ' 2022
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-50-x", .Solar_Anlagenart)

                ' 2023
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-51-x", .Verteilung_Dezentral_Typ)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-52-x", .Verteilung_Dezentral_Regelung)

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-53-x", .Erzeuger_WP_Heizleistung_Aktiv)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-54-x", .Erzeuger_WP_Heizleistung)

                ' 2024
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-55-x", .Uebergabe_Korrektur_Waermebedarf)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-56-x", .Erzeuger_WP_Baujahr_2026_alle_anderen)
                ' Code 66 is written here, between codes 56 and 57. This means that the numeric
                ' suffix, not the position in the output, identifies a field, and a new field
                ' needs a code that is not already in use.
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-66-x", .Erzeuger_WP_Baujahr_2026_Luft_Wasser)

                ' Codes 57 to 60 describe the solar part and codes 61 to 65 the heat-generator
                ' part of the EE2024 assignment. Both groups are written in the same pattern.
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-57-x", .EE2024_Aktiv_Solaranlage)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-58-x", .EE2024_Heizwaermeerzeuger_Solaranlage)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-59-x", .EE2024_Energietraeger_Solaranlage)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-60-x", .EE2024_Zuordnung_Solaranlage)

                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-61-x", .EE2024_Aktiv_Waermeerzeuger)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-62-x", .EE2024_Heizwaermeerzeuger_Waermeerzeuger)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-63-x", .EE2024_Energietraeger_Waermeerzeuger)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-64-x", .EE2024_Energietraeger_Anteil_Waermeerzeuger)
                XML_Schreiben(Xw, MyART & "-" & WertZZ & "-00-00-65-x", .EE2024_Zuordnung_Waermeerzeuger)

                ' This closes the element opened under the same condition. It has to stay inside
                ' the If, because moving it outside would emit an end tag for skipped entries and
                ' corrupt the nesting of the writer's output.
                Xw.WriteEndElement() ' Sektion zu

            End If

        End With

    End Sub


#End Region

#End Region

End Module
