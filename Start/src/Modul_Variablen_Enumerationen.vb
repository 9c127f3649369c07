''' <summary>
''' Index of each energy carrier in VB_Konstante.Primaerenergiefaktor, in the order of the table
''' filled by PE_Faktoren_Konstante_Laden.
''' </summary>
Public Enum Enm_Konstante_Energierast_Gebaeude
    Kohle = 0
    Erdgas = 1
    Heizoel = 2
    Steinkohle = 3
    Braunkohle = 4
    Biomasse = 5
    Umweltwaerme = 6
    Strom = 7
    Fernwaerme = 8
    Niedertemperaturwaerme = 9
    Gaskessel = 10
    Kraeftwaermekopplung = 11
    Pelletkessel = 12
    Scheitholzkessel = 13
    Holzpelletofen = 14
    Holzscheitofen = 15
    Holzhackschnitzelkessel = 16
    Wohnungsstation = 17
End Enum

''' <summary>
''' Energy carrier codes as stored in the q_*_Energietraeger fields (index into Primaerenergiefaktor).
''' </summary>
Public Enum EN_Energietraeger
    Strom = 10
End Enum

''' <summary>
''' Primaerenergiefaktor index of the electricity that a photovoltaic system offsets.
''' </summary>
Public Enum AI_Energie
    Strom_PV = 10
End Enum

Public Enum Enum_0_Nein_1_Ja
    Nein = 0
    Ja = 1
End Enum

''' <summary>
''' ItemData of the calculation method list of the 4701 ventilation dialog.
''' </summary>
Public Enum Enum_Lueftung_Verfahren
    Standard_Verfahren = 0
End Enum

Public Enum Enum_4701_Anlagenluftwechsel
    Ohne_Angabe = 0
End Enum

Public Enum Enum_Bereitstellungsgrad_4701
    Ohne_Angabe = 0
End Enum

''' <summary>
''' ItemData of the second hot-water generator list of the 4701 dialog.
''' </summary>
Public Enum Enum_Warmwasser_Erzeuger_4701
    keine = 0
End Enum

''' <summary>
''' Night ventilation level of a summer heat protection room: 0 none, 1 raised, 2 high.
''' </summary>
Public Enum Enum_Nachtlueftung_Typ_Auswahl
    Gekipptes_Fenster = 1
End Enum

Public Enum Enum_Himmelsrichtung
    Ohne_Angabe = 0
End Enum

Public Enum Enum_Verglasung
    Ohne_Angabe = 0
End Enum

''' <summary>
''' DIN_Norm_4108_3 of a construction: 0 selects Klima, 1 selects Klima_2010.
''' </summary>
Public Enum EnumNorm_4108_3
    DIN_Norm_4108_3_2003 = 0
    DIN_Norm_4108_3_2010 = 1
End Enum

''' <summary>
''' Scale type of the Glaser diagram control (its default).
''' </summary>
Public Enum EnumSkalentyp
    Logarithmisch = 1
End Enum

''' <summary>
''' Label mode of the Glaser diagram control (its default; 0 prints the layer temperatures).
''' </summary>
Public Enum EnumBeschriftung
    horizontal = 1
End Enum

''' <summary>
''' Row type of a printed input row: 0 an empty opening row, 1 a heading row.
''' </summary>
Public Class DLL_Aktivierung
    Public Enum Aktivierung
        keine = 0
        immer = 1
    End Enum
End Class

Partial Public Module Modul_Variablen

    ''' <summary>
    ''' Slots of the residential reference presets in VB_*_Nutzung_Wohnbau_18599.
    ''' </summary>
    Public Const Referenz_EFH_2024 As Integer = 0
    Public Const Referenz_MFH_2024 As Integer = 1
    Public Const Referenz_EFH_2026 As Integer = 2
    Public Const Referenz_MFH_2026 As Integer = 3

    Partial Public Structure VarVersion
        ''' <summary>
        ''' Values of fuer_welche_GEG, as set by Version_Setzen.
        ''' </summary>
        Public Enum Datum
            Versionsdatum_2020 = 2020
            Versionsdatum_2023 = 2023
            Versionsdatum_2024 = 2024
            Versionsdatum_2026 = 2026
        End Enum
    End Structure

End Module
