' Totals the room records' areas and volumes into the zones, the single-zone building and the
' annex whose Flaeche_Volumen_durch_Raum flag is set. Each routine first clears the five totals of
' a flagged target and then adds every matching room's values, so a target with the flag cleared
' keeps its own entered figures. All three read the shared arrays VB_BT_Raum and VB_Zonen and
' their counts, indexed from 1, and must run after the room data is complete.
Imports DLL_Structure.Class_Structure

Partial Module Modul_Berechnung_Nichtwohnbau_18599

#Region "Definitionen"

#Region "Subprogramme"

    Public Sub Berechnen_NWB_18599_Volumen_Raum()

        Dim VarI As Single
        Dim VarJ As Single

        ' Clearing before the room loop is needed because the totals are built with +=; without
        ' it, a repeated call would add the rooms again on top of the old sums.
        For VarJ = 1 To VB_Anzahl_Zonen
            If VB_Zonen(VarJ).Flaeche_Volumen_durch_Raum = True Then
                VB_Zonen(VarJ).Bruttoflaeche = 0.0#
                VB_Zonen(VarJ).Nettoflaeche = 0.0#
                VB_Zonen(VarJ).Nutzflaeche = 0.0#
                VB_Zonen(VarJ).Bruttovolumen = 0.0#
                VB_Zonen(VarJ).Lueftungsvolumen = 0.0#
            End If
        Next VarJ

        ' Each room counts only toward the zone given by Zone1; e.g. rooms with net areas of 20
        ' and 30, both in flagged zone 3, give zone 3 a Nettoflaeche of 50, while rooms in
        ' unflagged zones are skipped.
        For VarI = 1 To VB_Anzahl_BT_Raum
            With VB_BT_Raum(VarI)
                If VB_Zonen(.Zone1).Flaeche_Volumen_durch_Raum = True Then
                    VB_Zonen(.Zone1).Bruttoflaeche += VB_BT_Raum(VarI).Bruttoflaeche
                    VB_Zonen(.Zone1).Nettoflaeche += VB_BT_Raum(VarI).Nettoflaeche
                    VB_Zonen(.Zone1).Nutzflaeche += VB_BT_Raum(VarI).Nutzflaeche
                    VB_Zonen(.Zone1).Bruttovolumen += VB_BT_Raum(VarI).Bruttovolumen
                    VB_Zonen(.Zone1).Lueftungsvolumen += VB_BT_Raum(VarI).Lueftungsvolumen
                End If
            End With
        Next VarI

    End Sub

    Public Sub Berechnen_NWB_18599_Volumen_Einzonengebaeude()

        Dim VarI As Single

        If VB_Einzonengebaeude.Flaeche_Volumen_durch_Raum = True Then
            VB_Einzonengebaeude.Bruttoflaeche = 0.0#
            VB_Einzonengebaeude.Nettoflaeche = 0.0#
            VB_Einzonengebaeude.Nutzflaeche = 0.0#
            VB_Einzonengebaeude.Bruttovolumen = 0.0#
            VB_Einzonengebaeude.Lueftungsvolumen = 0.0#
        End If

        ' Every room is added whatever its Zone1, so the single-zone total spans all rooms.
        For VarI = 1 To VB_Anzahl_BT_Raum
            With VB_BT_Raum(VarI)
                If VB_Einzonengebaeude.Flaeche_Volumen_durch_Raum = True Then
                    VB_Einzonengebaeude.Bruttoflaeche += VB_BT_Raum(VarI).Bruttoflaeche
                    VB_Einzonengebaeude.Nettoflaeche += VB_BT_Raum(VarI).Nettoflaeche
                    VB_Einzonengebaeude.Nutzflaeche += VB_BT_Raum(VarI).Nutzflaeche
                    VB_Einzonengebaeude.Bruttovolumen += VB_BT_Raum(VarI).Bruttovolumen
                    VB_Einzonengebaeude.Lueftungsvolumen += VB_BT_Raum(VarI).Lueftungsvolumen
                End If
            End With
        Next VarI

    End Sub

    Public Sub Berechnen_NWB_18599_Volumen_Anbau()

        Dim VarI As Single

        If VB_Anbau.Flaeche_Volumen_durch_Raum = True Then
            VB_Anbau.Bruttoflaeche = 0.0#
            VB_Anbau.Nettoflaeche = 0.0#
            VB_Anbau.Nutzflaeche = 0.0#
            VB_Anbau.Bruttovolumen = 0.0#
            VB_Anbau.Lueftungsvolumen = 0.0#
        End If

        ' As for the single-zone building, the annex total takes every room, not just those of one
        ' zone.
        For VarI = 1 To VB_Anzahl_BT_Raum
            With VB_BT_Raum(VarI)
                If VB_Anbau.Flaeche_Volumen_durch_Raum = True Then
                    VB_Anbau.Bruttoflaeche += VB_BT_Raum(VarI).Bruttoflaeche
                    VB_Anbau.Nettoflaeche += VB_BT_Raum(VarI).Nettoflaeche
                    VB_Anbau.Nutzflaeche += VB_BT_Raum(VarI).Nutzflaeche
                    VB_Anbau.Bruttovolumen += VB_BT_Raum(VarI).Bruttovolumen
                    VB_Anbau.Lueftungsvolumen += VB_BT_Raum(VarI).Lueftungsvolumen
                End If
            End With
        Next VarI

    End Sub

#End Region

#End Region

End Module
