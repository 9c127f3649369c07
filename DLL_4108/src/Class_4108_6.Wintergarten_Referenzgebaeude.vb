' Computes the monthly solar heat gains of each wintergarden for the reference building and
' returns their sum over all wintergardens. For every named wintergarden, the method first weights
' and adds up the areas of the windows that belong to it, grouped by orientation. It turns each
' orientation total into monthly direct gains (Qsd) from that orientation's climate zone data, the
' wintergarden's own factors and the number of days. The wintergarden's floor slabs give the
' indirect gain (Qsi), and both kinds of gain are summed per month into the wintergarden record
' (Qs_Gesamt) and into the returned totals. The window, floor slab and wintergarden arrays and
' their counts are shared class state, and each processed wintergarden record is overwritten with
' the new results.
Imports DLL_Structure.Class_Structure

Partial Public Class Class_4108_6

    ''' <summary>
    ''' The Qsd_*, Qsi and Qs_Gesamt fields of each processed DLL_Bauteil_Wintergarten entry are
    ''' filled as a side effect, so code that reads those fields depends on this method having run
    ''' first. The return value holds the twelve monthly sums of Qs_Gesamt over all processed
    ''' wintergardens.
    ''' </summary>
    Public Function Berechnung_Wintergarten_Referenzgebaeude() As VarErgebnisse
        ' Any exception is caught and dropped below. The function then returns the monthly sums
        ' reached so far: wintergardens handled before the failure keep their new values, and
        ' later ones keep their old values.
        Try

            ' Assigning to the function name sets the return value, and every wintergarden's
            ' monthly gains are later added onto this starting value.
            Berechnung_Wintergarten_Referenzgebaeude = Nullnummer(0)

            ' Both counters are Single. They serve as indices starting at 1 into the wintergarden,
            ' window and floor slab arrays. They are also compared with the Wintergarten field of
            ' windows and slabs to pick the parts that belong to the current wintergarden.
            Dim Wintergarten, Bauteil As Single

            ' Indices run from 1, so element 0 of DLL_Bauteil_Wintergarten is never read here.
            ' With DLL_Anzahl_Wintergarten at 0 the body never runs and the starting value from
            ' Nullnummer(0) is returned unchanged.
            For Wintergarten = 1 To DLL_Anzahl_Wintergarten
                ' Entries with an empty Bezeichnung are skipped entirely: their records are not
                ' updated and they add nothing to the result, and windows or slabs pointing at
                ' them are counted nowhere.
                If DLL_Bauteil_Wintergarten(Wintergarten).Bezeichnung <> "" Then


                    ' These eight sums are declared with an initial value inside the loop, so they
                    ' restart at 0 for each wintergarden. Each collects, for one orientation, the
                    ' product of a window's four Faktor_*_w values, GWert_Referenz and Flaeche.
                    Dim Fensterflaeche_Nord As Single = 0.0
                    Dim Fensterflaeche_West As Single = 0.0
                    Dim Fensterflaeche_Sued As Single = 0.0
                    Dim Fensterflaeche_Ost As Single = 0.0
                    Dim Fensterflaeche_Nord_West As Single = 0.0
                    Dim Fensterflaeche_Sued_West As Single = 0.0
                    Dim Fensterflaeche_Nord_Ost As Single = 0.0
                    Dim Fensterflaeche_Sued_Ost As Single = 0.0


                    ' These are also reset per wintergarden and filled below from the
                    ' wintergarden's own factors, one variable per orientation.
                    Dim Summe_Produkt_Nord As Single = 0.0
                    Dim Summe_Produkt_West As Single = 0.0
                    Dim Summe_Produkt_Sued As Single = 0.0
                    Dim Summe_Produkt_Ost As Single = 0.0
                    Dim Summe_Produkt_Nord_West As Single = 0.0
                    Dim Summe_Produkt_Sued_West As Single = 0.0
                    Dim Summe_Produkt_Nord_Ost As Single = 0.0
                    Dim Summe_Produkt_Sued_Ost As Single = 0.0

                    ' Every window of the building is scanned again for each wintergarden. A
                    ' window counts only if its Nutzungsart is 1, 2 or 3 and its Wintergarten
                    ' field equals the current index; any other Nutzungsart matches no Case and
                    ' adds nothing.
                    For Bauteil = 1 To DLL_Anzahl_Fenster


                        With DLL_Bauteil_Fenster(Bauteil)


                            Select Case .Nutzungsart

                                Case 1, 2, 3 ' nur Glasteile berücksichtigen

                                    ' A window whose Wintergarten field is 0, or larger than
                                    ' DLL_Anzahl_Wintergarten, never equals a loop index and is
                                    ' therefore never counted.
                                    If .Wintergarten = Wintergarten Then


                                        ' Himmelsrichtung_Berechnung selects the sum: -7 Nord, -6
                                        ' West, -5 Süd, -4 Ost, -3 Nordwest, -2 Südwest, -1
                                        ' Nordost, 0 Südost. A window with any other value matches
                                        ' no Case and is left out of every orientation.
                                        Select Case .Himmelsrichtung_Berechnung

                                            Case -7

                                                ' Example: factors 1, 1, 0.7 and 0.9, GWert_Referenz
                                                ' 0.6 and Flaeche 10 add 1 × 1 × 0.7 × 0.9 × 0.6 ×
                                                ' 10 = 3.78 to the north sum. The same product is
                                                ' used for every orientation below.
                                                Fensterflaeche_Nord += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                            Case -6

                                                Fensterflaeche_West += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                            Case -5

                                                Fensterflaeche_Sued += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                            Case -4

                                                Fensterflaeche_Ost += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                            Case -3

                                                Fensterflaeche_Nord_West += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                            Case -2

                                                Fensterflaeche_Sued_West += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                            Case -1

                                                Fensterflaeche_Nord_Ost += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                            Case 0

                                                Fensterflaeche_Sued_Ost += .Faktor_F_S_w * .Faktor_F_C_w * .Faktor_F_F_w * .Faktor_F_W_w * .GWert_Referenz * .Flaeche

                                        End Select

                                    End If
                            End Select

                        End With
                    Next

                    'Für Ost und West gilt Faktor_F_S nach Seite 28 des Beiblattes
                    ' "für die restlichen Richtungen in der Meldung Faktor_F_S=1"
                    If True Then

                        ' The assignments in this block go to the fields of the current
                        ' wintergarden record.
                        With DLL_Bauteil_Wintergarten(Wintergarten)

                            ' All eight variables receive the same product of the wintergarden's
                            ' four Faktor_*_e values and Faktor_g_e. Each Qsd block below pairs
                            ' its orientation area with its own variable, and Summe_Produkt_Nord
                            ' is also reused for Qsi further down. Changing only one orientation's
                            ' variable therefore leaves the others alone, but changing the north
                            ' one also changes Qsi.
                            Summe_Produkt_Nord = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))
                            Summe_Produkt_West = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))
                            Summe_Produkt_Sued = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))
                            Summe_Produkt_Ost = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))
                            Summe_Produkt_Nord_West = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))
                            Summe_Produkt_Sued_West = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))
                            Summe_Produkt_Nord_Ost = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))
                            Summe_Produkt_Sued_Ost = (((.Faktor_F_S_e * .Faktor_F_C_e * .Faktor_F_F_e * .Faktor_F_W_e) * .Faktor_g_e))

                            ' Monthly direct gain = Solar_90 value of the orientation's Klimazone
                            ' entry × factor product × weighted window area × 0.024 × days in the
                            ' month. Example: Solar_90 30, product 0.5, area 3.78 and 31 days give
                            ' 30 × 0.5 × 3.78 × 0.024 × 31 ≈ 42.18. An orientation with no
                            ' matching windows keeps area 0 and so gets 0 in every month.
                            .Qsd_Nord.Januar = CSng(Konstante.Klimazone.N.Solar_90.Januar * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_Nord.Februar = CSng(Konstante.Klimazone.N.Solar_90.Februar * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_Nord.Maerz = CSng(Konstante.Klimazone.N.Solar_90.Maerz * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_Nord.April = CSng(Konstante.Klimazone.N.Solar_90.April * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_Nord.Mai = CSng(Konstante.Klimazone.N.Solar_90.Mai * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_Nord.Juni = CSng(Konstante.Klimazone.N.Solar_90.Juni * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_Nord.Juli = CSng(Konstante.Klimazone.N.Solar_90.Juli * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_Nord.August = CSng(Konstante.Klimazone.N.Solar_90.August * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_Nord.September = CSng(Konstante.Klimazone.N.Solar_90.September * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_Nord.Oktober = CSng(Konstante.Klimazone.N.Solar_90.Oktober * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_Nord.November = CSng(Konstante.Klimazone.N.Solar_90.November * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_Nord.Dezember = CSng(Konstante.Klimazone.N.Solar_90.Dezember * Summe_Produkt_Nord * Fensterflaeche_Nord * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            ' Jahressumme receives the record's Qsd_Nord only after all twelve
                            ' months are assigned, so this line must stay after them. The same
                            ' order holds in every orientation block and for Qsi and Qs_Gesamt.
                            .Qsd_Nord.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_Nord)

                            ' West uses the W entry of Konstante.Klimazone. Each orientation block
                            ' pairs its own climate zone entry (N, W, S, O, NW, SW, NO, SO) with
                            ' its own area variable and product variable, so a copied block needs
                            ' all three names changed.
                            .Qsd_West.Januar = CSng(Konstante.Klimazone.W.Solar_90.Januar * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_West.Februar = CSng(Konstante.Klimazone.W.Solar_90.Februar * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_West.Maerz = CSng(Konstante.Klimazone.W.Solar_90.Maerz * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_West.April = CSng(Konstante.Klimazone.W.Solar_90.April * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_West.Mai = CSng(Konstante.Klimazone.W.Solar_90.Mai * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_West.Juni = CSng(Konstante.Klimazone.W.Solar_90.Juni * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_West.Juli = CSng(Konstante.Klimazone.W.Solar_90.Juli * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_West.August = CSng(Konstante.Klimazone.W.Solar_90.August * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_West.September = CSng(Konstante.Klimazone.W.Solar_90.September * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_West.Oktober = CSng(Konstante.Klimazone.W.Solar_90.Oktober * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_West.November = CSng(Konstante.Klimazone.W.Solar_90.November * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_West.Dezember = CSng(Konstante.Klimazone.W.Solar_90.Dezember * Summe_Produkt_West * Fensterflaeche_West * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            .Qsd_West.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_West)

                            .Qsd_Sued.Januar = CSng(Konstante.Klimazone.S.Solar_90.Januar * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_Sued.Februar = CSng(Konstante.Klimazone.S.Solar_90.Februar * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_Sued.Maerz = CSng(Konstante.Klimazone.S.Solar_90.Maerz * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_Sued.April = CSng(Konstante.Klimazone.S.Solar_90.April * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_Sued.Mai = CSng(Konstante.Klimazone.S.Solar_90.Mai * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_Sued.Juni = CSng(Konstante.Klimazone.S.Solar_90.Juni * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_Sued.Juli = CSng(Konstante.Klimazone.S.Solar_90.Juli * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_Sued.August = CSng(Konstante.Klimazone.S.Solar_90.August * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_Sued.September = CSng(Konstante.Klimazone.S.Solar_90.September * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_Sued.Oktober = CSng(Konstante.Klimazone.S.Solar_90.Oktober * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_Sued.November = CSng(Konstante.Klimazone.S.Solar_90.November * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_Sued.Dezember = CSng(Konstante.Klimazone.S.Solar_90.Dezember * Summe_Produkt_Sued * Fensterflaeche_Sued * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            .Qsd_Sued.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_Sued)

                            .Qsd_Ost.Januar = CSng(Konstante.Klimazone.O.Solar_90.Januar * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_Ost.Februar = CSng(Konstante.Klimazone.O.Solar_90.Februar * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_Ost.Maerz = CSng(Konstante.Klimazone.O.Solar_90.Maerz * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_Ost.April = CSng(Konstante.Klimazone.O.Solar_90.April * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_Ost.Mai = CSng(Konstante.Klimazone.O.Solar_90.Mai * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_Ost.Juni = CSng(Konstante.Klimazone.O.Solar_90.Juni * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_Ost.Juli = CSng(Konstante.Klimazone.O.Solar_90.Juli * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_Ost.August = CSng(Konstante.Klimazone.O.Solar_90.August * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_Ost.September = CSng(Konstante.Klimazone.O.Solar_90.September * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_Ost.Oktober = CSng(Konstante.Klimazone.O.Solar_90.Oktober * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_Ost.November = CSng(Konstante.Klimazone.O.Solar_90.November * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_Ost.Dezember = CSng(Konstante.Klimazone.O.Solar_90.Dezember * Summe_Produkt_Ost * Fensterflaeche_Ost * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            .Qsd_Ost.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_Ost)

                            .Qsd_Nord_West.Januar = CSng(Konstante.Klimazone.NW.Solar_90.Januar * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_Nord_West.Februar = CSng(Konstante.Klimazone.NW.Solar_90.Februar * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_Nord_West.Maerz = CSng(Konstante.Klimazone.NW.Solar_90.Maerz * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_Nord_West.April = CSng(Konstante.Klimazone.NW.Solar_90.April * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_Nord_West.Mai = CSng(Konstante.Klimazone.NW.Solar_90.Mai * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_Nord_West.Juni = CSng(Konstante.Klimazone.NW.Solar_90.Juni * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_Nord_West.Juli = CSng(Konstante.Klimazone.NW.Solar_90.Juli * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_Nord_West.August = CSng(Konstante.Klimazone.NW.Solar_90.August * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_Nord_West.September = CSng(Konstante.Klimazone.NW.Solar_90.September * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_Nord_West.Oktober = CSng(Konstante.Klimazone.NW.Solar_90.Oktober * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_Nord_West.November = CSng(Konstante.Klimazone.NW.Solar_90.November * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_Nord_West.Dezember = CSng(Konstante.Klimazone.NW.Solar_90.Dezember * Summe_Produkt_Nord_West * Fensterflaeche_Nord_West * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            .Qsd_Nord_West.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_Nord_West)

                            .Qsd_Sued_West.Januar = CSng(Konstante.Klimazone.SW.Solar_90.Januar * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_Sued_West.Februar = CSng(Konstante.Klimazone.SW.Solar_90.Februar * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_Sued_West.Maerz = CSng(Konstante.Klimazone.SW.Solar_90.Maerz * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_Sued_West.April = CSng(Konstante.Klimazone.SW.Solar_90.April * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_Sued_West.Mai = CSng(Konstante.Klimazone.SW.Solar_90.Mai * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_Sued_West.Juni = CSng(Konstante.Klimazone.SW.Solar_90.Juni * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_Sued_West.Juli = CSng(Konstante.Klimazone.SW.Solar_90.Juli * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_Sued_West.August = CSng(Konstante.Klimazone.SW.Solar_90.August * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_Sued_West.September = CSng(Konstante.Klimazone.SW.Solar_90.September * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_Sued_West.Oktober = CSng(Konstante.Klimazone.SW.Solar_90.Oktober * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_Sued_West.November = CSng(Konstante.Klimazone.SW.Solar_90.November * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_Sued_West.Dezember = CSng(Konstante.Klimazone.SW.Solar_90.Dezember * Summe_Produkt_Sued_West * Fensterflaeche_Sued_West * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            .Qsd_Sued_West.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_Sued_West)

                            .Qsd_Nord_Ost.Januar = CSng(Konstante.Klimazone.NO.Solar_90.Januar * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_Nord_Ost.Februar = CSng(Konstante.Klimazone.NO.Solar_90.Februar * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_Nord_Ost.Maerz = CSng(Konstante.Klimazone.NO.Solar_90.Maerz * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_Nord_Ost.April = CSng(Konstante.Klimazone.NO.Solar_90.April * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_Nord_Ost.Mai = CSng(Konstante.Klimazone.NO.Solar_90.Mai * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_Nord_Ost.Juni = CSng(Konstante.Klimazone.NO.Solar_90.Juni * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_Nord_Ost.Juli = CSng(Konstante.Klimazone.NO.Solar_90.Juli * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_Nord_Ost.August = CSng(Konstante.Klimazone.NO.Solar_90.August * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_Nord_Ost.September = CSng(Konstante.Klimazone.NO.Solar_90.September * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_Nord_Ost.Oktober = CSng(Konstante.Klimazone.NO.Solar_90.Oktober * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_Nord_Ost.November = CSng(Konstante.Klimazone.NO.Solar_90.November * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_Nord_Ost.Dezember = CSng(Konstante.Klimazone.NO.Solar_90.Dezember * Summe_Produkt_Nord_Ost * Fensterflaeche_Nord_Ost * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            .Qsd_Nord_Ost.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_Nord_Ost)

                            ' Südost is the last orientation. Once its Jahr is set, all eight Qsd
                            ' records of this wintergarden are complete, and the Qs_Gesamt sums
                            ' below depend on that.
                            .Qsd_Sued_Ost.Januar = CSng(Konstante.Klimazone.SO.Solar_90.Januar * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Januar)
                            .Qsd_Sued_Ost.Februar = CSng(Konstante.Klimazone.SO.Solar_90.Februar * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Februar)
                            .Qsd_Sued_Ost.Maerz = CSng(Konstante.Klimazone.SO.Solar_90.Maerz * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Maerz)
                            .Qsd_Sued_Ost.April = CSng(Konstante.Klimazone.SO.Solar_90.April * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.April)
                            .Qsd_Sued_Ost.Mai = CSng(Konstante.Klimazone.SO.Solar_90.Mai * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Mai)
                            .Qsd_Sued_Ost.Juni = CSng(Konstante.Klimazone.SO.Solar_90.Juni * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Juni)
                            .Qsd_Sued_Ost.Juli = CSng(Konstante.Klimazone.SO.Solar_90.Juli * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Juli)
                            .Qsd_Sued_Ost.August = CSng(Konstante.Klimazone.SO.Solar_90.August * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.August)
                            .Qsd_Sued_Ost.September = CSng(Konstante.Klimazone.SO.Solar_90.September * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.September)
                            .Qsd_Sued_Ost.Oktober = CSng(Konstante.Klimazone.SO.Solar_90.Oktober * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Oktober)
                            .Qsd_Sued_Ost.November = CSng(Konstante.Klimazone.SO.Solar_90.November * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.November)
                            .Qsd_Sued_Ost.Dezember = CSng(Konstante.Klimazone.SO.Solar_90.Dezember * Summe_Produkt_Sued_Ost * Fensterflaeche_Sued_Ost * 0.024 * Konstante.Anzahl_Tage.Dezember)
                            .Qsd_Sued_Ost.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsd_Sued_Ost)

                        End With

                    End If

                    'Qsi Wärmegewinn durch einfallendes Licht

                    Dim Anrechenbare_Bodenflaeche As Single = 0.0
                    ' Floor slabs are scanned for each wintergarden. Only slabs with Nutzungsart 6
                    ' whose Wintergarten field equals the current index count, and each adds 80 %
                    ' of its Flaeche. Example: one matching slab with Flaeche 25 gives 0.8 × 25 =
                    ' 20. The sum is declared with 0.0 inside the loop, so it restarts for each
                    ' wintergarden.
                    For Bauteil = 1 To DLL_Anzahl_Sohle

                        Select Case DLL_Bauteil_Sohle(Bauteil).Nutzungsart

                            Case 6
                                If DLL_Bauteil_Sohle(Bauteil).Wintergarten = Wintergarten Then
                                    ' Applying 0.8 to each slab gives the same total as applying
                                    ' it once to the summed area, so slabs can be added in any
                                    ' order.
                                    Anrechenbare_Bodenflaeche += (0.8 * DLL_Bauteil_Sohle(Bauteil).Flaeche)
                                End If
                        End Select
                    Next

                    ' This condition always holds; the block only groups the Qsi and Qs_Gesamt
                    ' steps, which must run after all Qsd values are set.
                    If True Then

                        With DLL_Bauteil_Wintergarten(Wintergarten)

                            ' Monthly indirect gain = (1 − Faktor_F_x) × Summe_Produkt_Nord ×
                            ' Solar_0 of Konstante.Klimazone × counted floor area × 0.024 × days.
                            ' Example: Faktor_F_x 0.3, product 0.5, Solar_0 20, floor area 20 and
                            ' 31 days give 0.7 × 0.5 × 20 × 20 × 0.024 × 31 = 104.16. With
                            ' Faktor_F_x at 1, or with no matching floor slab, every month is 0.
                            .Qsi.Januar = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Januar * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Januar))
                            .Qsi.Februar = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Februar * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Februar))
                            .Qsi.Maerz = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Maerz * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Maerz))
                            .Qsi.April = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.April * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.April))
                            .Qsi.Mai = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Mai * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Mai))
                            .Qsi.Juni = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Juni * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Juni))
                            .Qsi.Juli = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Juli * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Juli))
                            .Qsi.August = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.August * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.August))
                            .Qsi.September = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.September * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.September))
                            .Qsi.Oktober = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Oktober * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Oktober))
                            .Qsi.November = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.November * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.November))
                            .Qsi.Dezember = CSng(((1 - .Faktor_F_x) * Summe_Produkt_Nord * ((Konstante.Klimazone.Solar_0.Dezember * Anrechenbare_Bodenflaeche)) * 0.024 * Konstante.Anzahl_Tage.Dezember))
                            .Qsi.Jahr = Jahressumme(DLL_Bauteil_Wintergarten(Wintergarten).Qsi)


                            ' The total monthly gain is Qsi plus the eight Qsd values, read from
                            ' fields set earlier in this iteration. Example: Qsi 104.16 plus 42.18
                            ' from the south and 0 elsewhere gives 146.34. Moving this block above
                            ' the Qsi or Qsd assignments would pick up values from a previous call
                            ' instead.
                            .Qs_Gesamt.Januar = .Qsi.Januar + .Qsd_Nord.Januar + .Qsd_West.Januar + .Qsd_Sued.Januar + .Qsd_Ost.Januar + .Qsd_Nord_West.Januar + .Qsd_Sued_West.Januar + .Qsd_Nord_Ost.Januar + .Qsd_Sued_Ost.Januar
                            .Qs_Gesamt.Februar = .Qsi.Februar + .Qsd_Nord.Februar + .Qsd_West.Februar + .Qsd_Sued.Februar + .Qsd_Ost.Februar + .Qsd_Nord_West.Februar + .Qsd_Sued_West.Februar + .Qsd_Nord_Ost.Februar + .Qsd_Sued_Ost.Februar
                            .Qs_Gesamt.Maerz = .Qsi.Maerz + .Qsd_Nord.Maerz + .Qsd_West.Maerz + .Qsd_Sued.Maerz + .Qsd_Ost.Maerz + .Qsd_Nord_West.Maerz + .Qsd_Sued_West.Maerz + .Qsd_Nord_Ost.Maerz + .Qsd_Sued_Ost.Maerz
                            .Qs_Gesamt.April = .Qsi.April + .Qsd_Nord.April + .Qsd_West.April + .Qsd_Sued.April + .Qsd_Ost.April + .Qsd_Nord_West.April + .Qsd_Sued_West.April + .Qsd_Nord_Ost.April + .Qsd_Sued_Ost.April
                            .Qs_Gesamt.Mai = .Qsi.Mai + .Qsd_Nord.Mai + .Qsd_West.Mai + .Qsd_Sued.Mai + .Qsd_Ost.Mai + .Qsd_Nord_West.Mai + .Qsd_Sued_West.Mai + .Qsd_Nord_Ost.Mai + .Qsd_Sued_Ost.Mai
                            .Qs_Gesamt.Juni = .Qsi.Juni + .Qsd_Nord.Juni + .Qsd_West.Juni + .Qsd_Sued.Juni + .Qsd_Ost.Juni + .Qsd_Nord_West.Juni + .Qsd_Sued_West.Juni + .Qsd_Nord_Ost.Juni + .Qsd_Sued_Ost.Juni
                            .Qs_Gesamt.Juli = .Qsi.Juli + .Qsd_Nord.Juli + .Qsd_West.Juli + .Qsd_Sued.Juli + .Qsd_Ost.Juli + .Qsd_Nord_West.Juli + .Qsd_Sued_West.Juli + .Qsd_Nord_Ost.Juli + .Qsd_Sued_Ost.Juli
                            .Qs_Gesamt.August = .Qsi.August + .Qsd_Nord.August + .Qsd_West.August + .Qsd_Sued.August + .Qsd_Ost.August + .Qsd_Nord_West.August + .Qsd_Sued_West.August + .Qsd_Nord_Ost.August + .Qsd_Sued_Ost.August
                            .Qs_Gesamt.September = .Qsi.September + .Qsd_Nord.September + .Qsd_West.September + .Qsd_Sued.September + .Qsd_Ost.September + .Qsd_Nord_West.September + .Qsd_Sued_West.September + .Qsd_Nord_Ost.September + .Qsd_Sued_Ost.September
                            .Qs_Gesamt.Oktober = .Qsi.Oktober + .Qsd_Nord.Oktober + .Qsd_West.Oktober + .Qsd_Sued.Oktober + .Qsd_Ost.Oktober + .Qsd_Nord_West.Oktober + .Qsd_Sued_West.Oktober + .Qsd_Nord_Ost.Oktober + .Qsd_Sued_Ost.Oktober
                            .Qs_Gesamt.November = .Qsi.November + .Qsd_Nord.November + .Qsd_West.November + .Qsd_Sued.November + .Qsd_Ost.November + .Qsd_Nord_West.November + .Qsd_Sued_West.November + .Qsd_Nord_Ost.November + .Qsd_Sued_Ost.November
                            .Qs_Gesamt.Dezember = .Qsi.Dezember + .Qsd_Nord.Dezember + .Qsd_West.Dezember + .Qsd_Sued.Dezember + .Qsd_Ost.Dezember + .Qsd_Nord_West.Dezember + .Qsd_Sued_West.Dezember + .Qsd_Nord_Ost.Dezember + .Qsd_Sued_Ost.Dezember
                            ' The annual value is taken only after all twelve Qs_Gesamt months
                            ' have been assigned.
                            .Qs_Gesamt.Jahr = Jahressumme(.Qs_Gesamt)

                            ' Only the twelve month fields of the return value grow here, once per
                            ' processed wintergarden; its Jahr field is not added to in this loop.
                            ' Example: two wintergardens with January totals 146.34 and 50 add
                            ' 196.34 to the January value.
                            Berechnung_Wintergarten_Referenzgebaeude.Januar += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Januar
                            Berechnung_Wintergarten_Referenzgebaeude.Februar += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Februar
                            Berechnung_Wintergarten_Referenzgebaeude.Maerz += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Maerz
                            Berechnung_Wintergarten_Referenzgebaeude.April += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.April
                            Berechnung_Wintergarten_Referenzgebaeude.Mai += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Mai
                            Berechnung_Wintergarten_Referenzgebaeude.Juni += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Juni
                            Berechnung_Wintergarten_Referenzgebaeude.Juli += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Juli
                            Berechnung_Wintergarten_Referenzgebaeude.August += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.August
                            Berechnung_Wintergarten_Referenzgebaeude.September += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.September
                            Berechnung_Wintergarten_Referenzgebaeude.Oktober += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Oktober
                            Berechnung_Wintergarten_Referenzgebaeude.November += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.November
                            Berechnung_Wintergarten_Referenzgebaeude.Dezember += DLL_Bauteil_Wintergarten(Wintergarten).Qs_Gesamt.Dezember


                        End With
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Function


 End Class
