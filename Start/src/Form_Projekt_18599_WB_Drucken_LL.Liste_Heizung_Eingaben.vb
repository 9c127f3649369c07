' Builds the rows of the heating input listing for one heating record. It reads the record
' VB_Zonen_Eingaben_Heizung(Zone, Nummer) and appends Class_Druck_Eingaben rows to the
' HeizungEingaben collection of the last HeizungList entry of Druck_18599_WB(0). The rows come in
' a fixed order of sections: transfer, distribution, storage, solar, generation and reference
' system. Each section opens with a label row, and its detail rows depend on flags and type codes
' in the record. Labels come from Modul_Sprache.MySprache with keys held in My.Settings, and most
' stored values are turned into text by Drucken_LL_Strings helpers. The caller must add the target
' HeizungList entry first, and any exception is caught and shown in a message box, with the rows
' added so far left in place.
Imports combit.ListLabel23
Imports DLL_18599.Resources.Cls_Reg_18599
Imports DLL_Structure.Class_Structure
Imports DLL_6946.Resources
Imports DLL_4108.Enum_4108
Imports DLL_Structure
Imports DLL_18599



Partial Public Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

#Region "Protokollanhang Heizsystem Modernisierung"

  

#Region "Liste Heizung"

    ''' <summary>
    ''' Appends the input rows for one heating record to the report data. Zone and Nummer only
    ''' select the source record. The target is always the last HeizungList entry of
    ''' Druck_18599_WB(0), so the caller must create that entry for this record before calling. A
    ''' second call for the same entry appends another full block of rows after the first.
    ''' </summary>
    Private Sub Liste_Heizung_Eingaben_18599_WB_anmelden(ByVal Zone As Integer, ByVal Nummer As Integer)
        ' Everything below runs inside one Try. If any lookup or index fails, the rows already
        ' added stay in HeizungEingaben and the remaining sections are skipped, so a partial
        ' listing can reach the report.
        Try

            ' Count is read once here, and every Add below targets index Count - 1. With an empty
            ' HeizungList, Count is 0 and the index becomes -1. The first Add then raises an
            ' out-of-range exception, which ends the method through the Catch block before any row
            ' is added.
            Dim Count As Integer = Druck_18599_WB(0).HeizungList.Count

            ' Six scratch values are set before each Add. Conter_Beschriftung is the only integer;
            ' it becomes the row's numeric code, and this method uses only the codes 0, 1, 3, 5
            ' and 10. Every field is reassigned before every row, so no text carries over from one
            ' row to the next.
            Dim Conter_Beschriftung As Integer = 0
            Dim Conter_Eingabe As String = ""
            Dim Conter_Einheit As String = ""
            Dim Conter_Ergebnis As String = ""
            ' Conter_Abweichung and Conter_Comment stay empty for every row this method produces.
            ' They are still assigned each time, so the constructor always receives a defined
            ' string rather than a leftover value.
            Dim Conter_Abweichung As String = ""
            Dim Conter_Comment As String = ""

            ' The With block makes every dotted member below read from this one record. Zone and
            ' Nummer must lie within the bounds of VB_Zonen_Eingaben_Heizung. Otherwise the
            ' indexing fails before any row is added, and the Catch block reports it.
            With VB_Zonen_Eingaben_Heizung(Zone, Nummer)

                'Allgemein
                Conter_Beschriftung = 0
                ' The opening row has code 0 and all five texts empty, so each heating block
                ' starts with a blank entry before the first section label.
                Conter_Eingabe = ""
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                ' The constructor takes its arguments in the order Eingabe, Beschriftung, Einheit,
                ' Abweichung, Ergebnis, Comment, which is not the order the locals are declared
                ' in: Abweichung comes before Ergebnis. Every Add in this method follows that same
                ' order. A new row must copy it exactly, or the result text lands in the deviation
                ' field.
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                ' Section rows use code 1 and fill only the localized label, leaving the result
                ' empty. The same pattern opens the distribution, storage, solar, generation and
                ' reference sections below. This gives six code-1 rows per record, always in the
                ' same order, unless an exception stops the method early.
                Conter_Beschriftung = 1
                ' Every localized label goes through Modul_Sprache.MySprache with a key stored in
                ' My.Settings, so the printed wording depends on both the settings value and the
                ' active language.
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe)    ' "Übergabe"
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                ' The transfer details depend on two inputs. The flag chooses between the
                ' type-specific rows and a single "not present" row. Uebergabe_Typ then chooses
                ' which fields are listed. The field suffix matches the case: _1 for type 0, _2
                ' for type 1, _3 for type 2 and _4 for type 3.
                If .Uebergabe_vorhanden = True Then
                   
                    ' Only type codes 0, 1, 2, 3 and 5 produce rows. Code 4 has an empty Case and
                    ' any other value matches no Case, so in both situations the transfer section
                    ' consists of its label row alone.
                    Select Case .Uebergabe_Typ

                        Case 0 '"Heizkörperheizung"
                            ' Each type case opens with the same Übergabekonzept label. The result
                            ' is the localized name of the type, taken from a separate setting key
                            ' per type: Uebergabe_Typ_1 for code 0, _2 for code 1, _3 for code 2,
                            ' _4 for code 3 and _6 for code 5.
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ)   '"Übergabekonzept"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ_1)   '"Heizkörperheizung"
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Heizkörper
                            'Heizungskreisanzahl
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Heizkreisanordnung)   '"Heizkreistanzahl"
                            Conter_Einheit = ""
                            ' The raw arrangement value is passed straight to its helper. This
                            ' method does not check its range before converting it to text.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Heizkreisanordnung_1(.Heizkreisanordnung_1)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Regelung
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Regelung_Art)    '"Regelung: Art"
                            Conter_Einheit = ""
                            ' Radiator regulation passes only the single field Regelung_Art_1 to
                            ' its helper. The surface and electric cases below instead pass
                            ' several fields to their regulation helpers.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Regelung_Art_1(.Regelung_Art_1)

                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Zertifizierte Produkte vorhanden
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Zertifizierte_Produkte)  '"Zertifizierte Produkte vorhanden"
                            Conter_Einheit = ""
                            ' Boolean fields are rendered by String_Heizung_Ja_Nein, which keeps
                            ' the yes/no wording the same across all such rows. This row is
                            ' written for both true and false values.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Zertifizierte_Produkte_1)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Intermittierender Betrieb
                            If .intermittierende_Betriebsweise_1 = True Then
                                ' The intermittent-operation row appears only when the flag is
                                ' set, so the Ja_Nein call inside always receives True. A false
                                ' flag leaves no row at all rather than a "no" row, unlike the
                                ' certified-products and radiation rows around it.
                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)    '"Intermittierender Betrieb"
                                Conter_Einheit = ""
                                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.intermittierende_Betriebsweise_1)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            End If
                            'Erhöhte Strahlung
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_erhoehte_Strahlung)    '"Erhöhte Strahlung"
                            Conter_Einheit = ""
                            ' Increased radiation is listed for this type in every case, so both
                            ' yes and no answers reach the report.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.erhoehte_Strahlung_1)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Zu-Abluft-Anlage
                            Conter_Beschriftung = 3
                            ' This label is a fixed German literal instead of a MySprache lookup,
                            ' so it prints the same text whatever language is active. The
                            ' surface-heating case uses the same literal.
                            Conter_Eingabe = "Zu-Abluft-Anlage vorhanden" '"Zu-Abluft-Anlage vorhanden"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Zu_Abluft_vorhanden_1)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Einzelraumregelsystem
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Einzelraumregelsystem)    '"Einzelraumregelsystem"
                            Conter_Einheit = ""
                            ' Room control is converted by its own helper rather than Ja_Nein, so
                            ' the value here is a choice code rather than a plain flag.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Einzelraumregelsystem(.Einzelraumregelsystem_1)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Anzahl Antriebe
                            'Antriebe
                            If .Anzahl_Antriebe_1 > 0 Then
                                ' Drive count and drive kind are written together, and only when
                                ' Anzahl_Antriebe_1 is greater than zero; zero or a negative count
                                ' drops both rows. For example, a count of 4 gives the result 4
                                ' with unit [Stk], followed by the kind text from
                                ' String_Heizung_Antriebe_Art.
                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Antriebe) '"Anzahl Antriebe"
                                ' [Stk] is the only non-empty unit this method sets. Degrees and
                                ' hours further down are written into the result text, and the
                                ' Einheit column stays empty for them.
                                Conter_Einheit = "[Stk]"
                                ' FormatNumber with zero decimals rounds the value and applies the
                                ' current regional settings. A large count such as 1200 can
                                ' therefore appear with a group separator, depending on the
                                ' culture.
                                Conter_Ergebnis = FormatNumber(.Anzahl_Antriebe_1, 0)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Antriebe_Art)    '"Antriebe: Art "
                                Conter_Einheit = ""
                                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Antriebe_Art(.Antriebe_Art_1)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            End If
                        Case 1 ' "Flächenheizung"
                            Conter_Beschriftung = 3
                            ' Surface heating lists more detail rows than any other transfer type:
                            ' medium, system, regulation and insulation, then the same flag and
                            ' drive rows as radiators.
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ)   '"Übergabekonzept"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ_2)   '"Flächenheizung"
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'WT-Medium
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Waermetraegermedium)    '"WT- Medium"
                            Conter_Einheit = ""
                            ' The same Waermetraegermedium_2 value is also passed to the
                            ' regulation helper a few rows below. Changing how this field is
                            ' stored therefore affects both rows.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Waermetraegermedium_2(.Waermetraegermedium_2)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Flächenheizsystem
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Flaechenheizung_System)    '"Flächenheizsystem"
                            Conter_Einheit = ""
                            ' The surface system kind is converted by a helper dedicated to the _2
                            ' field. It is not shared with any other transfer type.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Flaechenheizung_System_2(.Flaechenheizung_System_2)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Regelung Art
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Regelung_Art)    '"Regelung: Art"
                            Conter_Einheit = ""
                            ' All three values go to the helper: the medium plus both the
                            ' water-based and the electric regulation fields. This method does not
                            ' choose between the two regulation fields itself.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Regelung_Art_2(.Waermetraegermedium_2, .Regelung_Art_Wasser_2, .Regelung_Art_Elektro_2)

                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Dämmung_Art
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Daemmung_Art)    '"Flächendämmung Art"
                            Conter_Einheit = ""
                            ' Insulation kind appears only for surface heating. No other transfer
                            ' type reads a Daemmung field.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Daemmung_Art_2(.Daemmung_Art_2)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Zertifizierte Produkte vorhanden
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Zertifizierte_Produkte)  '"Zertifizierte Produkte vorhanden"
                            Conter_Einheit = ""
                            ' From here on, the certified-products, intermittent, radiation,
                            ' supply/exhaust, room-control and drive rows repeat the radiator
                            ' sequence but read the _2 fields. A change to one case's sequence is
                            ' not carried over to the other automatically.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Zertifizierte_Produkte_2)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Intermittierender Betrieb
                            If .intermittierende_Betriebsweise_2 = True Then
                                ' Same rule as for radiators: this row is written only when
                                ' intermittierende_Betriebsweise_2 is True, so its result is
                                ' always the yes text.
                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)    '"Intermittierender Betrieb"
                                Conter_Einheit = ""
                                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.intermittierende_Betriebsweise_2)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            End If
                            'Erhöhte Strahlung
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_erhoehte_Strahlung)    '"Erhöhte Strahlung"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.erhoehte_Strahlung_2)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Zu-Abluft-Anlage
                            Conter_Beschriftung = 3
                            ' This is the same untranslated literal label as in the radiator case.
                            Conter_Eingabe = "Zu-Abluft-Anlage vorhanden" '"Zu-Abluft-Anlage vorhanden"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Zu_Abluft_vorhanden_2)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Einzelraumregelsystem
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Einzelraumregelsystem)    '"Einzelraumregelsystem"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Einzelraumregelsystem(.Einzelraumregelsystem_2)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Anzahl Antriebe
                            'Antriebe
                            If .Anzahl_Antriebe_2 > 0 Then
                                ' Both drive rows appear only when Anzahl_Antriebe_2 is greater
                                ' than zero, and both read the _2 fields.
                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Antriebe) '"Anzahl Antriebe"
                                Conter_Einheit = "[Stk]"
                                Conter_Ergebnis = FormatNumber(.Anzahl_Antriebe_2, 0)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Antriebe_Art)    '"Antriebe: Art "
                                Conter_Einheit = ""
                                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Antriebe_Art(.Antriebe_Art_2)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            End If

                        ' Select Case matches by value, not by position, so listing code 5 before
                        ' code 2 does not change which branch runs. This type adds only its type
                        ' row and no further transfer details.
                        Case 5 ' "Raumluftunabpänige Heizung"
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ)   '"Übergabekonzept"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ_6)   '"Raumluftunabhängige Heizung"
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Case 2 ' "Elektroheizung"
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ)   '"Übergabekonzept"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ_3)  '"Elektroheizung"
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Heizkreisanzahl
                            Conter_Beschriftung = 3
                            ' Electric heating reuses the radiator label key for circuit
                            ' arrangement. It reads Heizkreisanordnung_3, however, through its own
                            ' helper.
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Heizkreisanordnung)   '"Heizkreistanzahl"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Heizkreisanordnung_3(.Heizkreisanordnung_3)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Heizungsart
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Elektroheizung_Art)    '"Heizkörpertyp"
                            Conter_Einheit = ""
                            ' The heater kind is listed before the regulation row. The same
                            ' Elektroheizung_Art_3 value also goes into the regulation helper,
                            ' together with the direct-heating and storage-heating regulation
                            ' fields.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Elektroheizung_Art_3(.Elektroheizung_Art_3)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                            'Regelung
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Regelung_Art)    '"Regelung: Art"
                            Conter_Einheit = ""
                            ' All three values are handed to the helper. This method does not
                            ' decide whether the direct-heating or the storage-heating regulation
                            ' value applies.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Regelung_Art_3(.Elektroheizung_Art_3, .Regelung_Art_Direktheizung_3, .Regelung_Art_Speicherheizung_3)

                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Intermittierender Betrieb
                            If .intermittierende_Betriebsweise_3 = True Then
                                ' As in the other cases, this row exists only when the flag is
                                ' True. Electric heating has no certified-products, radiation,
                                ' supply/exhaust or room-control rows.
                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)    '"Intermittierender Betrieb"
                                Conter_Einheit = ""
                                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.intermittierende_Betriebsweise_3)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            End If
                            'Antriebe
                            If .Anzahl_Antriebe_3 > 0 Then
                                ' Drive rows for electric heating follow the same
                                ' greater-than-zero rule on Anzahl_Antriebe_3 and read the _3
                                ' fields.
                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Antriebe) '"Anzahl Antriebe"
                                Conter_Einheit = "[Stk]"
                                Conter_Ergebnis = FormatNumber(.Anzahl_Antriebe_3, 0)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Antriebe_Art)    '"Antriebe: Art "
                                Conter_Einheit = ""
                                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Antriebe_Art(.Antriebe_Art_3)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            End If
                        Case 3 '"Luftheizung"
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ)   '"Übergabekonzept"
                            Conter_Einheit = ""
                            ' Air heating takes its type name from the Uebergabe_Typ_4 key, even
                            ' though its case value is 3.
                            Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_Typ_4)  '"Luftheizung" als Heiz- und Lüftungsanlagen
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                            Conter_Beschriftung = 3
                            ' Air heating lists its kind and its control quality from the _4
                            ' fields. It has no regulation-kind, certified-products, intermittent
                            ' or room-control rows.
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Luftheizung_Art)   '"Luftheizung Art"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Luftheizung_Art_4(.Luftheizung_Art_4)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                            'Regelgüte
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Regelguete)
                            Conter_Einheit = ""
                            ' The label key Beschriftung_Regelguete and the helper
                            ' String_Heizung_Regelguete_4 are used only in this case.
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Regelguete_4(.Regelguete_4)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            'Antriebe
                            If .Anzahl_Antriebe_4 > 0 Then
                                ' Drive rows for air heating appear only when Anzahl_Antriebe_4 is
                                ' greater than zero and read the _4 fields.
                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Antriebe) '"Anzahl Antriebe"
                                Conter_Einheit = "[Stk]"
                                Conter_Ergebnis = FormatNumber(.Anzahl_Antriebe_4, 0)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                                Conter_Beschriftung = 3
                                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Antriebe_Art)    '"Antriebe: Art "
                                Conter_Einheit = ""
                                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Antriebe_Art(.Antriebe_Art_4)
                                Conter_Abweichung = ""
                                Conter_Comment = ""
                                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                            End If
                        ' VB Select Case has no fall-through, so this empty case simply ends the
                        ' match for code 4. Execution continues with the distribution section.
                        Case 4 ' "HLK Anlage"


                    End Select
                Else
                    ' When no transfer is recorded, a single row is written with the "Übergabe
                    ' vorhanden" label and the localized "no" text. None of the type-specific
                    ' fields are read, whatever values they hold.
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Uebergabe_vorhanden)   '"Übergabe vorhanden"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Nein)   '"nein"
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                End If

                'Verteilung
                Conter_Beschriftung = 1
                ' The distribution label row is written regardless of Verteilung_vorhanden. The
                ' section heading therefore appears even when its only detail row is the "no"
                ' answer.
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Verteilung) '"Verteilung"
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                ' When distribution is present, a fixed run of rows follows: type, group, network
                ' form, balancing, network-specific balancing, radiator count, distribution lines,
                ' zone distribution lines, riser and connection lines, pump design, pump control
                ' and pump management. Up to four optional flag rows come after these.
                If .Verteilung_vorhanden = True Then
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Art_Verteilung)   ' "Art der Verteilung"
                    Conter_Einheit = ""
                    ' Type and group are read from the fields ending in _Berechnung, and each
                    ' value goes through its own Drucken_LL_Strings helper.
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Art(.Verteilung_Art_Berechnung)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Gruppe)   '"Gruppe"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Gruppe(.Verteilung_Gruppe_Berechnung)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Netzform)    '"Netzform"
                    Conter_Einheit = ""
                    ' Netzform is printed here and also chooses the network-specific balancing row
                    ' below. Both rows therefore always come from the same stored value.
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Netzform(.Netzform)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    'hydraulischer Abgleich
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich)   '"hydraulischer Abgleich"
                    Conter_Einheit = ""
                    ' This first balancing row uses the general choice
                    ' hydraulischer_Abgleich_Auswahl. The Select Case after it may add a second
                    ' row under the same label key.
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_hydraulischer_Abgleich(.hydraulischer_Abgleich_Auswahl)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    Select Case .Netzform
                        ' Netzform 0 takes its second balancing row from the two-pipe field, while
                        ' 1 and 2 take it from the one-pipe field; any other Netzform adds no
                        ' second row. For example, Netzform 2 prints
                        ' hydraulischer_Abgleich_Ein_Rohr_System and never reads the two-pipe
                        ' field.
                        Case 0
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich)   '"hydraulischer Abgleich"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_hydraulischer_Abgleich_Zwei_Rohr_System(.hydraulischer_Abgleich_Zwei_Rohr_System)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                        Case 1, 2
                            Conter_Beschriftung = 3
                            Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_hydraulischer_Abgleich)   '"hydraulischer Abgleich"
                            Conter_Einheit = ""
                            Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_hydraulischer_Abgleich_Ein_Rohr_System(.hydraulischer_Abgleich_Ein_Rohr_System)
                            Conter_Abweichung = ""
                            Conter_Comment = ""
                            Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    End Select
                    'Anzahl HK
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anzahl_Heizkoerper)   '"Anzahl Heizkörper"
                    Conter_Einheit = ""
                    ' The radiator count is rendered through a helper rather than FormatNumber,
                    ' unlike the drive counts in the transfer section, so the helper decides its
                    ' display format.
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_hydraulischer_Anzahl_Heizkoerper(.hydraulischer_Anzahl_Heizkoerper)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    'Verteilleitungen
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Verteilleitungen)   '"Verteilleittungen"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Verteilleitungen(.Verteilleitungen)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    'Verteilleitungen Zone Zweite Ebene
                    Conter_Beschriftung = 3
                    ' Distribution lines appear twice: once from Verteilleitungen and once from
                    ' Verteilleitungen_Zone under its own label key, before the riser and
                    ' connection lines.
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Verteilleitungen_Zone)   '"Verteilleittungen"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Verteilleitungen_Zone(.Verteilleitungen_Zone)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    'Strangleitungen
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Strangleitungen)   '"Strangleitungen"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Strangleitungen(.Strangleitungen)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    'Anbindeleitungen
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Anbindeleitungen)   '"Anbindeleitungen"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Anbindeleitungen(.Anbindeleitungen)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    'Pumpe Auswahl
                    Conter_Beschriftung = 3
                    ' Pump design, pump control and pump management are three separate fields,
                    ' each with its own helper. All three are written whenever distribution is
                    ' present.
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auslegung_Heizungspumpe)   '"Pumpen"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Auslegung_Heizungspumpe(.Auslegung_Heizungspumpe)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    ' Pumpen Regelung
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Pumpenregelung)   '"Pumpenregelung"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Pumpenregelung(.Pumpenregelung)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    ' Pumpen Management
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Pumpenmanagement)   '"Pumpenmanagement"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Verteilung_Pumpenmanagement(.Pumpenmanagement)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))


                    'Pumpen Überstromventiele vorhanden
                    If .Ueberstromventiele_vorhanden = True Then
                        ' The four flag rows that follow share one rule: a row is written only
                        ' when its flag is True. The Ja_Nein helper therefore always returns its
                        ' yes text here, and an absent feature leaves no row.
                        Conter_Beschriftung = 3
                        ' This label is a fixed literal and does not go through MySprache, so it
                        ' does not follow the selected language.
                        Conter_Eingabe = "Überströmventiele vorhanden"
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Ueberstromventiele_vorhanden)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    End If

                    'Intermittierender Betrieb
                    If .intermittierende_Betriebsweise = True Then
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_intermittierende_Betriebsweise)    '"Intermittierender Betrieb"
                        Conter_Einheit = ""
                        ' Intermittent distribution operation puts three parts into one result
                        ' string: the yes text, a " - " separator, and the kind text from
                        ' intermittierende_Betriebsweise_Art.
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.intermittierende_Betriebsweise) & " - " & Drucken_LL_Strings.String_Heizung_Verteilung_Intermittierende_Betriebsweise(.intermittierende_Betriebsweise_Art)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    End If

                    'Wärmemengenzähler vorhanden 
                    If .Waermemengenzaehler_vorhanden = True Then
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Waermemengenzaehler_vorhanden)  '"Wärmemengenzähler vorhanden"
                        Conter_Einheit = ""
                        ' Here too the flag is known to be True, so the result is always the yes
                        ' text.
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Waermemengenzaehler_vorhanden)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    End If

                    'Strangamaturen vorhanden
                    If .Strangamaturen_vorhanden = True Then
                        ' This is the last optional row of the distribution section. The section
                        ' ends here whether or not any of the four flags was set.
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Strangamaturen_vorhanden)
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Strangamaturen_vorhanden)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    End If
                Else
                    ' Without distribution, only a "Verteilung vorhanden" row with the localized
                    ' "no" text is written. None of the network, pipe or pump fields are read.
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Verteilung_vorhanden)   '"Verteilung vorhanden"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Nein)   '"nein"
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                End If

                'Speicherung 
                Conter_Beschriftung = 1
                ' The storage label row is written in every case, followed by either the storage
                ' details or a single "no" row.
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speicherung) '"Speicherung"
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                ' Storage present yields exactly three rows: type, same-room flag and zone. Absent
                ' storage yields one "no" row. Unlike the optional flag rows above, the same-room
                ' row is written for both true and false.
                If .Speicher_vorhanden = True Then

                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speicher_Typ)   '"Art der Speicherung"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Speicher_Typ(.Speicher_Typ)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speicher_selber_Raum)   '"Speicher im selben Raum"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Ja_Nein(.Speicher_selber_Raum)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speicher_Zone)    '"Speicher im Zone/Gebäude"
                    Conter_Einheit = ""
                    ' The storage location goes through its own helper, separate from the
                    ' generator location helper used in the generation section.
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Speicher_Zone(.Speicher_Zone)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                Else
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Speicher_vorhanden)   '"Speicher vorhanden"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Nein)   '"nein"
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                End If
                'Solaranlage vorhanden
                Conter_Beschriftung = 1
                ' The solar section always gets its label row. Its detail rows differ from the
                ' other sections: the yes text comes straight from the Beschriftung_Ja setting
                ' rather than from String_Heizung_Ja_Nein.
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Solaranlage)
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                ' Both branches use the same label key, so only the result text differs between a
                ' present and an absent installation. The present case adds the system kind as a
                ' second row.
                If .Solaranlage_vorhanden = True Then
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Solaranlage_vorhanden)  '"Sonnenkollektoren vorhanden"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Ja)  '"ja"
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                    Conter_Beschriftung = 3
                    ' The system-kind label is a literal, not localized like most other labels.
                    Conter_Eingabe = "Anlagenart" '"Anlagenart"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Solar_Anlagenart(.Solar_Anlagenart)
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                Else
                    Conter_Beschriftung = 3
                    Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Solaranlage_vorhanden)   '"Sonnenkollektoren vorhanden"
                    Conter_Einheit = ""
                    Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Nein)   '"nein"
                    Conter_Abweichung = ""
                    Conter_Comment = ""
                    Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))
                End If

                'Erzeugung_Zone
                Conter_Beschriftung = 1
                ' The generation label row is written for every record. It is followed by the
                ' generator type and energy carrier rows, whatever type is stored.
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Erzeuger) '"Erzeugung"
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                Conter_Beschriftung = 3
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Erzeugertyp)   '"Erzeugertyp"
                Conter_Einheit = ""
                ' The generator type is printed first and then drives the Select Case below, which
                ' decides which further generation rows appear. The energy carrier row in between
                ' is written for every type.
                Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Typ(.Erzeuger_Typ)
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                'Energieträger
                Conter_Beschriftung = 3
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Energietraeger)   '"Energieträger"
                Conter_Einheit = ""
                ' The energy carrier is found by using CInt(.Erzeuger_Energietraeger) as an index
                ' into VB_Konstante.Primaerenergiefaktor and taking the Name of that entry. A
                ' value outside that collection's bounds raises an exception, which ends the
                ' method in the Catch block after the generator type row has already been added.
                Conter_Ergebnis = VB_Konstante.Primaerenergiefaktor(CInt(.Erzeuger_Energietraeger)).Name
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                'Auslegungstemperaturen
                Select Case .Erzeuger_Typ
                    ' Types are grouped in numeric ranges. 1–49 and 100–124 add the temperature,
                    ' same-generator and location rows; 75–84 and 85 add only the temperature row;
                    ' 125–149 adds temperature, location and three heat-pump rows. 50–59 and 62–64
                    ' add nothing, and so do values outside all ranges, such as 0, 60, 61, 65–74,
                    ' 86–99 or 150 and above.
                    Case 1 To 49 '"Wärmeerzeuger ohne Warmwasserwärm"
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auslegungstemperaturen)   ' "Auslegungstemperaturen der heizung"
                        Conter_Einheit = ""
                        ' Both temperatures are rounded to whole degrees with FormatNumber and
                        ' joined into one result text. For Vorlauftemperatur 55 and
                        ' Ruecklauftemperatur 45, the result is "Vorlauf: 55 °C / Rücklauf: 45
                        ' °C". The prefixes and the unit are literals, not localized.
                        Conter_Ergebnis = "Vorlauf: " & FormatNumber(.Vorlauftemperatur, 0) & " " & "°C" & " " & "/" & " " & "Rücklauf: " & FormatNumber(.Ruecklauftemperatur, 0) & " " & "°C"    '-Angabe in Eingabetabelle-
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        'Gleicher Erzeuger wie Warmwasserversorgung
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_gleicher_Erzeuger_Trinkwarmwasser)   ' "Gleicher Erzeuger für TWW und Heizung"
                        Conter_Einheit = ""
                        ' The same-generator flag is converted by its own helper, not by Ja_Nein.
                        ' It is shown only for types 1–49 and 100–124.
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Gleicher_Erzeuger_Warmwasser(.gleicher_Erzeuger_wie_Trinkwarmwasser)   '-Angabe in Eingabetabelle-
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Erzeuger_Zone)   '"Erzeuger: Lage"
                        Conter_Einheit = ""
                        ' Generator location appears for types 1–49, 100–124 and 125–149, always
                        ' through String_Heizung_Erzeuger_Zone.
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Zone(.Erzeuger_Zone)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    ' Types 50 to 59 and 62 to 64 are matched explicitly but add no rows.
                    ' Execution continues with the reference section.
                    Case 50 To 59 '"Wärmeerzeuger kleiner 200kW"
                        'nichts

                    Case 62, 63, 64 ' "Wärmepumpenkompressor"
                        'nichts

                    Case 75 To 84 '"KWK: Heizung nach Wirkungsgrad“
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auslegungstemperaturen)   ' "Auslegungstemperaturen der Heizung"
                        Conter_Einheit = ""
                        ' The combined heat-and-power range prints only the design temperatures.
                        ' It has no same-generator or location row.
                        Conter_Ergebnis = "Vorlauf: " & FormatNumber(.Vorlauftemperatur, 0) & " " & "°C" & " " & "/" & " " & "Rücklauf: " & FormatNumber(.Ruecklauftemperatur, 0) & " " & "°C"    '-Angabe in Eingabetabelle-
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    ' Code 85 produces the same single temperature row as the 75 to 84 range. The
                    ' two bodies are separate, so editing one does not change the other.
                    Case 85
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auslegungstemperaturen)   ' "Auslegungstemperaturen der Heizung"
                        Conter_Einheit = ""
                        Conter_Ergebnis = "Vorlauf: " & FormatNumber(.Vorlauftemperatur, 0) & " " & "°C" & " " & "/" & " " & "Rücklauf: " & FormatNumber(.Ruecklauftemperatur, 0) & " " & "°C"    '-Angabe in Eingabetabelle-
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                    ' District heating adds the most generation rows: temperatures, the
                    ' same-generator flag and location, then four station properties. Each station
                    ' property is rendered by its own helper from an Erzeuger_Fernwaerme field.
                    Case 100 To 124 ' "Fernwärme Übergabestation“
                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auslegungstemperaturen)   ' "Auslegungstemperaturen der Heizung"
                        Conter_Einheit = ""
                        Conter_Ergebnis = "Vorlauf: " & FormatNumber(.Vorlauftemperatur, 0) & " " & "°C" & " " & "/" & " " & "Rücklauf: " & FormatNumber(.Ruecklauftemperatur, 0) & " " & "°C"    '-Angabe in Eingabetabelle-
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_gleicher_Erzeuger_Trinkwarmwasser)   ' "Gleicher Erzeuger für TWW und Heizung"
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Gleicher_Erzeuger_Warmwasser(.gleicher_Erzeuger_wie_Trinkwarmwasser)   '-Angabe in Eingabetabelle-
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Erzeuger_Zone)   '"Erzeuger: Lage"
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Zone(.Erzeuger_Zone)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Fernwaerme_Hausstation)   '"Hausstation Art"
                        Conter_Einheit = ""
                        ' The station kind, insulation class, transfer station and flow
                        ' temperature control are four independent fields. They are listed in this
                        ' order after the location row.
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Fernwaerme_Hausstation(.Erzeuger_Fernwaerme_Hausstation)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Fernwaerme_Daemmklasse)   '"Hausstation: Dämmklasse"
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Fernwaerme_Daemmklasse(.Erzeuger_Fernwaerme_Daemmklasse)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Fernwaerme_Hausuebergabestation)   '"Hausstation: Übergabestation"
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Fernwaerme_Hausuebergabestation(.Erzeuger_Fernwaerme_Hausuebergabestation)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Fernwaerme_Vorlauftemperaturregelung)    '"Vorlauftemperatur Regelung: "
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Fernwaerme_Vorlauftemperaturregelung(.Erzeuger_Fernwaerme_Vorlauftemperaturregelung)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))


                    Case 125 To 149 ' "Wärmepumpe“
                        Conter_Beschriftung = 3
                        ' Heat pumps omit the same-generator row that types 1–49 and 100–124 show.
                        ' After the location row, they add operating mode, utility shut-off time
                        ' and operating kind.
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Auslegungstemperaturen)   ' "Auslegungstemperaturen der Heizung"
                        Conter_Einheit = ""
                        Conter_Ergebnis = "Vorlauf: " & FormatNumber(.Vorlauftemperatur, 0) & " " & "°C" & " " & "/" & " " & "Rücklauf: " & FormatNumber(.Ruecklauftemperatur, 0) & " " & "°C"    '-Angabe in Eingabetabelle-
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Erzeuger_Zone)   '"Erzeuger: Lage"
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_Zone(.Erzeuger_Zone)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_WP_Betriebsmodus)   '"WP: Betriebsmodus"
                        Conter_Einheit = ""
                        ' The row with the Beschriftung_WP_Betriebsmodus label takes its value
                        ' from WP_Art_Beheizung. The later row with the
                        ' Beschriftung_WP_Betriebsart label reads WP_Betriebsmodus. Keep this
                        ' pairing in mind when changing either field.
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_WP_Betriebsmodus(.WP_Art_Beheizung)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_WP_EVU)   '"WP: EVU"
                        Conter_Einheit = ""
                        ' The shut-off time is shown with one decimal place and a literal h after
                        ' it in the result text. For example, 2 becomes 2.0 h or 2,0 h, depending
                        ' on the regional decimal separator.
                        Conter_Ergebnis = FormatNumber(.WP_EVU_Abschaltzeit, 1) & " " & "h"
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                        Conter_Beschriftung = 3
                        Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_WP_Betriebsart)
                        Conter_Einheit = ""
                        Conter_Ergebnis = Drucken_LL_Strings.String_Heizung_Erzeuger_WP_Betriebsart(.WP_Betriebsmodus)
                        Conter_Abweichung = ""
                        Conter_Comment = ""
                        Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                End Select

                'Referenzanlage
                Conter_Beschriftung = 1
                ' The reference section is written for every record, with a label row followed by
                ' a fixed result row. It does not read any field of the record.
                Conter_Eingabe = Modul_Sprache.MySprache(My.Settings.Beschriftung_Referenzanlage)
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                ' This code-5 row puts the localized reference-procedure text in the Ergebnis
                ' field and leaves Eingabe empty, unlike the detail rows above, which fill both.
                Conter_Beschriftung = 5
                Conter_Eingabe = ""
                Conter_Einheit = ""
                Conter_Ergebnis = Modul_Sprache.MySprache(My.Settings.Beschriftung_Referenzgebaeude_Heizung_18599)  ' "Referenzgebäudeverfahren"
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

                ' Every block ends with a code-10 row whose texts are all empty. Together with the
                ' code-0 opening row, it brackets the rows for this record.
                Conter_Beschriftung = 10
                Conter_Eingabe = ""
                Conter_Einheit = ""
                Conter_Ergebnis = ""
                Conter_Abweichung = ""
                Conter_Comment = ""
                Druck_18599_WB(0).HeizungList(Count - 1).HeizungEingaben.Add(New Class_Druck_Eingaben(Conter_Eingabe, Conter_Beschriftung, Conter_Einheit, Conter_Abweichung, Conter_Ergebnis, Conter_Comment))

            End With
        Catch ex As Exception
            ' The error is shown to the user and then swallowed. Message and stack trace are
            ' joined without a separator, the Sub returns normally, and the caller receives no
            ' signal that the row list may be incomplete.
            MsgBox(ex.Message + ex.StackTrace)
        End Try
    End Sub

#End Region
#End Region

End Class
