' Fills the shared emission-factor table VB_Konstante.Primaerenergiefaktor with fixed CO2, SO2,
' NO2 and CO values per energy carrier, using one of two hard-coded sets.
' PE_Faktoren_Konstante_GEG_Laden writes all four factors for eighteen carriers.
' PE_Faktoren_Konstante_Gemis_Laden writes only the first twelve of those carriers, and for them
' it differs from the GEG set only in Faktor_CO2. Neither Sub reads input or returns a value, so
' the last Sub called decides the values, and carriers the Gemis Sub skips keep whatever was
' stored before it ran. With Option Strict Off, each numeric literal converts implicitly to
' whatever type the Faktor fields have.
Option Strict Off
Option Explicit On

Imports System.Globalization.CultureInfo
Imports System.Reflection
Imports DLL_Structure.Class_Structure
Imports System.Runtime.InteropServices.Marshal

Imports DLL_4108.Funktionen
Imports DLL_4108.Konstante
Imports DLL_4108.Class_Baustoff
Imports DLL_18599.Funktionen
Imports DLL_18599.Konstante
Imports DLL_Lock.Funktionen
Imports DLL_Lock.Class_Baustoff
Imports DLL_6946.Funktionen
Imports DLL_6946.Konstante
Imports DLL_6946.Class_Baustoff


Partial Module Modul_Variablen


#Region "globale Daten"

    'Konstante für Gemis laden


    Sub PE_Faktoren_Konstante_GEG_Laden()


        ' The GEG set is written carrier by carrier, each block in the order CO2, SO2, NO2, CO.
        ' Every assignment overwrites its field unconditionally, so running this Sub twice changes
        ' nothing. Running it after the Gemis Sub restores every GEG value, including the CO2
        ' values the Gemis Sub replaced. Nothing here creates entries, so the table must already
        ' hold an element for each enum index used below.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_CO2 = 310
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_SO2 = 0.455
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_NO2 = 0.227
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_CO = 0.192


        ' Erdgas and Heizoel share the same SO2, NO2 and CO values in both loaders; only their CO2
        ' of 240 and 270 here is replaced by the Gemis Sub.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_CO2 = 240
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_SO2 = 0.157
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_NO2 = 0.2
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_CO = 0.145


        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_CO2 = 270
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_SO2 = 0.11
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_NO2 = 0.26
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_CO = 0.219

        ' Steinkohle holds the largest SO2 (2.245) and CO (12.675) values of the whole GEG set,
        ' and Braunkohle's CO of 12.6 is close behind. These are the only carriers whose CO factor
        ' is above 1.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_CO2 = 400
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_SO2 = 2.245
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_NO2 = 0.249
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_CO = 12.675


        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_CO2 = 430
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_SO2 = 0.339
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_NO2 = 0.911
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_CO = 12.6

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_CO2 = 20
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_SO2 = 0.68
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_NO2 = 0.799
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_CO = 0.3399

        ' Umweltwaerme stores a negative SO2 factor of -0.134. It is written as-is with no range
        ' check, and the Gemis Sub writes the same negative value.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_CO2 = 300
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_SO2 = -0.134
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_NO2 = 0.357
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_CO = 0

        ' Strom gets CO2 = 40 here, while the Gemis Sub writes -329 into the same field. The sign
        ' of Strom's CO2 factor therefore depends on which loader ran last.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_CO2 = 40
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_SO2 = 0.567
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_NO2 = 1.068
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_CO2 = 400
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_SO2 = 0.69
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_NO2 = 0.058
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_CO2 = 60
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_SO2 = 0.606
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_NO2 = 0.477
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_CO2 = 560
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_SO2 = 1.111
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_NO2 = 0.583
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_CO = 0.227

        ' Kraeftwaermekopplung gets zero for all four factors in both sets, so switching loaders
        ' never changes this entry.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_CO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_CO = 0

        ' From Pelletkessel through Wohnungsstation, only Faktor_CO2 is non-zero, and the Gemis
        ' Sub does not touch these six entries. If the GEG Sub ran before the Gemis Sub, they keep
        ' these GEG values. If only the Gemis Sub has run, they hold whatever the table contained
        ' before.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Pelletkessel).Faktor_CO2 = 140
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Pelletkessel).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Pelletkessel).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Pelletkessel).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Scheitholzkessel).Faktor_CO2 = 75
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Scheitholzkessel).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Scheitholzkessel).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Scheitholzkessel).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzpelletofen).Faktor_CO2 = 180
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzpelletofen).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzpelletofen).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzpelletofen).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzscheitofen).Faktor_CO2 = 210
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzscheitofen).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzscheitofen).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzscheitofen).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzhackschnitzelkessel).Faktor_CO2 = 105
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzhackschnitzelkessel).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzhackschnitzelkessel).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Holzhackschnitzelkessel).Faktor_CO = 0

        ' Wohnungsstation is the last entry this Sub writes; its CO2 of 20 equals the GEG value
        ' for Biomasse.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Wohnungsstation).Faktor_CO2 = 20
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Wohnungsstation).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Wohnungsstation).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Wohnungsstation).Faktor_CO = 0


    End Sub

    ''' <summary>
    ''' Writes the Gemis set for Kohle through Kraeftwaermekopplung only. SO2, NO2 and CO match the
    ''' GEG Sub exactly, so in effect only CO2 differs. For example, Kohle goes from 310 to 302 and
    ''' Gaskessel from 560 to 633.
    ''' </summary>
    Sub PE_Faktoren_Konstante_Gemis_Laden()

        ' Kohle is the first carrier written, so a missing table element would fail at this point
        ' before any Gemis value is stored. A failure further down would leave the table partly
        ' Gemis and partly earlier values.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_CO2 = 302
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_SO2 = 0.455
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_NO2 = 0.227
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kohle).Faktor_CO = 0.192

        ' Erdgas and Heizoel move in opposite directions against the GEG set: Erdgas rises from
        ' 240 to 244 and Heizoel falls from 270 to 263.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_CO2 = 244
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_SO2 = 0.157
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_NO2 = 0.2
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Erdgas).Faktor_CO = 0.145

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_CO2 = 263
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_SO2 = 0.11
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_NO2 = 0.26
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Heizoel).Faktor_CO = 0.219


        ' Both coal types rise in CO2 against the GEG set: Steinkohle from 400 to 438 and
        ' Braunkohle from 430 to 451. Their other three factors stay as in the GEG Sub.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_CO2 = 438
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_SO2 = 2.245
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_NO2 = 0.249
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Steinkohle).Faktor_CO = 12.675

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_CO2 = 451
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_SO2 = 0.339
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_NO2 = 0.911
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Braunkohle).Faktor_CO = 12.6

        ' Biomasse roughly doubles in CO2 against the GEG set (20 to 41), while Umweltwaerme on
        ' the next block drops from 300 to 241.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_CO2 = 41
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_SO2 = 0.68
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_NO2 = 0.799
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Biomasse).Faktor_CO = 0.3399

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_CO2 = 241
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_SO2 = -0.134
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_NO2 = 0.357
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Umweltwaerme).Faktor_CO = 0

        ' Strom's CO2 factor is negative in this set (-329 against +40 in the GEG set). A positive
        ' amount multiplied by it gives a negative term; for example, 10 units times -329 gives
        ' -3290.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_CO2 = -329
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_SO2 = 0.567
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_NO2 = 1.068
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Strom).Faktor_CO = 0

        ' Fernwaerme changes only slightly (400 to 406), while Niedertemperaturwaerme below almost
        ' doubles (60 to 108).
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_CO2 = 406
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_SO2 = 0.69
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_NO2 = 0.058
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Fernwaerme).Faktor_CO = 0

        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_CO2 = 108
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_SO2 = 0.606
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_NO2 = 0.477
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Niedertemperaturwaerme).Faktor_CO = 0

        ' Gaskessel carries the largest CO2 value of either set, 633 here against 560 in the GEG
        ' Sub.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_CO2 = 633
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_SO2 = 1.111
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_NO2 = 0.583
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Gaskessel).Faktor_CO = 0.227

        ' Kraeftwaermekopplung is the last entry this Sub writes. Nothing after it touches
        ' Pelletkessel through Wohnungsstation, so those six entries keep the values they held
        ' before the Sub was called.
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_CO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_SO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_NO2 = 0
        VB_Konstante.Primaerenergiefaktor(Enm_Konstante_Energierast_Gebaeude.Kraeftwaermekopplung).Faktor_CO = 0

    End Sub


#End Region


End Module
