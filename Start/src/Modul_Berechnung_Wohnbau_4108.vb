' Runs the residential building calculations by passing the shared global project data to
' calculator classes from DLL_4108 and copying their results back into the same globals.
' Berechnen_WB_4108 and its reference twin load VB_Allgemein.Wohnbau and every VB_BT_ element
' array into one Class_4108_6 instance, call Berechnung, then overwrite the globals with what the
' instance returns. The two 4701 routines chain four calculators, Lueftung, Warmwasser, Heizung
' and Klima. Each calculator reads VB_Allgemein.Wohnbau and writes it back before the next one
' starts. The project and reference routines differ in the DLL_Referenzgebaeude flag and in how
' the drinking-water demand is preset, yet both write into the same globals.
Partial Module Modul_Berechnung_Wohnbau_4108

#Region "Berechnung"

    ''' <summary>
    ''' Calculates the project building. Every input goes from the VB_ globals into one Class_4108_6
    ''' instance and every result comes back, so the routine keeps no state of its own. Callers read
    ''' the outcome from VB_Allgemein.Wohnbau and the VB_BT_ arrays.
    ''' </summary>
    Sub Berechnen_WB_4108()
        Dim x As Single

        ' A new calculator is built on each call, so nothing from an earlier run, project or
        ' reference, can carry over through the instance itself.
        Dim neu_4108_6 As New DLL_4108.Class_4108_6


        With neu_4108_6
            .Konstante = VB_Konstante


            ' Counts are passed in before Clear and before any element is copied. The same
            ' VB_Anzahl_BT_ globals also bound the copy loops below, so input and output cover the
            ' same elements.
            .DLL_Anzahl_Wand = VB_Anzahl_BT_Wand
            .DLL_Anzahl_Sohle = VB_Anzahl_BT_Sohle
            .DLL_Anzahl_Decke = VB_Anzahl_BT_Decke
            .DLL_Anzahl_Dach = VB_Anzahl_BT_Dach
            .DLL_Anzahl_Keller = VB_Anzahl_BT_Keller
            .DLL_Anzahl_Abseite = VB_Anzahl_BT_Abseite
            .DLL_Anzahl_Fenster = VB_Anzahl_BT_Fenster
            .DLL_Anzahl_Dachfenster = VB_Anzahl_BT_Dachfenster
            .DLL_Anzahl_Wintergarten = VB_Anzahl_BT_Wintergarten
            .DLL_Anzahl_TWD = VB_Anzahl_BT_TWD

            ' False selects the project building; Berechnen_WB_4108_2009_Referenzgebaeude passes
            ' True and is otherwise identical.
            .DLL_Referenzgebaeude = False
            ' Clear runs after the counts and flag are set but before the building record and
            ' elements are handed over, so Clear cannot reset the data copied in below.
            .Clear()
            '------------------------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau

            ' Element arrays are copied from index 1 up to the count, so index 0 is never passed.
            ' For example, with VB_Anzahl_BT_Wand = 3 slots 1, 2 and 3 are copied, and with a
            ' count of 0 the loop body does not run at all.
            For x = 1 To VB_Anzahl_BT_Wand
                .DLL_Bauteil_Wand(x) = VB_BT_Wand(x)
            Next
            For x = 1 To VB_Anzahl_BT_Sohle
                .DLL_Bauteil_Sohle(x) = VB_BT_Sohle(x)
            Next
            For x = 1 To VB_Anzahl_BT_Decke
                .DLL_Bauteil_Decke(x) = VB_BT_Decke(x)
            Next

            For x = 1 To VB_Anzahl_BT_Dach
                .DLL_Bauteil_Dach(x) = VB_BT_Dach(x)
            Next
            For x = 1 To VB_Anzahl_BT_Abseite
                .DLL_Bauteil_Abseite(x) = VB_BT_Abseite(x)
            Next
            For x = 1 To VB_Anzahl_BT_Keller
                .DLL_Bauteil_Keller(x) = VB_BT_Keller(x)
            Next

            For x = 1 To VB_Anzahl_BT_Fenster
                .DLL_Bauteil_Fenster(x) = VB_BT_Fenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Dachfenster
                .DLL_Bauteil_Dachfenster(x) = VB_BT_Dachfenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Wintergarten
                .DLL_Bauteil_Wintergarten(x) = VB_BT_Wintergarten(x)
            Next

            For x = 1 To VB_Anzahl_BT_TWD
                .DLL_Bauteil_TWD(x) = VB_BT_TWD(x)
            Next
            '-----------------------------------------------------------------------------------------
            .Berechnung()
            '----------------------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau

            ' Results are copied back over the inputs with the same bounds, so afterwards the
            ' globals hold the calculated values and the values from before the calculation are
            ' gone.
            For x = 1 To VB_Anzahl_BT_Wand
                VB_BT_Wand(x) = .DLL_Bauteil_Wand(x)
            Next
            For x = 1 To VB_Anzahl_BT_Sohle
                VB_BT_Sohle(x) = .DLL_Bauteil_Sohle(x)
            Next
            For x = 1 To VB_Anzahl_BT_Decke
                VB_BT_Decke(x) = .DLL_Bauteil_Decke(x)
            Next

            For x = 1 To VB_Anzahl_BT_Dach
                VB_BT_Dach(x) = .DLL_Bauteil_Dach(x)
            Next
            For x = 1 To VB_Anzahl_BT_Abseite
                VB_BT_Abseite(x) = .DLL_Bauteil_Abseite(x)
            Next
            For x = 1 To VB_Anzahl_BT_Keller
                VB_BT_Keller(x) = .DLL_Bauteil_Keller(x)
            Next

            For x = 1 To VB_Anzahl_BT_Fenster
                VB_BT_Fenster(x) = .DLL_Bauteil_Fenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Dachfenster
                VB_BT_Dachfenster(x) = .DLL_Bauteil_Dachfenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Wintergarten
                VB_BT_Wintergarten(x) = .DLL_Bauteil_Wintergarten(x)
            Next

            For x = 1 To VB_Anzahl_BT_TWD
                VB_BT_TWD(x) = .DLL_Bauteil_TWD(x)
            Next

            '----------------------------------------------------------------------------------------

        End With
    End Sub

    ''' <summary>
    ''' Same steps as Berechnen_WB_4108 but with the reference flag set. It writes into the very
    ''' same globals, so the element arrays and VB_Allgemein.Wohnbau end up holding whatever this
    ''' reference run returns.
    ''' </summary>
    Sub Berechnen_WB_4108_2009_Referenzgebaeude()
        Dim x As Single

        Dim neu_4108_6 As New DLL_4108.Class_4108_6


        With neu_4108_6
            .Konstante = VB_Konstante

            .DLL_Anzahl_Wand = VB_Anzahl_BT_Wand
            .DLL_Anzahl_Sohle = VB_Anzahl_BT_Sohle
            .DLL_Anzahl_Decke = VB_Anzahl_BT_Decke
            .DLL_Anzahl_Dach = VB_Anzahl_BT_Dach
            .DLL_Anzahl_Keller = VB_Anzahl_BT_Keller
            .DLL_Anzahl_Abseite = VB_Anzahl_BT_Abseite
            .DLL_Anzahl_Fenster = VB_Anzahl_BT_Fenster
            .DLL_Anzahl_Dachfenster = VB_Anzahl_BT_Dachfenster
            .DLL_Anzahl_Wintergarten = VB_Anzahl_BT_Wintergarten
            .DLL_Anzahl_TWD = VB_Anzahl_BT_TWD

            ' True switches the same Class_4108_6 to the reference-building calculation;
            ' everything else passed in matches the project run.
            .DLL_Referenzgebaeude = True
            .Clear()
            '------------------------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau

            For x = 1 To VB_Anzahl_BT_Wand
                .DLL_Bauteil_Wand(x) = VB_BT_Wand(x)
            Next
            For x = 1 To VB_Anzahl_BT_Sohle
                .DLL_Bauteil_Sohle(x) = VB_BT_Sohle(x)
            Next
            For x = 1 To VB_Anzahl_BT_Decke
                .DLL_Bauteil_Decke(x) = VB_BT_Decke(x)
            Next

            For x = 1 To VB_Anzahl_BT_Dach
                .DLL_Bauteil_Dach(x) = VB_BT_Dach(x)
            Next
            For x = 1 To VB_Anzahl_BT_Abseite
                .DLL_Bauteil_Abseite(x) = VB_BT_Abseite(x)
            Next
            For x = 1 To VB_Anzahl_BT_Keller
                .DLL_Bauteil_Keller(x) = VB_BT_Keller(x)
            Next

            For x = 1 To VB_Anzahl_BT_Fenster
                .DLL_Bauteil_Fenster(x) = VB_BT_Fenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Dachfenster
                .DLL_Bauteil_Dachfenster(x) = VB_BT_Dachfenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Wintergarten
                .DLL_Bauteil_Wintergarten(x) = VB_BT_Wintergarten(x)
            Next

            For x = 1 To VB_Anzahl_BT_TWD
                .DLL_Bauteil_TWD(x) = VB_BT_TWD(x)
            Next
            '-----------------------------------------------------------------------------------------

            If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
            End If
            '-----------------------------------------------------------------------------------------
            .Berechnung()
            '----------------------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau

            ' Write-back reads the count globals again; nothing between copy-in and copy-out
            ' changes them here, so the same slots are returned that were sent.
            For x = 1 To VB_Anzahl_BT_Wand
                VB_BT_Wand(x) = .DLL_Bauteil_Wand(x)
            Next
            For x = 1 To VB_Anzahl_BT_Sohle
                VB_BT_Sohle(x) = .DLL_Bauteil_Sohle(x)
            Next
            For x = 1 To VB_Anzahl_BT_Decke
                VB_BT_Decke(x) = .DLL_Bauteil_Decke(x)
            Next

            For x = 1 To VB_Anzahl_BT_Dach
                VB_BT_Dach(x) = .DLL_Bauteil_Dach(x)
            Next
            For x = 1 To VB_Anzahl_BT_Abseite
                VB_BT_Abseite(x) = .DLL_Bauteil_Abseite(x)
            Next
            For x = 1 To VB_Anzahl_BT_Keller
                VB_BT_Keller(x) = .DLL_Bauteil_Keller(x)
            Next

            For x = 1 To VB_Anzahl_BT_Fenster
                VB_BT_Fenster(x) = .DLL_Bauteil_Fenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Dachfenster
                VB_BT_Dachfenster(x) = .DLL_Bauteil_Dachfenster(x)
            Next
            For x = 1 To VB_Anzahl_BT_Wintergarten
                VB_BT_Wintergarten(x) = .DLL_Bauteil_Wintergarten(x)
            Next

            For x = 1 To VB_Anzahl_BT_TWD
                VB_BT_TWD(x) = .DLL_Bauteil_TWD(x)
            Next
            '----------------------------------------------------------------------------------------

        End With

    End Sub

    ''' <summary>
    ''' Chains four DLL calculators in a fixed order: Lueftung, Warmwasser, Heizung, Klima. Each one
    ''' receives VB_Allgemein.Wohnbau and its result replaces it, so every later stage works on the
    ''' record already updated by the earlier ones. Reordering the blocks would change what each
    ''' stage sees.
    ''' </summary>
    Sub Berechnen_WB_4701()
        'Lüftung--------------------------------------------------------------------------------------

        Dim neu_4701_Lueftung As New DLL_4108.Class_4701_Lueftung
        Dim i As Integer
        Dim neu_4701_Warmwasser As DLL_4108.Class_4701_Warmwasser
        Dim neu_4701_Heizung As DLL_4108.Class_4701_Heizung
        Dim neu_4701_Klima As DLL_4108.Class_4701_Klima

        '-------------------------------lueftung---------------------------------------------------------
        neu_4701_Lueftung.Konstante = VB_Konstante
        With neu_4701_Lueftung
            .DLL_Referenzgebaeude = False
            .Clear()
            '--------Projekt-------------------------------------------------------------------------------

            .DLL_Wohnbau = VB_Allgemein.Wohnbau
            ' The record is handed in, calculated and immediately copied back; this stage touches
            ' no other global.
            .Berechnung()

            '--------Übernahme----------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau
            '------------------------------------------------------------------------------------------------
        End With
        ' Each calculator is released after its write-back, so only VB_Allgemein.Wohnbau carries
        ' results on to the next stage.
        neu_4701_Lueftung = Nothing
        '--------Trinkwasser--------------------------------------------------------------------------

        i = 1
        ' Slot 0 of the project Q_W array gets the default drinking-water demand (i = 1, so i - 1
        ' = 0). Only when Manuell_Trinwasserwaermebedarf_Check is True is it replaced by the
        ' manual value. It is set before the record goes to Class_4701_Warmwasser, so that stage
        ' reads it.
        VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(i - 1).q_TW_m2 = VB_Konstante.Trinkwasserwaermebedarf_4701_10
        If VB_Allgemein.Wohnbau.Manuell_Trinwasserwaermebedarf_Check = True Then
            VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_W(i - 1).q_TW_m2 = VB_Allgemein.Wohnbau.Manuell_Trinwasserwaermebedarf_Wert
        End If


        ' Warmwasser receives a record that already carries the Lueftung results and the preset
        ' demand in slot 0.
        neu_4701_Warmwasser = New DLL_4108.Class_4701_Warmwasser
        neu_4701_Warmwasser.Konstante = VB_Konstante

        With neu_4701_Warmwasser
            .DLL_Referenzgebaeude = False
            .Clear()
            '--------Projekt-------------------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau
            .Berechnung()
            '--------Übernahme----------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau
            '------------------------------------------------------------------------------------------------
        End With
        neu_4701_Warmwasser = Nothing

        '-------------------------------heizung-------------------------------------------------------------
        neu_4701_Heizung = New DLL_4108.Class_4701_Heizung
        neu_4701_Heizung.Konstante = VB_Konstante
        ' Heizung works on the record as left by Lueftung and Warmwasser.
        With neu_4701_Heizung
            .DLL_Referenzgebaeude = False
            .Clear()
            '--------Projekt-----------------------------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau

            .Berechnung()
            '--------Übernahme--------------------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau
            '------------------------------------------------------------------------------------------------------
        End With
        neu_4701_Heizung = Nothing
        ''-------------------------------klima-----------------------------------------------------------------

        neu_4701_Klima = New DLL_4108.Class_4701_Klima
        neu_4701_Klima.Konstante = VB_Konstante
        With neu_4701_Klima
            .DLL_Referenzgebaeude = False
            .Clear()
            .DLL_Wohnbau = VB_Allgemein.Wohnbau
            ' Among the project stages only Klima is given the energy law setting from
            ' Wohnbau_Allgemein.Energiegesetz. It runs last, on the record updated by the three
            ' earlier stages.
            .DLL_EnEV_GEG = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz

            .Berechnung()
            '--------Übernahme---------------------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau

        End With
        neu_4701_Klima = Nothing


    End Sub

    ''' <summary>
    ''' Reference counterpart of Berechnen_WB_4701, with the same four stages in the same order and
    ''' DLL_Referenzgebaeude True. The drinking-water demand is preset differently, and the
    ''' Warmwasser stage is called with arguments that depend on Warmwasserbereitung_Strom.
    ''' </summary>
    Sub Berechnen_WB_4701_Referenzgebaeude()
        'Lüftung--------------------------------------------------------------------------------------
        Dim neu_4701_Lueftung As New DLL_4108.Class_4701_Lueftung
        Dim neu_4701_Warmwasser As DLL_4108.Class_4701_Warmwasser
        Dim neu_4701_Heizung As DLL_4108.Class_4701_Heizung
        Dim neu_4701_Klima As DLL_4108.Class_4701_Klima

        '-------------------------------lueftung---------------------------------------------------------
        neu_4701_Lueftung.Konstante = VB_Konstante
        With neu_4701_Lueftung
            .DLL_Referenzgebaeude = True
            .Clear()
            '--------Projekt-------------------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau

            If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
            End If
            .Berechnung()

            '--------Übernahme----------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau
            '---------------------------------------------------------------------------------------------

        End With
        neu_4701_Lueftung = Nothing

        '-------------------------------warmwasser---------------------------------------------------
        neu_4701_Warmwasser = New DLL_4108.Class_4701_Warmwasser
        neu_4701_Warmwasser.Konstante = VB_Konstante
        With neu_4701_Warmwasser
            .DLL_Referenzgebaeude = True
            .Clear()
            '--------Trinkwasser--------------------------------------------------------------------------

            VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(0).q_TW_m2 = VB_Konstante.Trinkwasserwaermebedarf_4701_10

            ' Together with slot 0 just above, slots 0 and 1 of the reference Q_W array both get
            ' the default demand; unlike the project run, there is no manual override. Both values
            ' are written into VB_Allgemein.Wohnbau before the record is handed to the calculator
            ' below, so it sees them.
            VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_W(1).q_TW_m2 = VB_Konstante.Trinkwasserwaermebedarf_4701_10
            '--------Projekt---------------------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau
            If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
            End If
            ' Unlike the project Warmwasser stage, this one also receives the energy law setting.
            .DLL_Energieeinsparverordnung = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            ' DLL_Strom and the second Berechnung argument follow Warmwasserbereitung_Strom
            ' together. False gives DLL_Strom False and Berechnung(0, 0); True gives DLL_Strom
            ' True and Berechnung(0, 1). The first argument is 0 in both cases.
            If VB_Allgemein.Wohnbau.Warmwasserbereitung_Strom = False Then
                .DLL_Strom = False
                .Berechnung(0, 0)
            Else
                .DLL_Strom = True
                .Berechnung(0, 1)
            End If

            '--------Übernahme----------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau
            '------------------------------------------------------------------------------------------------
        End With
        neu_4701_Warmwasser = Nothing

        '-------------------------------heizung------------------------------------------
        neu_4701_Heizung = New DLL_4108.Class_4701_Heizung
        neu_4701_Heizung.Konstante = VB_Konstante
        With neu_4701_Heizung
            ' As in every other stage, the reference flag is set before Clear is called.
            .DLL_Referenzgebaeude = True
            If VB_Allgemein.Wohnbau.Gebaeudetyp = 3 Then
            End If
            .Clear()
            '---------projekt-------------------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau
            .Berechnung()
            '---------Übernahme-----------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau

        End With
        neu_4701_Heizung = Nothing
        '-------------------------------------------------------------------------------------
        neu_4701_Klima = New DLL_4108.Class_4701_Klima
        neu_4701_Klima.Konstante = VB_Konstante
        With neu_4701_Klima
            .DLL_Referenzgebaeude = True
            .Clear()
            '---------projekt------------------------------------------------------------------
            .DLL_Wohnbau = VB_Allgemein.Wohnbau
            ' As in the project run, Klima receives the energy law setting and runs on the record
            ' already updated by the three earlier reference stages.
            .DLL_EnEV_GEG = VB_Allgemein.Wohnbau_Allgemein.Energiegesetz
            .Berechnung()
            '--------Übernahme------------------------------------------------------------------------
            VB_Allgemein.Wohnbau = .DLL_Wohnbau

        End With
        ' From here on, VB_Allgemein.Wohnbau holds the outcome of all four reference stages.
        neu_4701_Klima = Nothing


    End Sub

#End Region


End Module
