' Computes the cooling final and primary energy for one climate unit, for either the project or
' the reference building as selected by DLL_Referenzgebaeude. Berechnung takes the matching
' results and climate records, sets final energy from the cooled floor area and cooling type,
' derives primary energy from it and stores the results back.
Option Explicit On
Option Strict On
Imports DLL_Structure.Class_Structure


Public Class Class_4701_Klima
    Public Konstante As VarKonstante
    Public DLL_Wohnbau As VarWohnbau
    Public DLL_Referenzgebaeude As Boolean = False
    Public DLL_EnEV_GEG As Integer = 7
    Public Sub Clear()

    End Sub
    Public Sub Berechnung(Anlagennummer As Single)
        Dim Ergebnisse As VarWohnbauErgebnisse
        Dim Klima As Var4701Klima
        With DLL_Wohnbau
            If Not DLL_Referenzgebaeude Then
                Ergebnisse = .Ergebnisse_Projekt
                ' Anlagennummer is converted to Integer to index the climate records.
                Klima = .Klima(CInt(Anlagennummer))
            Else
                Ergebnisse = .Ergebnisse_Referenzgebaeude
                Klima = .Klima_Referenzgebaeude(CInt(Anlagennummer))
            End If

            'Kühlung
            Select Case Klima.Klimaanlage_Art

                Case 0 'keine Kühlung
                    Ergebnisse.Q_C.Q_f = 0

                Case 1 '< 4 W/m2
                    ' Final energy is a fixed factor times the cooled area, e.g. 100 m² of type 1
                    ' gives 600; types outside 0 to 4 leave Q_f unchanged.
                    Ergebnisse.Q_C.Q_f = 6 * Klima.Gekuehlte_Nutzflaeche

                Case 2 '< 8 W/m2
                    Ergebnisse.Q_C.Q_f = 4 * Klima.Gekuehlte_Nutzflaeche

                Case 3 '< 20 W/m2
                    Ergebnisse.Q_C.Q_f = 1 * Klima.Gekuehlte_Nutzflaeche

                Case 4
                    Ergebnisse.Q_C.Q_f = 7 * Klima.Gekuehlte_Nutzflaeche
            End Select


            Dim Primaerenergiefaktor As Single = Konstante.Primaerenergiefaktor(10).PE_Faktor_Erneuerbarer_Anteil
            ' For 7 (the default) and 9 both values are zeroed, discarding the result above;
            ' otherwise Q_p = Q_f × the factor, e.g. 600 × factor.
            Select Case DLL_EnEV_GEG
                Case 7, 9
                    Ergebnisse.Q_C.Q_f = 0
                    Ergebnisse.Q_C.Q_p = 0
                Case Else
                    Ergebnisse.Q_C.Q_p = Ergebnisse.Q_C.Q_f * Primaerenergiefaktor
            End Select

            ' The working copy goes back to the same record it was read from.
            If Not DLL_Referenzgebaeude Then
                .Ergebnisse_Projekt = Ergebnisse
            Else
                .Ergebnisse_Referenzgebaeude = Ergebnisse
            End If

        End With
    End Sub

End Class
