' Fills two shared lookup tables in VB_Konstante: one of frame entries and one of spacer entries,
' each pairing a display name with a fixed UWert. The two loaders do not depend on each other.
' Each rebuilds its array from scratch, so entries written there before the call are lost. Each
' name is the result of MySprache applied to a My.Settings caption at the moment of the call, so
' calling a loader again rebuilds both names and values.
Partial Public Module Modul_Variablen

#Region "Modul_Rahmen_Erfassen"

#End Region

#Region "Modul_Abstandshalter_Erfassen"

#End Region

#Region "Modul_Globale_Variable_Laden"

#End Region

#Region "Modul_Konstante"

    ''' <summary>
    ''' Writes sixteen entries in fixed order, index 0 to 15; the number in each block comment is
    ''' one higher than the index it fills.
    ''' </summary>
    Public Sub Rahmen_Konstante_Laden()
        With VB_Konstante
            ' ReDim without Preserve discards the old array. VB sizes arrays by upper bound, so
            ' this holds VB_Anzahl_Rahmen + 1 slots. VB_Anzahl_Rahmen must be at least 15, or the
            ' writes below raise IndexOutOfRangeException; slots past 15 are left as ReDim creates
            ' them.
            ReDim .Rahmen(VB_Anzahl_Rahmen)
            ' Rahmen 1 Normal
            With .Rahmen(0)
                ' The caption key is read from My.Settings and translated by MySprache, so the
                ' stored name follows whatever both return when this runs.
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_1)
                .UWert = 2.8
            End With
            ' Rahmen 2 Vorgehängte Aluminiumfassade
            With .Rahmen(1)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_2)
                .UWert = 2.2
            End With
            ' Rahmen 3 Gerahmte Dachflächenfenster
            With .Rahmen(2)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_3)
                .UWert = 2.0
            End With
            ' Rahmen 4 Nullpfosten-System
            With .Rahmen(3)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_4)
                .UWert = 2.3
            End With
            ' Rahmen 5 Alu-Fassadenbau-Elemente
            With .Rahmen(4)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_5)
                .UWert = 2.0
            End With
            ' Rahmen 6 Beschreibung 0504
            With .Rahmen(5)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_6)
                .UWert = 1.7
            End With
            ' Rahmen 7 Beschreibung 0169
            With .Rahmen(6)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_7)
                .UWert = 1.5
            End With
            ' Rahmen 8 Beschreibung 0219
            With .Rahmen(7)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_8)
                .UWert = 1.3
            End With
            ' Rahmen 9 Beschreibung 0005
            With .Rahmen(8)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_9)
                .UWert = 2.0
            End With
            ' Rahmen 10 Beschreibung 0027
            With .Rahmen(9)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_10)
                .UWert = 1.7
            End With
            ' Rahmen 11 Beschreibung 00212
            With .Rahmen(10)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_11)
                .UWert = 1.5
            End With
            ' Rahmen 12 Beschreibung 0107
            With .Rahmen(11)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_12)
                .UWert = 1.3
            End With
            ' Rahmen 13 Beschreibung 21018
            With .Rahmen(12)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_13)
                .UWert = 1.1
            End With
            ' Rahmen 14 Beschreibung 20002
            With .Rahmen(13)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_14)
                ' Index 13 holds the largest value in the table, 5.9; every other frame value lies
                ' between 1.1 and 3.0.
                .UWert = 5.9
            End With
            ' Rahmen 15 Beschreibung 4001
            With .Rahmen(14)
                .Name = MySprache(My.Settings.Beschriftung_Rahmen_15)
                .UWert = 3.0
            End With
            ' Rahmen 16 Eigener Rahmen
            With .Rahmen(15)
                ' The last slot, labelled Eigener Rahmen, starts at 2.0, the same value as indices
                ' 2, 4 and 8.
                .Name = MySprache(My.Settings.Beschriftung_Eigener_Rahmen)
                .UWert = 2.0
            End With
        End With
    End Sub

    ''' <summary>
    ''' Writes seven spacer entries, index 0 to 6, with values from 0.0 to 0.08.
    ''' </summary>
    Public Sub Abstandshalter_Konstante_Laden()
        With VB_Konstante
            ' Same sizing rule: VB_Anzahl_Abstandshalter + 1 slots, so it must be at least 6 for
            ' index 6 to exist.
            ReDim .Abstandshalter(VB_Anzahl_Abstandshalter)
            ' Abstandshalter 1
            With .Abstandshalter(0)
                .Name = MySprache(My.Settings.Beschriftung_Abstand_1)
                .UWert = 0.04
            End With
            ' Abstandshalter 2
            With .Abstandshalter(1)
                .Name = MySprache(My.Settings.Beschriftung_Abstand_2)
                .UWert = 0.06
            End With
            ' Abstandshalter 3
            With .Abstandshalter(2)
                .Name = MySprache(My.Settings.Beschriftung_Abstand_3)
                .UWert = 0.06
            End With
            ' Abstandshalter 4
            With .Abstandshalter(3)
                .Name = MySprache(My.Settings.Beschriftung_Abstand_4)
                .UWert = 0.08
            End With
            ' Abstandshalter 5
            With .Abstandshalter(4)
                .Name = MySprache(My.Settings.Beschriftung_Abstand_5)
                ' This is the only entry in either table stored with a UWert of zero.
                .UWert = 0.0
            End With
            ' Abstandshalter 6
            With .Abstandshalter(5)
                .Name = MySprache(My.Settings.Beschriftung_Abstand_6)
                .UWert = 0.02
            End With
            ' Abstandshalter 7 Eigener Abstandshalter
            With .Abstandshalter(6)
                ' The last spacer slot, labelled Eigener Abstandshalter, starts at 0.06, equal to
                ' indices 1 and 2.
                .Name = MySprache(My.Settings.Beschriftung_Eigener_Abstand)
                .UWert = 0.06
            End With
        End With
    End Sub

#End Region

End Module
