' Aggregates the area and volume results of an extension, treated as one zone, into two shared
' result objects: one for the actual building and one for the reference building. Both procedures
' copy floor areas and volumes from VB_Anbau. They then zero their area totals and sum the
' per-component figures from VB_Allgemein.BauteilErgebnisse. Finally they derive the window share.
' Both read the same BauteilErgebnisse, so each must run after that object holds the component
' results for the case it summarises.
Partial Module Modul_Berechnung_Nichtwohnbau_18599



#Region "Gesamtergebnisse für jede Gebäudezone"

    ''' <summary>
    ''' Berechnung der Ergebnisse für das Gebäude: Jede Zone
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Gesamtergebnisse_Anbau()

        ' Floor areas are copied straight from the extension data rather than summed over zones,
        ' since the extension counts as a single zone.
        VB_Allgemein.Nichtwohnbau_Anbau.Gesamtbruttoflaeche = VB_Anbau.Bruttoflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnettoflaeche = VB_Anbau.Nettoflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnutzflaeche = VB_Anbau.Nutzflaeche


        ' Fixed at one, matching the single set of areas and volumes copied from VB_Anbau.
        VB_Allgemein.Nichtwohnbau_Anbau.Anzahl_Zonen = 1

        VB_Allgemein.Nichtwohnbau_Anbau.Gesamtbruttovolumen = VB_Anbau.Bruttovolumen
        ' The net volume total is taken from the ventilation volume, not from a separate net
        ' volume field.
        VB_Allgemein.Nichtwohnbau_Anbau.Gesamtnettovolumen = VB_Anbau.Lueftungsvolumen

        ' These totals are built with += below, so they must be zeroed first; without this, a
        ' second call would add the component figures onto the previous run's totals.
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche = 0
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche = 0
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche_ohne_Tuer = 0
        VB_Allgemein.Nichtwohnbau_Anbau.Tuerflaeche = 0
        VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche = 0

        ' The envelope area sums all eight component groups, including windows and roof windows,
        ' so it covers opaque and glazed surfaces together.
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Wand.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Sohle.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Decke.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Dach.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Abseite.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Dachfenster.Umfassungsflaeche

        ' The outer wall total leaves out windows and roof windows, so the ratio below does not
        ' count glazing twice in its denominator.
        VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Wand.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Sohle.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Decke.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Dach.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Abseite.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Aussenwandflaeche

        ' The window total also takes in the door areas of the cellar and window groups, so doors
        ' count as glazing in the window share.
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Fensterflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Dachfenster.Fensterflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Tuerflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Tuerflaeche
        ' This total holds only glazing, giving a figure without doors alongside the
        ' door-inclusive one.
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche_ohne_Tuer += VB_Allgemein.BauteilErgebnisse.Fenster.Fensterflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche_ohne_Tuer += VB_Allgemein.BauteilErgebnisse.Dachfenster.Fensterflaeche
        ' The door total repeats the two door terms added to the window total, so Fensterflaeche
        ' equals Fensterflaeche_ohne_Tuer plus Tuerflaeche.
        VB_Allgemein.Nichtwohnbau_Anbau.Tuerflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Tuerflaeche
        VB_Allgemein.Nichtwohnbau_Anbau.Tuerflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Tuerflaeche

        ' The window share is window area over window plus outer wall area. Example: 30 m² of
        ' windows and 120 m² of outer wall give 30 / 150 = 0.2. The check keeps a 0/0 division
        ' from happening when there are no windows.
        If VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche > 0 Then
            VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaechenanteil = VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche / (VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaeche + VB_Allgemein.Nichtwohnbau_Anbau.Aussenwandflaeche)
        Else
            ' With no window area the share is set to zero explicitly, so no value is left over
            ' from an earlier run.
            VB_Allgemein.Nichtwohnbau_Anbau.Fensterflaechenanteil = 0
        End If

    End Sub

    ''' <summary>
    ''' Berechnung der Ergebnisse für das Gebäude: Jede Zone
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Gesamtergebnisse_Referenzgebaeude_Anbau()

        ' Mirrors the actual-building procedure step for step, but writes into the
        ' reference-building result object; floor areas still come from VB_Anbau.
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Gesamtbruttoflaeche = VB_Anbau.Bruttoflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Gesamtnettoflaeche = VB_Anbau.Nettoflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Gesamtnutzflaeche = VB_Anbau.Nutzflaeche


        ' The reference building is likewise counted as one zone.
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Anzahl_Zonen = 1

        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Gesamtbruttovolumen = VB_Anbau.Bruttovolumen
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Gesamtnettovolumen = VB_Anbau.Lueftungsvolumen

        ' Zeroed before accumulating, for the same reason as in the actual-building procedure:
        ' repeated calls would otherwise add onto stale totals.
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche = 0
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche = 0
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche_ohne_Tuer = 0
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Tuerflaeche = 0
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche = 0

        ' Reads the same shared BauteilErgebnisse as the actual-building procedure, so the totals
        ' reflect whichever component results are stored there when this runs.
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Wand.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Sohle.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Decke.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Dach.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Abseite.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Umfassungsflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Umfassungsflaeche += VB_Allgemein.BauteilErgebnisse.Dachfenster.Umfassungsflaeche

        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Wand.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Sohle.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Decke.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Dach.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Abseite.Aussenwandflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Aussenwandflaeche

        ' As above, door areas are added into the window total, so the reference window share also
        ' counts doors.
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Fensterflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Dachfenster.Fensterflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Tuerflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Tuerflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche_ohne_Tuer += VB_Allgemein.BauteilErgebnisse.Fenster.Fensterflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche_ohne_Tuer += VB_Allgemein.BauteilErgebnisse.Dachfenster.Fensterflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Tuerflaeche += VB_Allgemein.BauteilErgebnisse.Keller.Tuerflaeche
        VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Tuerflaeche += VB_Allgemein.BauteilErgebnisse.Fenster.Tuerflaeche

        ' Same ratio as for the actual building. Example: 40 m² of windows and 160 m² of outer
        ' wall give 40 / 200 = 0.2. The check keeps a 0/0 division from happening when there are
        ' no windows.
        If VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche > 0 Then
            VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaechenanteil = VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche / (VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaeche + VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Aussenwandflaeche)
        Else
            ' Without window area the reference share is set to zero explicitly.
            VB_Allgemein.Nichtwohnbau_Anbau_Referenzgebaeude.Fensterflaechenanteil = 0
        End If

    End Sub


#End Region

End Module
