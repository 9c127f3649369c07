' Computes solar heat gains for one zone as monthly result records, either for the actual building
' or, when DLL_Referenzgebaeude is True, for the reference building using the *_Referenz inputs.
' The opaque cooling routine derives July and September gains on the fly from absorbed radiation
' minus an emission term. It covers exterior opaque components and windows whose Nutzungsart is 5.
' The transparent routines only sum monthly values already stored on each exterior window with
' Nutzungsart 0 to 4, so each window with Nutzungsart 0 to 5 lands in exactly one of the two
' paths. All routines read the shared component arrays and their counts, which must be filled
' before any call, and none of them write back to that state.
Option Strict On
Imports DLL = DLL_Structure.Class_Structure

Partial Public Class Class_18599_2_2025

	''' <summary>
	''' Sums, for July and September only, the net gain RSE·U·A·(α·I − Formfaktor·45) of each
	''' exterior opaque component and each exterior window of Nutzungsart 5. A component counts only
	''' in the months where the absorbed radiation exceeds the emission term.
	''' </summary>
	Public Function Berechnung_Source_Klima_Q_S_op(Nutzung As VarNutzung) As DLL.VarErgebnisse
		Dim QS As DLL.VarErgebnisse
		Dim Bauteil_Laufeinwert_Ivar, Bauteil_Fenster_Laufeinwert_Ivar As Single
		' With 0.9 the emission term per unit Formfaktor is 5·0.9·10 = 45, so a component with
		' Formfaktor 0.5 must absorb more than 22.5 before it contributes.
		Dim Emissionsgrad As Single = 0.9F
		QS = Nullnummer(0)
		Select Case DLL_Referenzgebaeude
			Case False
				' The loop bounds are inclusive, so the array must hold entries up to index
				' Anzahl_Bauteil; the Single counter is converted with CInt on each access.
				For Bauteil_Laufeinwert_Ivar = 0 To Anzahl_Bauteil
					If DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Zone_Bauteillage = 1 And DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Opak = 1 Then
						' Example: α 0.5, I 200 and Formfaktor 0.5 give 100 > 22.5. With RSE 0.04,
						' U 0.3 and net area 20 − 2 = 18, the July gain is 0.04·0.3·18·77.5 =
						' 16.74. A negative difference is skipped rather than subtracted, so the
						' total never decreases.
						If DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_Juli > DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
							QS.Juli = QS.Juli + DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).RSE * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).UWert * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Flaeche - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Abzugsflaeche) * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_Juli - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
						End If
						' September repeats the July test independently with its own intensity, so
						' a component can contribute in one month and not in the other.
						If DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_September > DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
							QS.September = QS.September + DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).RSE * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).UWert * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Flaeche - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Abzugsflaeche) * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_September - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
						End If
					End If
				Next

				' Windows enter this sum only for Nutzungsart 5; types 0 to 4 are summed by the
				' transparent routines instead, and any other value matches no case and adds
				' nothing.
				For Bauteil_Fenster_Laufeinwert_Ivar = 0 To Anzahl_Bauteil_Fenster
					Select Case DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Nutzungsart
						Case 5
							If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Zone_Bauteillage = 1 Then
								If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_Juli > DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
									' Windows use UWert_Gesamt and the full Flaeche with no
									' Abzugsflaeche deducted, unlike opaque components.
									QS.Juli = QS.Juli + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).RSE * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).UWert_Gesamt * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Flaeche * (DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_Juli - DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
								End If

								If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_September > DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
									QS.September = QS.September + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).RSE * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).UWert_Gesamt * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Flaeche * (DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet.Kuehl_September - DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
								End If
							End If
						Case 0 To 4
							' Adding zero leaves the totals unchanged; these windows are counted
							' through their stored QS_mth_Klima values in
							' Berechnung_Source_Klima_Q_S_tr.
							QS.Juli += 0
							QS.September += 0
					End Select
				Next
			' The reference branch mirrors the branch above but reads
			' Strahlungsintensitaet_Referenz and UWert_Referenz. The threshold and the areas are
			' the same, so the two results differ only through these inputs.
			Case True
				For Bauteil_Laufeinwert_Ivar = 0 To Anzahl_Bauteil
					If DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Zone_Bauteillage = 1 And DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Opak = 1 Then 'Also, wenn Bauteil Opak und aussenliegend!
						If DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_Juli > DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
							QS.Juli = QS.Juli + DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).RSE * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).UWert_Referenz * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Flaeche - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Abzugsflaeche) * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_Juli - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
						End If
						If DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_September > DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
							QS.September = QS.September + DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).RSE * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).UWert_Referenz * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Flaeche - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Abzugsflaeche) * (DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_September - DLL_Bauteil(CInt(Bauteil_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
						End If
					End If
				Next

				For Bauteil_Fenster_Laufeinwert_Ivar = 0 To Anzahl_Bauteil_Fenster
					Select Case DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Nutzungsart
						Case 5
							If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Zone_Bauteillage = 1 Then
								If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_Juli > DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
									' Reference windows take UWert_Referenz in place of
									' UWert_Gesamt.
									QS.Juli = QS.Juli + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).RSE * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).UWert_Referenz * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Flaeche * (DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_Juli - DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
								End If

								If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_September > DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10 Then 'also, wenn einstrahlung größer als Abstrahlung!
									QS.September = QS.September + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).RSE * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).UWert_Referenz * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Flaeche * (DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsabsorptionsgrad * DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Strahlungsintensitaet_Referenz.Kuehl_September - DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Formfaktor * (5 * Emissionsgrad) * 10)
								End If
							End If
						Case 0 To 4
							QS.Juli += 0
							QS.September += 0
					End Select
				Next
		End Select
		' Only Juli and September are accumulated; the other months and Jahr come back as
		' Nullnummer(0) set them.
		Return QS
	End Function

	''' <summary>
	''' Sums the precomputed monthly gains QS_mth (or QS_mth_Referenzgebaeude for the reference
	''' building) of every exterior window with Nutzungsart 0 to 4, each scaled by Bilanzanteil.
	''' Example: two windows with January values 100 and 50 and Bilanzanteil 0.5 give 75.
	''' </summary>
	Public Function Berechnung_Source_Q_S_tr(Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL.VarErgebnisse
		Dim QS As DLL.VarErgebnisse = Nullnummer(0)
		Dim Bauteil_Fenster_Laufeinwert_Ivar As Single

		Select Case DLL_Referenzgebaeude
			Case False
				For Bauteil_Fenster_Laufeinwert_Ivar = 0 To Anzahl_Bauteil_Fenster
					' Only windows with Zone_Bauteillage 1 count; the Nutzungsart test is nested
					' inside, so both conditions must hold.
					If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Zone_Bauteillage = 1 Then
						Select Case DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Nutzungsart
							Case 0 To 4 'Gleiche Ergebnisse wie auf Seite 80 ff. der 18599-2; Januar HT
								QS.Januar = QS.Januar + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Januar * Bilanzanteil
								QS.Februar = QS.Februar + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Februar * Bilanzanteil
								QS.Maerz = QS.Maerz + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Maerz * Bilanzanteil
								QS.April = QS.April + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.April * Bilanzanteil
								QS.Mai = QS.Mai + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Mai * Bilanzanteil
								QS.Juni = QS.Juni + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Juni * Bilanzanteil
								QS.Juli = QS.Juli + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Juli * Bilanzanteil
								QS.August = QS.August + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.August * Bilanzanteil
								QS.September = QS.September + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.September * Bilanzanteil
								QS.Oktober = QS.Oktober + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Oktober * Bilanzanteil
								QS.November = QS.November + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.November * Bilanzanteil
								QS.Dezember = QS.Dezember + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Dezember * Bilanzanteil
								' Jahr is summed from each window's own stored Jahr, not from the
								' twelve months added above, so it matches their sum only if the
								' stored values do.
								QS.Jahr = QS.Jahr + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth.Jahr * Bilanzanteil
							Case 5
								' Nutzungsart 5 windows add nothing here because their gain is
								' derived in Berechnung_Source_Klima_Q_S_op.
								QS.Januar += 0
								QS.Februar += 0
								QS.Maerz += 0
								QS.April += 0
								QS.Mai += 0
								QS.Juni += 0
								QS.Juli += 0
								QS.August += 0
								QS.September += 0
								QS.Oktober += 0
								QS.November += 0
								QS.Dezember += 0
								QS.Jahr += 0
						End Select
					End If
				Next
			Case True
				For Bauteil_Fenster_Laufeinwert_Ivar = 0 To Anzahl_Bauteil_Fenster
					If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Zone_Bauteillage = 1 Then
						Select Case DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Nutzungsart
							Case 0 To 4 'Gleiche Ergebnisse wie auf Seite 80 ff. der 18599-2; Januar HT
								' Same accumulation as above, using the reference-building monthly
								' values with the same Bilanzanteil scaling.
								QS.Januar = QS.Januar + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Januar * Bilanzanteil
								QS.Februar = QS.Februar + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Februar * Bilanzanteil
								QS.Maerz = QS.Maerz + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Maerz * Bilanzanteil
								QS.April = QS.April + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.April * Bilanzanteil
								QS.Mai = QS.Mai + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Mai * Bilanzanteil
								QS.Juni = QS.Juni + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Juni * Bilanzanteil
								QS.Juli = QS.Juli + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Juli * Bilanzanteil
								QS.August = QS.August + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.August * Bilanzanteil
								QS.September = QS.September + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.September * Bilanzanteil
								QS.Oktober = QS.Oktober + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Oktober * Bilanzanteil
								QS.November = QS.November + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.November * Bilanzanteil
								QS.Dezember = QS.Dezember + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Dezember * Bilanzanteil
								QS.Jahr = QS.Jahr + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Referenzgebaeude.Jahr * Bilanzanteil
							Case 5
								QS.Januar += 0
								QS.Februar += 0
								QS.Maerz += 0
								QS.April += 0
								QS.Mai += 0
								QS.Juni += 0
								QS.Juli += 0
								QS.August += 0
								QS.September += 0
								QS.Oktober += 0
								QS.November += 0
								QS.Dezember += 0
								QS.Jahr += 0
						End Select
					End If
				Next
		End Select
		Return QS
	End Function
	''' <summary>
	''' Builds July and September totals from each exterior window's stored QS_mth_Klima (or the
	''' reference variant) for Nutzungsart 0 to 4. Unlike Berechnung_Source_Q_S_tr, no Bilanzanteil
	''' factor is applied. The building choice is tested inside the loop, but nothing in the loop
	''' changes the flag, so every window takes the same branch.
	''' </summary>
	Public Function Berechnung_Source_Klima_Q_S_tr(Nutzung As VarNutzung) As DLL.VarErgebnisse
		Dim QS As DLL.VarErgebnisse = Nullnummer(0)
		Dim Bauteil_Fenster_Laufeinwert_Ivar As Single

		For Bauteil_Fenster_Laufeinwert_Ivar = 0 To Anzahl_Bauteil_Fenster
			Select Case DLL_Referenzgebaeude
				Case False
					If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Zone_Bauteillage = 1 Then
						Select Case DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Nutzungsart
							Case 0 To 4
								QS.Juli = QS.Juli + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Klima.Juli
								QS.September = QS.September + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Klima.September
							Case 5
								' Nutzungsart 5 is excluded here because
								' Berechnung_Source_Klima_Q_S_op already derives its July and
								' September gain.
								QS.Juli += 0
								QS.September += 0
						End Select
					End If
				Case True
					If DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Zone_Bauteillage = 1 Then
						Select Case DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).Nutzungsart
							Case 0 To 4
								' Reference windows read QS_mth_Klima_Referenzgebaeude instead of
								' QS_mth_Klima.
								QS.Juli = QS.Juli + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Klima_Referenzgebaeude.Juli
								QS.September = QS.September + DLL_Bauteil_Fenster(CInt(Bauteil_Fenster_Laufeinwert_Ivar)).QS_mth_Klima_Referenzgebaeude.September
							Case 5
								QS.Juli += 0
								QS.September += 0
						End Select
					End If
			End Select
		Next
		' Months other than July and September are left as Nullnummer(0) produced them.
		Return QS
	End Function
	Public Function Berechnung_Source_Q_S_ti(Nutzung As VarNutzung, ByVal Bilanzanteil As Single) As DLL.VarErgebnisse

	End Function
	Public Function Berechnung_Source_Klima_Q_S_ti(Nutzung As VarNutzung) As DLL.VarErgebnisse

	End Function


End Class
