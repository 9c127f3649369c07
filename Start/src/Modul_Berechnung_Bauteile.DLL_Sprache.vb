Partial Module Modul_Berechnung_Bauteile

    ''' <summary>
    ''' Sends every language-dependent text the building-physics and chart libraries need, one key
    ''' at a time. The four Class_Sprache objects are locals that nothing here keeps or returns, so
    ''' any lasting effect comes from what SpracheSetzen does with each key and text. Each settings
    ''' value is read when its line runs, so a language chosen later reaches the libraries only when
    ''' this sub runs again.
    ''' </summary>
    Public Sub Bauteil_DLL_Sprache()

        ' A single Try covers all four libraries, so an exception in any call skips every call
        ' after it. Texts passed before the failure stay with their library, and the rest keep
        ' whatever they held before. One library can therefore end up in the new language while
        ' another does not.
        Try

            ' Each run builds a fresh DLL_18599 instance inside the Try. If the constructor
            ' throws, control reaches the Catch before any of the four libraries has received a
            ' text, so every library keeps what it held before. This list sends 49 keys: Abseite
            ' 1, Dach 1, Decke 4, Fenster 6, Sonnenschutz 9, Keller 3, Opak 2, Sohle 7, Wand 7 and
            ' compass 9.
            Dim _Bauteil As New DLL_18599.Class_Sprache

            ' The key names the text as the library knows it, and the setting names it as this
            ' program knows it; the two need not match. Here the key
            ' "Beschriftung_Abseite_Nutzung_1" takes the setting Beschriftung_Abseitenwand, so
            ' renaming one side must leave the other alone. The key is a plain string the compiler
            ' does not check, while a misspelt My.Settings property fails to compile.
            _Bauteil.SpracheSetzen("Beschriftung_Abseite_Nutzung_1", MySprache(My.Settings.Beschriftung_Abseitenwand))
            ' In every call MySprache(My.Settings...) is evaluated before SpracheSetzen starts. If
            ' reading the setting or MySprache throws, this key is never passed and neither is any
            ' key after it. From here on each key carries the same suffix as its setting, so
            ' Abseitenwand is the only key in this list whose setting is named differently.
            _Bauteil.SpracheSetzen("Beschriftung_Dach_Nutzung_1", MySprache(My.Settings.Beschriftung_Dach_Nutzung_1))
            ' The Decke series runs 1 to 4 with no gaps. A fifth text needs a new setting and two
            ' new calls, one here and one in the DLL_4108 list, or the two libraries will hold
            ' different sets of Decke keys.
            _Bauteil.SpracheSetzen("Beschriftung_Decke_Nutzung_1", MySprache(My.Settings.Beschriftung_Decke_Nutzung_1))
            _Bauteil.SpracheSetzen("Beschriftung_Decke_Nutzung_2", MySprache(My.Settings.Beschriftung_Decke_Nutzung_2))
            _Bauteil.SpracheSetzen("Beschriftung_Decke_Nutzung_3", MySprache(My.Settings.Beschriftung_Decke_Nutzung_3))
            _Bauteil.SpracheSetzen("Beschriftung_Decke_Nutzung_4", MySprache(My.Settings.Beschriftung_Decke_Nutzung_4))
            ' The Fenster usage texts run 1 to 6. They are separate from the Sonnenschutz series
            ' that follows: Fenster_Nutzung_1 and Fenster_Sonnenschutz_1 read different settings,
            ' so editing one leaves the other unchanged.
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Nutzung_1", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_1))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Nutzung_2", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_2))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Nutzung_3", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_3))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Nutzung_4", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_4))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Nutzung_5", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_5))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Nutzung_6", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_6))
            ' These shading texts run from 0 to 8, nine entries, whereas the shading texts sent
            ' only to DLL_4108 further down run from 1 to 8.
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_0", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_0))
            ' Sonnenschutz_1 to _8 read their own settings. These are not the settings used by
            ' Sonnenschutz_4108_1 to _8 in the DLL_4108 list. For example, changing the setting
            ' behind Sonnenschutz_3 changes nothing that DLL_4108 receives under
            ' Sonnenschutz_4108_3.
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_1", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_1))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_2", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_2))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_3", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_3))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_5", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_5))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_6", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_6))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_7", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_7))
            _Bauteil.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_8", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_8))
            ' Keller has three usage texts, 1 to 3. Both building libraries get them from the same
            ' three settings, so each setting is read twice per run, once for each library.
            _Bauteil.SpracheSetzen("Beschriftung_Keller_Nutzung_1", MySprache(My.Settings.Beschriftung_Keller_Nutzung_1))
            _Bauteil.SpracheSetzen("Beschriftung_Keller_Nutzung_2", MySprache(My.Settings.Beschriftung_Keller_Nutzung_2))
            _Bauteil.SpracheSetzen("Beschriftung_Keller_Nutzung_3", MySprache(My.Settings.Beschriftung_Keller_Nutzung_3))
            ' Opak_Ja and Opak_Nein are sent one after the other, and each reads its own setting.
            ' A new language therefore needs a value in both settings, or one of the pair reaches
            ' the library with text from elsewhere.
            _Bauteil.SpracheSetzen("Beschriftung_Opak_Ja", MySprache(My.Settings.Beschriftung_Opak_Ja))
            _Bauteil.SpracheSetzen("Beschriftung_Opak_Nein", MySprache(My.Settings.Beschriftung_Opak_Nein))
            ' Sohle runs 1 to 7, matching the Wand series in length in this list. DLL_4108 takes
            ' the same seven Sohle keys but extends Wand to 9.
            _Bauteil.SpracheSetzen("Beschriftung_Sohle_Nutzung_1", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_1))
            _Bauteil.SpracheSetzen("Beschriftung_Sohle_Nutzung_2", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2))
            _Bauteil.SpracheSetzen("Beschriftung_Sohle_Nutzung_3", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_3))
            _Bauteil.SpracheSetzen("Beschriftung_Sohle_Nutzung_4", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_4))
            _Bauteil.SpracheSetzen("Beschriftung_Sohle_Nutzung_5", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_5))
            _Bauteil.SpracheSetzen("Beschriftung_Sohle_Nutzung_6", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_6))
            _Bauteil.SpracheSetzen("Beschriftung_Sohle_Nutzung_7", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_7))
            ' DLL_18599 gets Wand_Nutzung_1 to _7 only. The settings for _8 and _9 are read only
            ' in the DLL_4108 list, so this library never receives them from this sub.
            _Bauteil.SpracheSetzen("Beschriftung_Wand_Nutzung_1", MySprache(My.Settings.Beschriftung_Wand_Nutzung_1))
            _Bauteil.SpracheSetzen("Beschriftung_Wand_Nutzung_2", MySprache(My.Settings.Beschriftung_Wand_Nutzung_2))
            _Bauteil.SpracheSetzen("Beschriftung_Wand_Nutzung_3", MySprache(My.Settings.Beschriftung_Wand_Nutzung_3))
            _Bauteil.SpracheSetzen("Beschriftung_Wand_Nutzung_4", MySprache(My.Settings.Beschriftung_Wand_Nutzung_4))
            _Bauteil.SpracheSetzen("Beschriftung_Wand_Nutzung_5", MySprache(My.Settings.Beschriftung_Wand_Nutzung_5))
            _Bauteil.SpracheSetzen("Beschriftung_Wand_Nutzung_6", MySprache(My.Settings.Beschriftung_Wand_Nutzung_6))
            _Bauteil.SpracheSetzen("Beschriftung_Wand_Nutzung_7", MySprache(My.Settings.Beschriftung_Wand_Nutzung_7))
            ' The compass texts cover eight directions plus horizontal. Both building libraries
            ' get the same nine keys from the same settings.
            _Bauteil.SpracheSetzen("HR_Nord", MySprache(My.Settings.HR_Nord))
            ' The nine compass calls come in the order Nord, Nord_Ost, Nord_West, Ost, Sued,
            ' Sued_Ost, Sued_West, West, Horizontal. The DLL_4108 list uses exactly this order
            ' too.
            _Bauteil.SpracheSetzen("HR_Nord_Ost", MySprache(My.Settings.HR_Nord_Ost))
            _Bauteil.SpracheSetzen("HR_Nord_West", MySprache(My.Settings.HR_Nord_West))
            _Bauteil.SpracheSetzen("HR_Ost", MySprache(My.Settings.HR_Ost))
            _Bauteil.SpracheSetzen("HR_Sued", MySprache(My.Settings.HR_Sued))
            _Bauteil.SpracheSetzen("HR_Sued_Ost", MySprache(My.Settings.HR_Sued_Ost))
            _Bauteil.SpracheSetzen("HR_Sued_West", MySprache(My.Settings.HR_Sued_West))
            _Bauteil.SpracheSetzen("HR_West", MySprache(My.Settings.HR_West))
            ' Horizontal is the 49th and last key for DLL_18599: 1+1+4+6+9+3+2+7+7+9 = 49. If
            ' every call so far returned, this library is fully set before DLL_4108 is touched.
            _Bauteil.SpracheSetzen("HR_Horizontal", MySprache(My.Settings.HR_Horizontal))

            ' The DLL_4108 list repeats every key sent to DLL_18599 with the same settings. It
            ' then adds Wand_Nutzung_8 and _9, the eight Sonnenschutz_4108 texts and the five
            ' TWD_Oberflaeche texts. A text shared by both libraries has to be added or changed in
            ' both lists.
            Dim _Bauteil4108 As New DLL_4108.Class_Sprache

            ' The first DLL_4108 key repeats the Abseitenwand mapping. Renaming either the key
            ' string or the setting therefore means editing both this call and the matching
            ' DLL_18599 call.
            _Bauteil4108.SpracheSetzen("Beschriftung_Abseite_Nutzung_1", MySprache(My.Settings.Beschriftung_Abseitenwand))
            _Bauteil4108.SpracheSetzen("Beschriftung_Dach_Nutzung_1", MySprache(My.Settings.Beschriftung_Dach_Nutzung_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Decke_Nutzung_1", MySprache(My.Settings.Beschriftung_Decke_Nutzung_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Decke_Nutzung_2", MySprache(My.Settings.Beschriftung_Decke_Nutzung_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_Decke_Nutzung_3", MySprache(My.Settings.Beschriftung_Decke_Nutzung_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_Decke_Nutzung_4", MySprache(My.Settings.Beschriftung_Decke_Nutzung_4))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Nutzung_1", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Nutzung_2", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Nutzung_3", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Nutzung_4", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_4))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Nutzung_5", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_5))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Nutzung_6", MySprache(My.Settings.Beschriftung_Fenster_Nutzung_6))
            ' DLL_4108 takes the same nine general shading keys, 0 to 8, from the same settings as
            ' DLL_18599. Its own 4108-specific shading texts are added later in this list.
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_0", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_0))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_1", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_2", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_3", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_5", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_5))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_6", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_6))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_7", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_7))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_8", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_8))
            ' Up to Wand_Nutzung_7, this list follows the DLL_18599 list key for key, in the same
            ' order and with the same settings. Comparing the two blocks side by side shows at
            ' once whether one list is missing an entry.
            _Bauteil4108.SpracheSetzen("Beschriftung_Keller_Nutzung_1", MySprache(My.Settings.Beschriftung_Keller_Nutzung_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Keller_Nutzung_2", MySprache(My.Settings.Beschriftung_Keller_Nutzung_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_Keller_Nutzung_3", MySprache(My.Settings.Beschriftung_Keller_Nutzung_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_Opak_Ja", MySprache(My.Settings.Beschriftung_Opak_Ja))
            _Bauteil4108.SpracheSetzen("Beschriftung_Opak_Nein", MySprache(My.Settings.Beschriftung_Opak_Nein))
            _Bauteil4108.SpracheSetzen("Beschriftung_Sohle_Nutzung_1", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Sohle_Nutzung_2", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_Sohle_Nutzung_3", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_Sohle_Nutzung_4", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_4))
            _Bauteil4108.SpracheSetzen("Beschriftung_Sohle_Nutzung_5", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_5))
            _Bauteil4108.SpracheSetzen("Beschriftung_Sohle_Nutzung_6", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_6))
            _Bauteil4108.SpracheSetzen("Beschriftung_Sohle_Nutzung_7", MySprache(My.Settings.Beschriftung_Sohle_Nutzung_7))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_1", MySprache(My.Settings.Beschriftung_Wand_Nutzung_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_2", MySprache(My.Settings.Beschriftung_Wand_Nutzung_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_3", MySprache(My.Settings.Beschriftung_Wand_Nutzung_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_4", MySprache(My.Settings.Beschriftung_Wand_Nutzung_4))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_5", MySprache(My.Settings.Beschriftung_Wand_Nutzung_5))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_6", MySprache(My.Settings.Beschriftung_Wand_Nutzung_6))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_7", MySprache(My.Settings.Beschriftung_Wand_Nutzung_7))
            ' The Wand series continues past 7 only here. If DLL_18599 ever needs Wand_Nutzung_8
            ' or _9, both calls have to be copied into its list, because nothing here shares them.
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_8", MySprache(My.Settings.Beschriftung_Wand_Nutzung_8))
            _Bauteil4108.SpracheSetzen("Beschriftung_Wand_Nutzung_9", MySprache(My.Settings.Beschriftung_Wand_Nutzung_9))
            ' The 4108 shading series starts at 1 and has no _0 entry, while the general series
            ' starts at 0. Counting both, DLL_4108 receives 9 + 8 = 17 shading texts, against 9
            ' for DLL_18599.
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_1", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_2", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_3", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_4", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_4))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_5", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_5))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_6", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_6))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_7", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_7))
            _Bauteil4108.SpracheSetzen("Beschriftung_Fenster_Sonnenschutz_4108_8", MySprache(My.Settings.Beschriftung_Fenster_Sonnenschutz_4108_8))
            ' Oberflaeche runs 1 to 5 with no 0 entry. These five settings are read only for
            ' DLL_4108, so a missing value in any of them affects only this library.
            _Bauteil4108.SpracheSetzen("Beschriftung_TWD_Oberflaeche_1", MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_1))
            _Bauteil4108.SpracheSetzen("Beschriftung_TWD_Oberflaeche_2", MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_2))
            _Bauteil4108.SpracheSetzen("Beschriftung_TWD_Oberflaeche_3", MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_3))
            _Bauteil4108.SpracheSetzen("Beschriftung_TWD_Oberflaeche_4", MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_4))
            _Bauteil4108.SpracheSetzen("Beschriftung_TWD_Oberflaeche_5", MySprache(My.Settings.Beschriftung_TWD_Oberflaeche_5))
            ' The compass block comes after the 4108-only additions but still uses the same nine
            ' settings as before. The total for DLL_4108 is 49 shared keys plus 2 Wand, 8 shading
            ' and 5 Oberflaeche texts, which makes 64.
            _Bauteil4108.SpracheSetzen("HR_Nord", MySprache(My.Settings.HR_Nord))
            _Bauteil4108.SpracheSetzen("HR_Nord_Ost", MySprache(My.Settings.HR_Nord_Ost))
            _Bauteil4108.SpracheSetzen("HR_Nord_West", MySprache(My.Settings.HR_Nord_West))
            _Bauteil4108.SpracheSetzen("HR_Ost", MySprache(My.Settings.HR_Ost))
            _Bauteil4108.SpracheSetzen("HR_Sued", MySprache(My.Settings.HR_Sued))
            _Bauteil4108.SpracheSetzen("HR_Sued_Ost", MySprache(My.Settings.HR_Sued_Ost))
            _Bauteil4108.SpracheSetzen("HR_Sued_West", MySprache(My.Settings.HR_Sued_West))
            _Bauteil4108.SpracheSetzen("HR_West", MySprache(My.Settings.HR_West))
            ' Once this call returns, 49 + 64 = 113 texts have reached the two building libraries.
            ' An exception from here on can leave only the diagram and chart libraries without the
            ' new texts.
            _Bauteil4108.SpracheSetzen("HR_Horizontal", MySprache(My.Settings.HR_Horizontal))

            ' The condensation-diagram library takes its own set of labels, table headings and
            ' pass or fail texts. None of these keys is shared with the two building libraries.
            Dim _Glaserdiagramm As New Glaserdiagramm.Class_Sprache

            ' Nr, Schicht, Material, Dicke and Lambda come first, and each key matches its setting
            ' name exactly. Of the 48 diagram keys, U_Wert is the only one whose key and setting
            ' differ.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Nr", MySprache(My.Settings.Beschriftung_Nr))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Schicht", MySprache(My.Settings.Beschriftung_Schicht))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Material", MySprache(My.Settings.Beschriftung_Material))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Dicke", MySprache(My.Settings.Beschriftung_Dicke))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Lambda", MySprache(My.Settings.Beschriftung_Lambda))
            ' The Waermeuebergang texts and the Innenseite/Aussenseite texts form two inner/outer
            ' pairs. Each half reads its own setting, so a language needs all four values.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Waermeuebergang_innen", MySprache(My.Settings.Beschriftung_Waermeuebergang_innen))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Waermeuebergang_aussen", MySprache(My.Settings.Beschriftung_Waermeuebergang_aussen))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Innenseite", MySprache(My.Settings.Beschriftung_Innenseite))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Aussenseite", MySprache(My.Settings.Beschriftung_Aussenseite))
            ' Key and setting differ here as well. The library key is "Beschriftung_U_Wert" with
            ' an underscore, while the setting is Beschriftung_UWert.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_U_Wert", MySprache(My.Settings.Beschriftung_UWert))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_aequiv_Luftschichtdicke", MySprache(My.Settings.Beschriftung_aequiv_Luftschichtdicke))
            ' Diffusionsdiagramm_Verdunstungsperiode and the shorter key Verdunstungsperiode are
            ' separate keys with separate settings. The same holds for the two Tauperiode keys.
            ' Changing one text of a pair never changes the other.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Diffusionsdiagramm_Verdunstungsperiode", MySprache(My.Settings.Beschriftung_Diffusionsdiagramm_Verdunstungsperiode))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Diffusionsdiagramm_Tauperiode", MySprache(My.Settings.Beschriftung_Diffusionsdiagramm_Tauperiode))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Temperaturverlauf_im_Schichtaufbau", MySprache(My.Settings.Beschriftung_Temperaturverlauf_im_Schichtaufbau))
            ' Temp, Temperaturverlauf and Temperaturverlauf_im_Schichtaufbau are three distinct
            ' keys, each with its own setting. Because the library sees them as separate entries,
            ' a shared word must be translated in each setting.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Temp", MySprache(My.Settings.Beschriftung_Temp))
            ' Dampfteildruckkurve and Saettigungskurve are sent here, while Saettigungsdampfdruck
            ' and Dampfdruck follow a few calls later. These are four different keys that need
            ' four settings, even though their names overlap.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Dampfteildruckkurve", MySprache(My.Settings.Beschriftung_Dampfteildruckkurve))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Saettigungskurve", MySprache(My.Settings.Beschriftung_Saettigungskurve))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Verdunstungsperiode", MySprache(My.Settings.Beschriftung_Verdunstungsperiode))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Tauperiode", MySprache(My.Settings.Beschriftung_Tauperiode))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Saettigungsdampfdruck", MySprache(My.Settings.Beschriftung_Saettigungsdampfdruck))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Dampfdruck", MySprache(My.Settings.Beschriftung_Dampfdruck))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Temperaturverlauf", MySprache(My.Settings.Beschriftung_Temperaturverlauf))
            ' The Fall series has four keys, a to d, with letters rather than numbers as suffixes.
            ' A fifth case would need its own key and setting here.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Fall_a", MySprache(My.Settings.Beschriftung_Fall_a))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Fall_b", MySprache(My.Settings.Beschriftung_Fall_b))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Fall_c", MySprache(My.Settings.Beschriftung_Fall_c))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Fall_d", MySprache(My.Settings.Beschriftung_Fall_d))
            ' Erfuellt and Nicht_Erfuellt are sent as a pair from two settings. Neither text is
            ' built from the other, so each must be kept in every language.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Erfuellt", MySprache(My.Settings.Beschriftung_Erfuellt))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Nicht_Erfuellt", MySprache(My.Settings.Beschriftung_Nicht_Erfuellt))
            ' Uebergang_von_Schicht and zu_Schicht are separate keys sent in this order. Each
            ' comes from its own setting, so a change to one part leaves the other as it was.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Uebergang_von_Schicht", MySprache(My.Settings.Beschriftung_Uebergang_von_Schicht))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_zu_Schicht", MySprache(My.Settings.Beschriftung_zu_Schicht))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_An_der_Wandinnenseite", MySprache(My.Settings.Beschriftung_An_der_Wandinnenseite))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Schichtbereich", MySprache(My.Settings.Beschriftung_Schichtbereich))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Anteil", MySprache(My.Settings.Beschriftung_Anteil))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Berechnungstabelle", MySprache(My.Settings.Beschriftung_Berechnungstabelle))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Auswertung", MySprache(My.Settings.Beschriftung_Auswertung))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Randbedingungen", MySprache(My.Settings.Beschriftung_Randbedingungen))
            ' This is the only "Meldung_" key in the diagram list, a message rather than a label.
            ' It still goes through MySprache like every other text.
            _Glaserdiagramm.SpracheSetzen("Meldung_max_Anzahl", MySprache(My.Settings.Meldung_max_Anzahl))
            ' After the single Meldung key the list goes back to Beschriftung keys: the humidity,
            ' temperature, duration and amount texts that end the diagram list.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Feuchtigkeit_am", MySprache(My.Settings.Beschriftung_Feuchtigkeit_am))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Lufttemperatur", MySprache(My.Settings.Beschriftung_Lufttemperatur))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_relative_Feuchte", MySprache(My.Settings.Beschriftung_relative_Feuchte))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Dauer", MySprache(My.Settings.Beschriftung_Dauer))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Stunden", MySprache(My.Settings.Beschriftung_Stunden))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Oberflaechentemperatur", MySprache(My.Settings.Beschriftung_Oberflaechentemperatur))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Dachbauteil", MySprache(My.Settings.Beschriftung_Dachbauteil))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Taubereich", MySprache(My.Settings.Beschriftung_Taubereich))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Tauwassermenge", MySprache(My.Settings.Beschriftung_Tauwassermenge))
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Verdunstungsbereich", MySprache(My.Settings.Beschriftung_Verdunstungsbereich))
            ' Verdunstungsmenge is the 48th and last diagram key: 9 before U_Wert, U_Wert itself,
            ' 26 more, the Meldung key and 11 after it. If this call returns, the diagram library
            ' is fully set.
            _Glaserdiagramm.SpracheSetzen("Beschriftung_Verdunstungsmenge", MySprache(My.Settings.Beschriftung_Verdunstungsmenge))

            ' The system-number chart control needs only these two texts, the label for the number
            ' and the text for an invalid number.
            Dim _Grafik_Anlage As New Steuerelement_Grafik_Anlage.Class_Sprache
            ' The chart control is the last of the four libraries. An exception here leaves both
            ' building libraries and the diagram library already holding the texts sent above.
            _Grafik_Anlage.SpracheSetzen("Beschriftung_Anlagennummer", MySprache(My.Settings.Beschriftung_Anlagennummer))
            ' This is the 163rd SpracheSetzen call of the run: 49 + 64 + 48 + 2. Each of them
            ' reads one setting and makes one MySprache call. When it returns, the Try ends
            ' normally and no message box appears.
            _Grafik_Anlage.SpracheSetzen("Beschriftung_ungueltige_Anlagennummer", MySprache(My.Settings.Beschriftung_ungueltige_Anlagennummer))

        Catch ex As Exception
            ' The exception is not rethrown, so the caller carries on as if every text had been
            ' passed. The message box is modal and shows the message joined to the stack trace by
            ' a hyphen. It blocks the thread until the user closes it.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try

    End Sub

End Module
