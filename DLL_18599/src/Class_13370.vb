Imports System.Math
Imports DLL_Structure
Imports DLL_Structure.Class_Structure


Public Class Class_13370
    '-----------------------------------------------------------------------------------------------------------------------------
    'ISO 13370:2017-03  Thermische Leistungen - Wärmeübertragung über das Erdreich -  –  Berechnungsverfahren

    Public DLL_Typ As VarTyp
    ''' <summary>
    ''' Inputs down to DLL_Psi_g_Eingabe; the fields from DLL_R_Sohle on are written by the
    ''' calculation methods.
    ''' </summary>
    Public DLL_Flaeche_Sohle As Single
    Public DLL_Umfang_Sohle As Single
    Public DLL_UWert_Sohle As Single
    Public DLL_Umfang_Wand As Single
    Public DLL_UWert_Wand As Single
    Public DLL_Wanddicke As Single
    Public DLL_Typ_Erdreich As VarTypErdreich
    Public DLL_Windabschirmfaktor As VarWindabschirmfaktor
    Public DLL_Breite_Randdaemmung As Single
    Public DLL_Tiefe_Randdaemmung As Single
    Public DLL_Dicke_Randdaemmung As Single
    Public DLL_Lambda_Randdaemmung As Single
    Public DLL_Psi_g_Eingabe As Single
    Public DLL_Tiefe_Kellerbodenplatte As Single
    Public DLL_R_Sohle As Single
    Public DLL_R_Wand As Single
    Public DLL_Bodenplattenmass As Single
    Public DLL_Lambda_Erdreich As Single
    Public DLL_R_Randdaemmung As Single
    Public DLL_R_Strich_Randdaemmung As Single
    Public DLL_D_Strich_Randdaemmung As Single
    Public DLL_wirksame_Gesamtdicke_Sohle As Single
    Public DLL_wirksame_Gesamtdicke_Wand As Single
    Public DLL_Uo_Sohle As Single
    Public DLL_Uo_Wand As Single
    Public DLL_U As Single
    Public DLL_thermischer_Leitwert As Single
    Public DLL_Psi_g_Berechnet As Single

    Public Konstante As VarKonstante

    Public Enum VarTypErdreich
        Ton_Schluff = 1
        Sand_Kies = 2
        Homogener_Felsen = 3
    End Enum

    Public Enum VarTyp
        ''' <summary>
        ''' Gekennzeichnet durch das Fehlen einer Randdämmung
        ''' </summary>
        Bodenplatte_ohne_Randdaemmung = 1
        ''' <summary>
        ''' Gekennzeichnet durch eine waagerechte Randdämmung an deren Außenseite
        ''' </summary>
        Bodenplatte_mit_waagerechter_Randdaemmung = 2
        ''' <summary>
        ''' Gekennzeichnet durch eine senkrechte Randdämmung an deren Außenseite
        ''' </summary>
        Bodenplatte_mit_senkrechter_Randdaemmung = 3
        ''' <summary>
        '''  Gekennzeichnet durch einen Hohlraum zwischen der Bodenplatte und dem Erdreich. Der Hohlraum kann mit Luft gefüllt sein oder eine  Hinterfüllung mit einer losen Dämmung besitzen.
        ''' </summary>
        Bodenplatte_aufgestaendert = 4
        ''' <summary>
        ''' Gekennzeichnet durch einen beheizten Keller, der von einer aufgehenden Wand umschlossen wird. Diese Wand besitzt einen Mindestabstand von 0,5 m zum Fundament.
        ''' </summary>
        Keller_beheizt = 5
        KG_Bodenplatte = Keller_beheizt
        ''' <summary>
        ''' Gekennzeichnet durch einen unbeheizten Keller, der von einer aufgehenden Wand umschlossen wird. Diese Wand besitzt einen Mindestabstand von 0,5 m zum Fundament.
        ''' </summary>
        Keller_unbeheizt = 6
        ''' <summary>
        ''' Gekennzeichnet durch einen teilweise beheizten Keller, der von einer aufgehenden Wand umschlossen wird. Diese Wand besitzt einen Mindestabstand von 0,5 m zum Fundament. Es gibt zwei verschiedene Berechnungsverfahren. Das erste Verfahren gilt für Keller, bei denen der Raum zwischen den Wohnräumen und dem Keller durch eine Decke getrennt ist. Das zweite Verfahren gilt für Keller, bei denen der Raum zwischen den Wohnräumen und dem Keller durch einen Geschossmantel getrennt ist.
        ''' </summary>
        Keller_teilweise_beheizt = 7
    End Enum

    Public Enum VarWindabschirmfaktor
        Geschuetzte_Lage = 1
        Mittlere_Lage = 2
        Exponierte_Lage = 3
    End Enum

    ''' <summary>
    ''' Resets every input and result to zero. The defaults are uninsulated slab, sand/gravel soil
    ''' and sheltered site. Since Berechnung only overwrites, call this between unrelated cases.
    ''' </summary>
    Public Sub Clear()
        DLL_Typ = VarTyp.Bodenplatte_ohne_Randdaemmung
        DLL_Flaeche_Sohle = 0
        DLL_Umfang_Sohle = 0
        DLL_UWert_Sohle = 0
        DLL_R_Sohle = 0
        DLL_Umfang_Wand = 0
        DLL_UWert_Wand = 0
        DLL_Wanddicke = 0
        DLL_Breite_Randdaemmung = 0
        DLL_Tiefe_Randdaemmung = 0
        DLL_Dicke_Randdaemmung = 0
        DLL_Lambda_Randdaemmung = 0
        DLL_Typ_Erdreich = VarTypErdreich.Sand_Kies
        DLL_Windabschirmfaktor = VarWindabschirmfaktor.Geschuetzte_Lage
        DLL_Psi_g_Eingabe = 0
        DLL_Tiefe_Kellerbodenplatte = 0
        DLL_Bodenplattenmass = 0
        DLL_Lambda_Erdreich = 0
        DLL_R_Randdaemmung = 0
        DLL_R_Strich_Randdaemmung = 0
        DLL_D_Strich_Randdaemmung = 0
        DLL_wirksame_Gesamtdicke_Sohle = 0
        DLL_wirksame_Gesamtdicke_Wand = 0
        DLL_Uo_Sohle = 0
        DLL_Uo_Wand = 0
        DLL_U = 0
        DLL_thermischer_Leitwert = 0
        DLL_Psi_g_Berechnet = 0
    End Sub

    ''' <summary>
    ''' Dispatches on DLL_Typ. Types 4, 6 and 7 run empty bodies, so every result field keeps its
    ''' previous value for them. Any exception is swallowed, and fields not yet reached keep their
    ''' old values. Single division by zero does not throw: it yields Infinity or NaN, which reaches
    ''' the results without reaching any Catch.
    ''' </summary>
    Public Sub Berechnung()
        Try
            Select Case DLL_Typ
                Case VarTyp.Bodenplatte_ohne_Randdaemmung
                    Berechnung_Bodenplatte_ohne_Randdaemmung()
                Case VarTyp.Bodenplatte_mit_waagerechter_Randdaemmung
                    Berechnung_Bodenplatte_mit_waagerechter_Randdaemmung()
                Case VarTyp.Bodenplatte_mit_senkrechter_Randdaemmung
                    Berechnung_Bodenplatte_mit_senkrechter_Randdaemmung()
                Case VarTyp.Bodenplatte_aufgestaendert
                    Berechnung_Bodenplatte_aufgestaendert()
                Case VarTyp.Keller_beheizt
                    Berechnung_Keller_beheizt()
                Case VarTyp.Keller_unbeheizt
                    Berechnung_Keller_unbeheizt()
                Case VarTyp.Keller_teilweise_beheizt
                    Berechnung_Keller_teilweise_beheizt()

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uninsulated slab: the conductance is U0 times the floor area with no edge term. This method
    ''' never writes DLL_U or DLL_Psi_g_Berechnet, so both keep whatever an earlier run left there.
    ''' </summary>
    Public Sub Berechnung_Bodenplatte_ohne_Randdaemmung()
        Try
            '------------------------------------------------------------------------------------------------------------------
            'siehe ISO 13370:2017-03  Kapitel 9.1

            If (DLL_Umfang_Sohle <> 0) Then
                ' Characteristic dimension B' = A / (0.5 P). For example, A = 100 m² and P = 40 m
                ' give B' = 5 m. A zero perimeter gives B' = 0 rather than an error.
                DLL_Bodenplattenmass = DLL_Flaeche_Sohle / (0.5 * DLL_Umfang_Sohle)
            Else
                DLL_Bodenplattenmass = 0
            End If
            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            '6.3 Wärmeleitfähigkeit von Erdreich 
            'Siehe ISO 13370:2017-03  
            'Diese Methode kann als Näherungsverfahren genutzt werden, wenn keine genauen Daten zur Verfügung stehen:

            DLL_Lambda_Erdreich = Lambda_Erdreich(DLL_Typ_Erdreich)

            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            'Abschnitt 9.4.3

            'Berücksichtigung der Bodenplatte und der Wand in die Berechnung des thermischen Leitwerts.
            'siehe auch  Gleichung (4) in Kapitel 8.4
            If (DLL_UWert_Sohle > 0) Then
                ' A U-value of zero or below is treated as no floor resistance, so d_t reduces to
                ' the wall thickness alone.
                DLL_R_Sohle = 1 / DLL_UWert_Sohle
            Else
                DLL_R_Sohle = 0
            End If

            'Gleichung (1), Kapitel 7.4a
            'Die Berechnung erfolgt für die wirksame Gesamtdicke d´ (siehe Kapitel 7.4a).
            DLL_wirksame_Gesamtdicke_Sohle = DLL_Wanddicke + (DLL_Lambda_Erdreich * DLL_R_Sohle)

            ' With the example below, U0 comes out at about 0.307 W/m²K. The example uses w = 0.3,
            ' soil λ = 2.0 and U = 0.5, so R = 2 and d_t = 4.3 < B' = 5. Equation (5) then gives 4
            ' / (15.708 + 4.3) · ln(15.708 / 4.3 + 1). If B' and d_t are both zero, equation (7)
            ' divides by zero.
            If (DLL_wirksame_Gesamtdicke_Sohle < DLL_Bodenplattenmass) Then
                'Gleichung (5), Kapitel 9.1
                DLL_Uo_Sohle = (2 * DLL_Lambda_Erdreich / ((PI * DLL_Bodenplattenmass) + DLL_wirksame_Gesamtdicke_Sohle)) * Log((PI * DLL_Bodenplattenmass) / DLL_wirksame_Gesamtdicke_Sohle + 1)
            Else
                'Gleichung (7), Kapitel 9.1
                DLL_Uo_Sohle = DLL_Lambda_Erdreich / ((0.457 * DLL_Bodenplattenmass) + DLL_wirksame_Gesamtdicke_Sohle)
            End If
            '-----------------------

            'Formel 9.1, Kapitel 9  'α = Flächen-U-Wert
            '              α = U0

            'thermische Leitwert, Formel 8.9
            DLL_thermischer_Leitwert = DLL_Uo_Sohle * DLL_Flaeche_Sohle

        Catch ex As Exception

        End Try

    End Sub

    Public Sub Berechnung_Bodenplatte_mit_waagerechter_Randdaemmung()
        Try
            '------------------------------------------------------------------------------------------------------------------
            'siehe ISO 13370:2017-03  Kapitel 9.2

            If (DLL_Umfang_Sohle <> 0) Then
                DLL_Bodenplattenmass = DLL_Flaeche_Sohle / (0.5 * DLL_Umfang_Sohle)
            Else
                DLL_Bodenplattenmass = 0
            End If
            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            '6.3 Wärmeleitfähigkeit von Erdreich 
            'Siehe ISO 13370:2017-03  
            'Diese Methode kann als Näherungsverfahren genutzt werden, wenn keine genauen Daten zur Verfügung stehen:

            DLL_Lambda_Erdreich = Lambda_Erdreich(DLL_Typ_Erdreich)

            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            'Abschnitt 9.4.3

            'Berücksichtigung der Bodenplatte und der Wand in die Berechnung des thermischen Leitwerts.
            'siehe auch  Gleichung (4) in Kapitel 8.4
            If (DLL_UWert_Sohle > 0) Then
                DLL_R_Sohle = 1 / DLL_UWert_Sohle
            Else
                DLL_R_Sohle = 0
            End If

            'Gleichung (1), Kapitel 7.4a
            'Die Berechnung erfolgt für die wirksame Gesamtdicke d´ (siehe Kapitel 7.4a).
            DLL_wirksame_Gesamtdicke_Sohle = DLL_Wanddicke + (DLL_Lambda_Erdreich * DLL_R_Sohle)
            '------------------------------------------------------------------------------------------------------------------

            '------------------------------------------------------------------------------------------------------------------
            'Abschnitt 9.2 und Anhang A (A.5)

            If DLL_Lambda_Randdaemmung > 0 Then
                DLL_R_Randdaemmung = DLL_Dicke_Randdaemmung / DLL_Lambda_Randdaemmung
            Else
                DLL_R_Randdaemmung = 0
            End If

            'Gleichung (2), Kapitel 9.2
            DLL_R_Strich_Randdaemmung = DLL_R_Randdaemmung - (DLL_Dicke_Randdaemmung / DLL_Lambda_Erdreich)

            'Gleichung (3), Kapitel 9.2
            DLL_D_Strich_Randdaemmung = DLL_R_Strich_Randdaemmung * DLL_Lambda_Erdreich
            '------------------------------------------------------------------------------------------------------------------

            'Bestimmung U0 siehe Kapitel 9.1

            If (DLL_wirksame_Gesamtdicke_Sohle < DLL_Bodenplattenmass) Then
                'Gleichung (5), Kapitel 9.1
                DLL_Uo_Sohle = (2 * DLL_Lambda_Erdreich / ((PI * DLL_Bodenplattenmass) + DLL_wirksame_Gesamtdicke_Sohle)) * Log((PI * DLL_Bodenplattenmass) / DLL_wirksame_Gesamtdicke_Sohle + 1)
            Else
                'Gleichung (7), Kapitel 9.1
                DLL_Uo_Sohle = DLL_Lambda_Erdreich / ((0.457 * DLL_Bodenplattenmass) + DLL_wirksame_Gesamtdicke_Sohle)
            End If
            '-----------------------

            'Randeinfluss waagerechte Randdämmung, Formel 9.2
            DLL_Psi_g_Berechnet = -DLL_Lambda_Erdreich / PI * (Log(DLL_Breite_Randdaemmung / DLL_wirksame_Gesamtdicke_Sohle + 1) - Log(DLL_Breite_Randdaemmung / (DLL_wirksame_Gesamtdicke_Sohle + DLL_D_Strich_Randdaemmung) + 1))
            '-----------------------

            'bei Bodenplatte muss der psi g - Wert multipliziert mit zwei genommen werden. Bei der frostfreien Gründung muss drei genommen werden.
            If (DLL_Bodenplattenmass <> 0) Then
                ' U = U0 + 2ψ/B'. With the numbers above, 0.307 − 2·0.067/5 ≈ 0.280. When B' = 0,
                ' DLL_U is not assigned and keeps its previous value.
                DLL_U = DLL_Uo_Sohle + (2 * DLL_Psi_g_Berechnet / DLL_Bodenplattenmass)
            End If
            '-----------------------

            'Formel 9.9, Kapitel 9  'α = Flächen-U-Wert
            '              α = U 

            'thermische Leitwert, Formel 9.3
            DLL_thermischer_Leitwert = (DLL_U * DLL_Flaeche_Sohle) + (DLL_Umfang_Sohle * DLL_Psi_g_Eingabe)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same steps as the horizontal case, with twice the insulation depth in place of its width in the
    ''' edge formula.
    ''' </summary>
    Public Sub Berechnung_Bodenplatte_mit_senkrechter_Randdaemmung()
        Try
            '------------------------------------------------------------------------------------------------------------------
            'siehe ISO 13370:2017-03  Kapitel 9.2

            If (DLL_Umfang_Sohle <> 0) Then
                DLL_Bodenplattenmass = DLL_Flaeche_Sohle / (0.5 * DLL_Umfang_Sohle)
            Else
                DLL_Bodenplattenmass = 0
            End If
            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            '6.3 Wärmeleitfähigkeit von Erdreich 
            'Siehe ISO 13370:2017-03  
            'Diese Methode kann als Näherungsverfahren genutzt werden, wenn keine genauen Daten zur Verfügung stehen:

            DLL_Lambda_Erdreich = Lambda_Erdreich(DLL_Typ_Erdreich)

            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            'Abschnitt 9.4.3

            'Berücksichtigung der Bodenplatte und der Wand in die Berechnung des thermischen Leitwerts.
            'siehe auch  Gleichung (4) in Kapitel 8.4
            If (DLL_UWert_Sohle > 0) Then
                DLL_R_Sohle = 1 / DLL_UWert_Sohle
            Else
                DLL_R_Sohle = 0
            End If

            'Gleichung (1), Kapitel 7.4a
            'Die Berechnung erfolgt für die wirksame Gesamtdicke d´ (siehe Kapitel 7.4a).
            DLL_wirksame_Gesamtdicke_Sohle = DLL_Wanddicke + (DLL_Lambda_Erdreich * DLL_R_Sohle)
            '------------------------------------------------------------------------------------------------------------------

            '------------------------------------------------------------------------------------------------------------------
            'Abschnitt 9.2 und Anhang A (A.5)

            If DLL_Lambda_Randdaemmung > 0 Then
                DLL_R_Randdaemmung = DLL_Dicke_Randdaemmung / DLL_Lambda_Randdaemmung
            Else
                DLL_R_Randdaemmung = 0
            End If

            'Gleichung (2), Kapitel 9.2
            DLL_R_Strich_Randdaemmung = DLL_R_Randdaemmung - (DLL_Dicke_Randdaemmung / DLL_Lambda_Erdreich)

            'Gleichung (3), Kapitel 9.2
            DLL_D_Strich_Randdaemmung = DLL_R_Strich_Randdaemmung * DLL_Lambda_Erdreich
            '------------------------------------------------------------------------------------------------------------------

            'Bestimmung U0 siehe Kapitel 9.1

            If (DLL_wirksame_Gesamtdicke_Sohle < DLL_Bodenplattenmass) Then
                'Gleichung (5), Kapitel 9.1
                DLL_Uo_Sohle = (2 * DLL_Lambda_Erdreich / ((PI * DLL_Bodenplattenmass) + DLL_wirksame_Gesamtdicke_Sohle)) * Log((PI * DLL_Bodenplattenmass) / DLL_wirksame_Gesamtdicke_Sohle + 1)
            Else
                'Gleichung (7), Kapitel 9.1
                DLL_Uo_Sohle = DLL_Lambda_Erdreich / ((0.457 * DLL_Bodenplattenmass) + DLL_wirksame_Gesamtdicke_Sohle)
            End If
            '-----------------------

            'Randeinfluss senkrechte Randdämmung, Formel 9.3
            DLL_Psi_g_Berechnet = -DLL_Lambda_Erdreich / PI * (Log(2 * DLL_Tiefe_Randdaemmung / DLL_wirksame_Gesamtdicke_Sohle + 1) - Log(2 * DLL_Tiefe_Randdaemmung / (DLL_wirksame_Gesamtdicke_Sohle + DLL_D_Strich_Randdaemmung) + 1))
            '-----------------------

            'bei Bodenplatte muss der psi g - Wert multipliziert mit zwei genommen werden. Bei der frostfreien Gründung muss drei genommen werden.
            If (DLL_Bodenplattenmass <> 0) Then
                DLL_U = DLL_Uo_Sohle + (2 * DLL_Psi_g_Berechnet / DLL_Bodenplattenmass)
            End If
            '-----------------------

            'Formel 9.9, Kapitel 9  'α = Flächen-U-Wert
            '              α = U 

            'thermische Leitwert, Formel 9.3
            DLL_thermischer_Leitwert = (DLL_U * DLL_Flaeche_Sohle) + (DLL_Umfang_Sohle * DLL_Psi_g_Eingabe)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub Berechnung_Bodenplatte_aufgestaendert()
        Try


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Heated basement: the floor is treated as lying at depth z = DLL_Tiefe_Kellerbodenplatte.
    ''' Half of z is added to d_t in both floor equations.
    ''' </summary>
    Public Sub Berechnung_Keller_beheizt()
        Try
            '------------------------------------------------------------------------------------------------------------------
            'siehe ISO 13370:2017-03  Kapitel 9.3.2

            If (DLL_Umfang_Sohle <> 0) Then
                DLL_Bodenplattenmass = DLL_Flaeche_Sohle / (0.5 * DLL_Umfang_Sohle)
            Else
                DLL_Bodenplattenmass = 0
            End If
            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            '6.3 Wärmeleitfähigkeit von Erdreich 
            'Siehe ISO 13370:2017-03  
            'Diese Methode kann als Näherungsverfahren genutzt werden, wenn keine genauen Daten zur Verfügung stehen:

            DLL_Lambda_Erdreich = Lambda_Erdreich(DLL_Typ_Erdreich)

            '-----------------------

            '------------------------------------------------------------------------------------------------------------------
            'Abschnitt 9.3.2

            'Berücksichtigung der Bodenplatte und der Wand in die Berechnung des thermischen Leitwerts.
            'siehe auch  Gleichung (4) in Kapitel 8.4
            If (DLL_UWert_Sohle > 0) Then
                DLL_R_Sohle = 1 / DLL_UWert_Sohle
            Else
                DLL_R_Sohle = 0
            End If

            If (DLL_UWert_Wand > 0) Then
                DLL_R_Wand = 1 / DLL_UWert_Wand
            Else
                DLL_R_Wand = 0
            End If

            DLL_wirksame_Gesamtdicke_Sohle = DLL_Wanddicke + (DLL_Lambda_Erdreich * DLL_R_Sohle)
            ' The wall's effective thickness is λ·R_w only, without a wall-thickness term. A
            ' U-value of zero or below gives R_w = 0, so d_w = 0 and the logarithm in the wall
            ' equation becomes infinite.
            DLL_wirksame_Gesamtdicke_Wand = DLL_Lambda_Erdreich * DLL_R_Wand

            'Gleichung (2), Kapitel 9.3.2
            If (DLL_wirksame_Gesamtdicke_Sohle + (0.5 * DLL_Tiefe_Kellerbodenplatte) < DLL_Bodenplattenmass) Then
                DLL_Uo_Sohle = (2 * DLL_Lambda_Erdreich / ((PI * DLL_Bodenplattenmass) + (DLL_wirksame_Gesamtdicke_Sohle + 0.5 * DLL_Tiefe_Kellerbodenplatte))) * Log((PI * DLL_Bodenplattenmass) / (DLL_wirksame_Gesamtdicke_Sohle + 0.5 * DLL_Tiefe_Kellerbodenplatte) + 1)
            Else
                'Gleichung (7), Kapitel 9.1
                DLL_Uo_Sohle = DLL_Lambda_Erdreich / (0.457 * DLL_Bodenplattenmass + (DLL_wirksame_Gesamtdicke_Sohle) + (0.5 * DLL_Tiefe_Kellerbodenplatte))
            End If

            'Gleichung (3), Kapitel 9.3.2
            DLL_Uo_Wand = (2 * DLL_Lambda_Erdreich / (PI * DLL_Tiefe_Kellerbodenplatte)) * (1 + (0.5 * DLL_wirksame_Gesamtdicke_Sohle / (DLL_wirksame_Gesamtdicke_Sohle + (DLL_Tiefe_Kellerbodenplatte)))) * Log(DLL_Tiefe_Kellerbodenplatte / DLL_wirksame_Gesamtdicke_Wand + 1)


            'thermische Leitwert, Formel 9.3
            DLL_thermischer_Leitwert = DLL_Flaeche_Sohle * DLL_Uo_Sohle + DLL_Tiefe_Kellerbodenplatte * DLL_Umfang_Sohle * DLL_Uo_Wand + (DLL_Umfang_Sohle * DLL_Psi_g_Eingabe)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub Berechnung_Keller_unbeheizt()
        Try


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Empty and without Try: calling it has no effect on any field.
    ''' </summary>
    Public Sub Berechnung_Keller_teilweise_beheizt()


    End Sub

    ''' <summary>
    ''' Lowest of the twelve monthly values; Jahr is not considered.
    ''' </summary>
    Public Function Temp_Min(ByVal Temp As VarErgebnisse) As Single
        Return Min(Temp.Januar, (Min(Temp.Februar, (Min(Temp.Maerz, (Min(Temp.April, (Min(Temp.Mai, (Min(Temp.Juni, (Min(Temp.Juli, (Min(Temp.August, (Min(Temp.September, (Min(Temp.Oktober, (Min(Temp.November, Temp.Dezember)))))))))))))))))))))
    End Function

    ''' <summary>
    ''' Highest of the twelve monthly values; Jahr is not considered.
    ''' </summary>
    Public Function Temp_Max(ByVal Temp As VarErgebnisse) As Single
        Return Max(Temp.Januar, (Max(Temp.Februar, (Max(Temp.Maerz, (Max(Temp.April, (Max(Temp.Mai, (Max(Temp.Juni, (Max(Temp.Juli, (Max(Temp.August, (Max(Temp.September, (Max(Temp.Oktober, (Max(Temp.November, Temp.Dezember)))))))))))))))))))))
    End Function

    Public Function Temp_Mittelwert(ByVal Temp As VarErgebnisse) As Single
        ' Unweighted mean of the twelve months: each month counts equally regardless of its
        ' length, and Jahr is ignored.
        Return (Temp.Januar + Temp.Februar + Temp.Maerz + Temp.April + Temp.Mai + Temp.Juni + Temp.Juli + Temp.August + Temp.September + Temp.Oktober + Temp.November + Temp.Dezember) / 12
    End Function

    ''' <summary>
    ''' Soil conductivity in W/mK per soil type. A value outside the enum returns 0, and later
    ''' divisions by λ then yield Infinity or NaN.
    ''' </summary>
    Public Function Lambda_Erdreich(ByVal TypErdreich As VarTypErdreich) As Single

        Select Case TypErdreich
            Case VarTypErdreich.Ton_Schluff
                Return 1.5
            Case VarTypErdreich.Sand_Kies
                Return 2.0
            Case VarTypErdreich.Homogener_Felsen
                Return 3.5
        End Select
    End Function

    ''' <summary>
    ''' Returns 2.2, 3.2 or 4.2 by soil type. A value outside the enum returns 0.
    ''' </summary>
    Public Function Eindringtiefe_Erdreich(ByVal TypErdreich As VarTypErdreich) As Single

        Select Case TypErdreich
            Case VarTypErdreich.Ton_Schluff
                Return 2.2
            Case VarTypErdreich.Sand_Kies
                Return 3.2
            Case VarTypErdreich.Homogener_Felsen
                Return 4.2
        End Select
    End Function

    ''' <summary>
    ''' Every listed type returns 0, and types not listed also return the Single default of 0.
    ''' </summary>
    Public Function Phasenverschiebung_Alpha(ByVal Typ As VarTyp) As Single

        Select Case Typ
            Case VarTyp.Bodenplatte_ohne_Randdaemmung
                Return 0
            Case VarTyp.Bodenplatte_mit_waagerechter_Randdaemmung
                Return 0
            Case VarTyp.Bodenplatte_mit_senkrechter_Randdaemmung
                Return 0
            Case VarTyp.Bodenplatte_aufgestaendert, VarTyp.Keller_beheizt
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Types 6 and 7 are not listed and return 0.
    ''' </summary>
    Public Function Phasenverschiebung_Beta(ByVal Typ As VarTyp) As Single

        Select Case Typ
            Case VarTyp.Bodenplatte_ohne_Randdaemmung
                Return 1
            Case VarTyp.Bodenplatte_mit_waagerechter_Randdaemmung
                Return 2
            Case VarTyp.Bodenplatte_mit_senkrechter_Randdaemmung
                Return 2
            Case VarTyp.Bodenplatte_aufgestaendert, VarTyp.Keller_beheizt
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' Fills all twelve months and Jahr with the same value, for example to start a result set at
    ''' zero.
    ''' </summary>
    Public Function Nullnummer(ByVal Wert As Single) As VarErgebnisse

        Nullnummer.Januar = Wert
        Nullnummer.Februar = Wert
        Nullnummer.Maerz = Wert
        Nullnummer.April = Wert
        Nullnummer.Mai = Wert
        Nullnummer.Juni = Wert
        Nullnummer.Juli = Wert
        Nullnummer.August = Wert
        Nullnummer.September = Wert
        Nullnummer.Oktober = Wert
        Nullnummer.November = Wert
        Nullnummer.Dezember = Wert
        Nullnummer.Jahr = Wert

    End Function

End Class
