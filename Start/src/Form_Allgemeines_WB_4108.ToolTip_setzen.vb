' Attaches help tooltips to the input controls of the general building-data form. Each tooltip
' goes through one SetUpToolTip call on the shared UltraToolTipManager1 instance. Every call
' passes the manager, the target control, the heading "Soforthilfe" and then between one and eight
' German text lines. The calls neither depend on each other nor keep any state of their own; the
' tooltip manager is the only thing they share. The order follows the form's fields: building type
' and occasion; volume, area, storey-height and perimeter inputs with their formula variants; then
' airtightness, thermal bridges, hot water, night setback, thermal capacity, ventilation, storey
' count and location.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinExplorerBar
Partial Public Class Form_Allgemeines_WB_4108
    Inherits System.Windows.Forms.Form


#Region "SUB ToolTip_setzen()"
    ''' <summary>
    ''' Registers one tooltip per control in a fixed order, reading each control from a field of Me,
    ''' so it has to run after those controls are created; before that the fields are Nothing and
    ''' Nothing would be handed to SetUpToolTip as the control. The heading argument is the literal
    ''' "Soforthilfe" in every call, so changing the heading means editing each call. The texts only
    ''' describe behaviour: the occasion combo's tooltip promises a 40% surcharge for modernisation,
    ''' but nothing in this method applies it.
    ''' </summary>
    Private Sub ToolTip_setzen()

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Combo_Gebaeudetyp, _
                        "Soforthilfe", _
                        "Bitte wählen Sie den Gebäudetyp aus.")

        '----------------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Combo_Anlass, _
                        "Soforthilfe", _
                        "Neubau = Bauvorhaben ist ein Neubau", _
                        "Modernisierung = Bauvorhaben ist eine Modernisierung, " & _
                        "es wird ein Aufschlag von 40% vorgenommen.")

        '----------------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Bruttovolumen, _
                        "Soforthilfe", _
                        "Hier können Sie das Bruttovolumen als Wert eingeben.")

        ' This check box chooses between the single-value field Text_Bruttovolumen set just above
        ' and the five formula controls set below, as its tooltip tells the user; this method only
        ' sets the help text and does not switch the inputs. The tooltip text spells
        ' "Formeberechnung", and the same spelling recurs in the other three Formelberechnung
        ' check boxes.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Bruttovolumen_Formelberechnung, _
                        "Soforthilfe", _
                        "Treffen Sie eine Auswahl ob Sie das Bruttovolumen als Einzelwert oder über die Formeberechnung eingeben wollen.")

        ' Each formula control receives the same eight text arguments: an instruction, a heading
        ' for the function list, then the operators and functions spread over three lines with
        ' empty strings passed between them. The list separates Tan, Sin and Cos, which take
        ' radians, from TanX, SinX and CosX, which take degrees. The strings are repeated
        ' literally in every formula-control call instead of being shared, so a change to the
        ' supported functions means editing each copy.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Bruttovolumen_1, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Second gross-volume formula control, with text identical to the first, so the user sees
        ' the same help whichever of the five inputs the pointer rests on.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Bruttovolumen_2, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Third of the five gross-volume formula controls; same eight-argument help text as the
        ' first two.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Bruttovolumen_3, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Fourth gross-volume formula control; if a new function line is added to the help, it
        ' belongs here as well, in the same position as in the other copies.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Bruttovolumen_4, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Fifth and last gross-volume formula control. Together with Text_Bruttovolumen and
        ' Check_Bruttovolumen_Formelberechnung, this gives seven tooltips for the one quantity of
        ' gross volume.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Bruttovolumen_5, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        '------------------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Nettovolumen, _
                        "Soforthilfe", _
                        "Hier können Sie das Nettovolumen als Wert eingeben.")

        ' Unlike the gross-volume check box, this one passes a second text line. It tells the user
        ' that the net volume is purely informational for the energy certificate and is not needed
        ' for the calculation. The living-area check box carries the same note, while the
        ' storey-height and perimeter check boxes do not.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Nettovolumen_Formelberechnung, _
                        "Soforthilfe", _
                        "Treffen Sie eine Auswahl ob Sie das Nettovolumen als Einzelwert oder über die Formeberechnung eingeben wollen.", _
                        "Der Eingabewert ist rein Informativ für den Energieausweis und wird für die Berechnung nicht benötigt.")

        ' The net-volume formula controls, numbered 1 to 5, receive exactly the same eight-line
        ' formula help as the gross-volume controls.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Nettovolumen_1, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Second net-volume formula control; the text is unchanged from the first.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Nettovolumen_2, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Third net-volume formula control; the text is unchanged from the first.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Nettovolumen_3, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Fourth net-volume formula control. The empty-string arguments are positional, so
        ' removing one shifts every following line of the tooltip text.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Nettovolumen_4, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Fifth net-volume formula control, which closes the net-volume group of seven tooltips:
        ' the value field, the check box and five formula inputs.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Nettovolumen_5, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        '-------------------------------------------------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Wohnflaeche, _
                        "Soforthilfe", _
                        "Hier können Sie die Wohnfläche als Wert eingeben.")

        ' The living-area check box repeats the two-line pattern of the net-volume check box,
        ' including the note that the value is only informational for the energy certificate.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Wohnflaeche_Formelberechnung, _
                        "Soforthilfe", _
                        "Treffen Sie eine Auswahl ob Sie die Wohnfläche als Einzelwert oder über die Formeberechnung eingeben wollen.", _
                        "Der Eingabewert ist rein Informativ für den Energieausweis und wird für die Berechnung nicht benötigt.")

        ' First of the five living-area formula controls, with the same formula help as the volume
        ' groups.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Wohnflaeche_1, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Second living-area formula control; same text.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Wohnflaeche_2, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Third living-area formula control; same text.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Wohnflaeche_3, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Fourth living-area formula control; same text.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Wohnflaeche_4, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        ' Fifth living-area formula control, which ends the third group that has five formula
        ' inputs; the storey-height and perimeter groups below each have only one.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Wohnflaeche_5, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        '-------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Geschosshoehe, _
                        "Soforthilfe", _
                        "Hier können Sie die Geschosshöhe als Wert eingeben.")

        ' The storey-height check box gets just one text line, without the informational note.
        ' According to the Text_Flaeche tooltip further down, storey height together with gross
        ' volume feeds the area calculation.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Geschosshoehe_Formelberechnung, _
                        "Soforthilfe", _
                        "Treffen Sie eine Auswahl ob Sie die Geschosshöhe als Einzelwert oder über die Formeberechnung eingeben wollen.")

        ' Storey height has a tooltip for a single formula control, numbered 1, rather than five
        ' as the volume and living-area groups have.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Geschosshoehe_1, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        '-------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Sohlenumfang, _
                        "Soforthilfe", _
                        "Hier können Sie den Sohlenumfang als Wert eingeben.")

        ' The perimeter check box follows the same one-line pattern as the storey-height check
        ' box.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Sohlenumfang_Formelberechnung, _
                        "Soforthilfe", _
                        "Treffen Sie eine Auswahl ob Sie den Sohlenumfang als Einzelwert oder über die Formeberechnung eingeben wollen.")

        ' Single perimeter formula control with the standard formula help. The Text_Flaeche
        ' tooltip that follows says the value cannot be entered and is derived from gross volume
        ' and storey height. Setting the tooltip here does not make that field read-only.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.FormelControl_Sohlenumfang_1, _
                        "Soforthilfe", _
                        "Bitte nutzen Sie die Eingabe für einfache und komplexe Formeln.", _
                        "Die Formeleingabe unterstützt die folgenden Funktionen:", _
                        "", _
                        "+ , - , * , / , log(x) , Sqr(x) , Exp(x) , pi , e", _
                        "", _
                        "Tan(x) , Sin(x) , Cos(x) , (x in Rad)", _
                        "", _
                        "TanX(x) , SinX(x) , CosX(x) , (x in Grad)")

        '-----------------------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Flaeche, _
                        "Soforthilfe", _
                        "Der Wert kann nicht Eingegeben werden, der Wert wird aus dem Bruttovolumen und " & _
                        "der Geschosshöhe berechnet.")

        '------------------------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Auswahl_Einstufung_der_Dichtheit, _
                        "Soforthilfe", _
                        "Bitte wählen Sie die Einstufung der Gebäudedichtheit aus.")

        '------------------------------------------------------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Combo_Waermebrueckenfaktor, _
                        "Soforthilfe", _
                        "Wählen Sie den passenden Wärmebrückenfaktor.")

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Waermebrueckenfaktor, _
                        "Soforthilfe", _
                        "Hier geben Sie einen manuellen Wärmebrückenfaktor ein.")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Warmwasserbereitung_Strom, _
                        "Soforthilfe", _
                        "Wenn die Warmwasserbereitung überwiegend mit Strom erzeugt wird, ist diese Schaltfläche zu aktivieren.")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Nachtabschaltung, _
                        "Soforthilfe", _
                        "Hier können Sie die Nachabschaltung aktivieren.")

        ' The hours field for night setback shows 7 h as the EnEV reference value in its text
        ' only. No value is entered into the field here, so a default must be set elsewhere if it
        ' is wanted. The text spells "Nachabschaltung", as does the check box above.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Nachtabschaltung_Stunden, _
                        "Soforthilfe", _
                        "Hier können Sie die Anzahl der Stunden für die Nachabschaltung eingeben. (EnEV = 7h)")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_CWirk_NA, _
                        "Soforthilfe", _
                        "Wollen Sie den CWirk für die Nachabschaltung manuell eingeben, dann aktivieren Sie diese Schaltfläche.")

        ' Value field that pairs with Check_CWirk_NA above; its tooltip says the CWirk for night
        ' setback can be typed in manually. This is a separate pair from the building-level CWirk
        ' check box and value field below.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_CWirk_NA_Wert, _
                        "Soforthilfe", _
                        "Hier können Sie den CWirk für die Nachabschaltung manuell eingeben.")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Combo_Bauart, _
                        "Soforthilfe", _
                        "Bitte wählen Sie die Art des Gebäudes.")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_CWirk, _
                        "Soforthilfe", _
                        "Wollen Sie den CWirk für das Gebäude manuell eingeben, dann aktivieren Sie diese Schaltfläche.")

        ' Value field that pairs with Check_CWirk. The two CWirk pairs differ only in the
        ' night-setback wording of their texts, so keep them apart when editing.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_CWirk_Wert, _
                        "Soforthilfe", _
                        "Hier können Sie den CWirk für das Gebäude manuell eingeben.")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Combo_Be_Entlueftung, _
                        "Soforthilfe", _
                        "Bitte wählen Sie eine Lüftung nach DIN V 4108-6", _
                        "Zu-/Abluftanlage ohne WRG", _
                        "Abluftanlage ohne WRG", _
                        "", _
                        "Achtung!", _
                        "Diese Lüftung wird nur in der DIN V 4108-6 Berechnung berücksichtigt.", _
                        "Zusätzlich ist noch eine Auswahl in dem Versorgungsbereich", _
                        "der Lüftung auszuwählen.")

        ' The share field follows the ventilation combo, whose eight-line tooltip names two
        ' ventilation types without heat recovery. That tooltip also warns that ventilation is
        ' only taken into account in the DIN V 4108-6 calculation and that a further selection is
        ' needed in the supply section. This tooltip asks for the share of the building that has
        ' ventilation but states no unit.
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Text_Be_Entlueftung_Anteil, _
                        "Soforthilfe", _
                        "Bitte definieren Sie den Anteil des Gebäudes, der mit einer Lüftung ausgestattet ist.")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Check_Gebaeude_Vollgeschosse, _
                        "Soforthilfe", _
                        "Bitte geben Sie hier die Anzahl der Vollgeschosse an.")

        '----------------------------------------------------------------------------------

        'Ultra TooTip Infragistics
        Call SetUpToolTip(Me.UltraToolTipManager1, Me.Combo_GEOLage, _
                        "Soforthilfe", _
                        "Bitte geben Sie hier die Geographische Lage ein.")


    End Sub
#End Region

End Class
