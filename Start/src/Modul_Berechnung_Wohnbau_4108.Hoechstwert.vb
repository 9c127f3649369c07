Imports System.Math

Partial Module Modul_Berechnung_Wohnbau_4108
    Public Function Berechnung_Hoechstwert_WB_4108() As Single
        Dim Q_H_f_P, Q_H_p_P As Single
        Dim Q_H_f_R, Q_H_p_R As Single

        Q_H_f_P = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_f
        Q_H_p_P = VB_Allgemein.Wohnbau.Ergebnisse_Projekt.Q_p

        Q_H_f_R = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_f
        ' The reference allowance is added only to the primary value.
        Q_H_p_R = VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_p + VB_Allgemein.Wohnbau.Ergebnisse_Referenzgebaeude.Q_Zulage

        ' The zero term floors the result at 0, so it never goes negative even if every
        ' energy value does.
        Return Max(Max(Max(Q_H_f_P, Q_H_p_P), Max(Q_H_f_R, Q_H_p_R)), 0.0!)

    End Function

End Module
