' Declares the controls of a Windows form for entering residential usage-profile values. It holds
' numeric inputs for minimum outdoor and system air change rates in demand-controlled, not
' demand-controlled and room-wise demand-controlled variants. It also holds a share of co-heated
' area, and a summand and an f_adapt factor for each automation grade A to D. With Option Strict
' on, code that reads these NumericUpDown values, which are Decimal, must convert them explicitly
' before storing them in Single fields.
Option Explicit On
Option Strict On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Allgemeines_Nutzungsprofil_Wohnbau
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label_Mindestaussenluftwechsel As Windows.Forms.Label
    Friend WithEvents Label_nicht_bedarfsgefuehrt As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    ''' <summary>
    ''' Each air change quantity gets one NumericUpDown per control mode, and the Raumweise variant
    ''' is declared further down.
    ''' </summary>
    Friend WithEvents Text_Mindestaussenluftwechsel_Bedarfsgefuehrt As Windows.Forms.NumericUpDown
    Friend WithEvents Text_Mindestaussenluftwechsel_nicht_Bedarfsgefuehrt As Windows.Forms.NumericUpDown
    Friend WithEvents Text_Anlagenluftwechsel_Bedarfsgefuehrt As Windows.Forms.NumericUpDown
    Friend WithEvents Text_Anlagenluftwechsel_nicht_Bedarfsgefuehrt As Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Text_Nummer is a plain TextBox, so unlike the numeric inputs its content is free text with
    ''' no range limits.
    ''' </summary>
    Friend WithEvents Text_Nummer As Windows.Forms.TextBox
    Friend WithEvents Text_Anteil_mitbeheizte_Flaeche As Windows.Forms.NumericUpDown
    Friend WithEvents Label_Anteil_mitbeheizte_Flaeche As Windows.Forms.Label
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' The building automation inputs sit in this group box on the tab page above, with one summand
    ''' and one f_adapt input per grade A to D.
    ''' </summary>
    Friend WithEvents Group_Gebaeudeautomation As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Text_Summand_Automationsgrad_C As Windows.Forms.NumericUpDown
    Friend WithEvents Text_Summand_Automationsgrad_D As Windows.Forms.NumericUpDown
    Friend WithEvents Text_f_adapt_C As Windows.Forms.NumericUpDown
    Friend WithEvents Text_f_adapt_D As Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents Text_Summand_Automationsgrad_A As Windows.Forms.NumericUpDown
    Friend WithEvents Text_f_adapt_A As Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents Text_Summand_Automationsgrad_B As Windows.Forms.NumericUpDown
    Friend WithEvents Text_f_adapt_B As Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents Text_Mindestaussenluftwechsel_Raumweise_Bedarfsgefuehrt As Windows.Forms.NumericUpDown
    Friend WithEvents Text_Anlagenluftwechsel_Raumweise_Bedarfsgefuehrt As Windows.Forms.NumericUpDown
    Friend WithEvents Label_Raumweise_bedarfsgefuehrt As Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes this Single private to the form, unlike the Friend controls.
    ''' </summary>
    Dim VB_Nummer_Randbedingung As Single
End Class
