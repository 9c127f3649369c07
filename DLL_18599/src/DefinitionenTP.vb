Namespace TP_System

    ''' <summary>
    ''' Part-load table of DIN V 18599-7 Annex A, as Class_18599_7_2025 implements it.
    ''' </summary>
    Public Interface DefinitionenTP
        Function Anhang_A_Tabelle_1_bis_7_PLV_av(Klimakennwerttabelle As Single, Teillastregelung As Single, Kuehlwassereintritt As Single, Kaeltemaschine_Art As Single) As Single
    End Interface

End Namespace
