<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any code in the same assembly reach this group box. Reassigning the
    ''' field moves every Handles-clause handler from the old instance to the new one. Disabling or
    ''' hiding the group box also disables or hides the controls placed inside it.
    ''' </summary>
    Friend WithEvents Frame_Verteilung_Dezentrales_System As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is chosen, so code that reads
    ''' the selection must handle that case before indexing or converting it. Setting SelectedIndex
    ''' in code raises SelectedIndexChanged just as a user's choice does.
    ''' </summary>
    Friend WithEvents Auswahl_Verteilung_System As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Verteilung_System As System.Windows.Forms.Label
    ''' <summary>
    ''' The SL, S and V combo boxes each come with a caption label. Nothing in the declarations
    ''' links a box to its label except the shared name suffix, so a rename has to be carried to
    ''' every place that pairs them.
    ''' </summary>
    Friend WithEvents Auswahl_Bestand_Verteilsysteme_SL As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Verteilung_Bestand_Verteilsysteme_SL As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Bestand_Verteilsysteme_S As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Verteilung_Bestand_Verteilsysteme_S As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Bestand_Verteilsysteme_V As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Verteilung_Bestand_Verteilsysteme_V As System.Windows.Forms.Label
    ''' <summary>
    ''' A number typed into the box reaches Value only when the text is validated, usually when
    ''' focus leaves the control. Reading Value while the text is still being edited returns the
    ''' previous number.
    ''' </summary>
    Friend WithEvents Text_Anteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Anteil As System.Windows.Forms.Label
    ''' <summary>
    ''' Items are addressed by SelectedIndex as well as by text. Inserting or reordering entries
    ''' shifts the index of every entry after them.
    ''' </summary>
    Friend WithEvents Auswahl_Speicherung_Speicherart As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicherung_Speicherart As System.Windows.Forms.Label
    Friend WithEvents Frame_Speicherung_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Speicherung_Berechnungsverfahren As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicherung_Berechnungsverfahren As System.Windows.Forms.Label
    Friend WithEvents Frame_Speicherung_Herstellerwerte As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Assigning Value outside the range from Minimum to Maximum throws ArgumentOutOfRangeException
    ''' instead of clamping, so values set in code must be checked first. Only text typed by the
    ''' user is pulled back into the range when it is validated.
    ''' </summary>
    Friend WithEvents Text_Speicherung_Herstellerwerte_Hilfsenergie As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Speicherung_Herstellerwerte_Hilfsenergie As System.Windows.Forms.Label
    ''' <summary>
    ''' ValueChanged fires on every change of Value, including assignments made in code. Handlers
    ''' therefore run while the form is being filled as well as on user edits.
    ''' </summary>
    Friend WithEvents Text_Speicherung_Herstellerwerte_Verlust As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_Speicherung_Herstellerwerte_Verlust As System.Windows.Forms.Label
    Friend WithEvents Text_Speicherung_Herstellerwerte_Gutschrift As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label_Speicherung_Herstellerwerte_Gutschrift As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Speicherung_Aufstellung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicherung_Aufstellung As System.Windows.Forms.Label
    ''' <summary>
    ''' Clicking this label does not toggle Check_Speicherung_vorhanden. The label and the check box
    ''' are separate controls, and only the check box changes Checked on a click.
    ''' </summary>
    Friend WithEvents Label_Speicherung_vorhanden As System.Windows.Forms.Label
    ''' <summary>
    ''' The same CheckedChanged rule applies here. Setting Checked in code to the value it already
    ''' holds does not raise the event.
    ''' </summary>
    Friend WithEvents Check_Speicherung_vorhanden As System.Windows.Forms.CheckBox
    Friend WithEvents Auswahl_Speicherung_Nachheizung As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Speicherung_Nachheizung As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls on a tab page stay part of the form while another tab is selected, so their values
    ''' can be read and set whichever page is showing.
    ''' </summary>
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Erzeugung_Allgemeines As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Only the Energietraeger and Herstellerwerte fields carry the suffix 1 here, while the
    ''' Erzeuger selections run from 1 to 3. The suffix is the only link between a generator number
    ''' and its fields.
    ''' </summary>
    Friend WithEvents Auswahl_Erzeugung_Energietraeger_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeugung_Energietraeger_1 As System.Windows.Forms.Label
    Friend WithEvents Auswahl_Erzeugung_Berechnungsverfahren As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeugung_Berechnungsverfahren As System.Windows.Forms.Label
    Friend WithEvents Frame_Erzeugung_Herstellerwerte_1 As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' Each NumericUpDown keeps its own Minimum, Maximum and DecimalPlaces. A number that is valid
    ''' for Aufwandszahl can still be out of range for Deckungsgrad.
    ''' </summary>
    Friend WithEvents Text_Erzeugung_Herstellerwerte_Aufwandszahl_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label_Erzeugung_Herstellerwerte_Aufwandszahl_1 As System.Windows.Forms.Label
    Friend WithEvents Text_Erzeugung_Herstellerwerte_Deckungsgrad_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label_Erzeugung_Herstellerwerte_Deckungsgrad_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declaration order here does not decide layout or tab order. Layout comes from Location and
    ''' docking, and the tab sequence from TabIndex, so the 1, 3, 2 order of these frames has no
    ''' effect on screen.
    ''' </summary>
    Friend WithEvents Frame_Erzeugung_Erzeuger_1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Erzeugung_Erzeuger_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeugung_Erzeuger_1 As System.Windows.Forms.Label
    Friend WithEvents Frame_Erzeugung_Erzeuger_3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Erzeugung_Erzeuger_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeugung_Erzeuger_3 As System.Windows.Forms.Label
    Friend WithEvents Frame_Erzeugung_Erzeuger_2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Auswahl_Erzeugung_Erzeuger_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Erzeugung_Erzeuger_2 As System.Windows.Forms.Label
    Friend WithEvents Frame_Erzeugung_Detailwerte_1_1 As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' CheckedChanged is raised whenever Checked actually changes, whether by a click or by an
    ''' assignment in code. Handlers therefore also run while stored states are loaded into the
    ''' form.
    ''' </summary>
    Friend WithEvents Check_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each horizontal quantity (Laenge, Waermeverlustfaktor, Waermedurchgangskoeffizient and
    ''' mittl_Umgebungstemperatur) has a check box, a NumericUpDown and a caption label, matched
    ''' only by name suffix. Unlike the Stichleitung group, this group declares no Vorgabe_ label
    ''' for any of them.
    ''' </summary>
    Friend WithEvents Check_Detailwert_Verteilung_Horizontal_Laenge As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Detailwert_Verteilung_Horizontal_Laenge As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown's Minimum is zero unless it is set lower. A negative number such as -5 throws
    ''' when assigned in code and is raised to Minimum when typed, which matters for the ambient
    ''' temperature fields.
    ''' </summary>
    Friend WithEvents Text_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Text_Detailwert_Verteilung_Horizontal_Laenge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient As System.Windows.Forms.Label
    ''' <summary>
    ''' The same Minimum rule applies to this ambient temperature.
    ''' </summary>
    Friend WithEvents Text_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Text_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur As System.Windows.Forms.Label
    ''' <summary>
    ''' This second tab page follows the same rule: its controls stay reachable from code while the
    ''' page is hidden.
    ''' </summary>
    Friend WithEvents UltraTabPageControl22 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Frame_Verteilung_Detailwerte_Stichleitungen As Infragistics.Win.Misc.UltraGroupBox
    ''' <summary>
    ''' The four Vorgabe_ labels are plain Label controls. Whatever they show exists only as a
    ''' string in Text, with no numeric range or validation of its own.
    ''' </summary>
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_Laenge As System.Windows.Forms.Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As System.Windows.Forms.Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As System.Windows.Forms.Label
    Friend WithEvents Vorgabe_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As System.Windows.Forms.Label
    ''' <summary>
    ''' Each Stichleitung quantity uses four controls: a Vorgabe_ label, a check box, a
    ''' NumericUpDown and a caption label. Adding a quantity means declaring all four with the same
    ''' suffix.
    ''' </summary>
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As System.Windows.Forms.CheckBox
    Friend WithEvents Check_Detailwert_Verteilung_Stichleitung_Laenge As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_Laenge As System.Windows.Forms.Label
    ''' <summary>
    ''' The up and down arrows change Value by Increment and stop at Minimum or Maximum rather than
    ''' wrapping around.
    ''' </summary>
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_Laenge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor As System.Windows.Forms.Label
    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As System.Windows.Forms.Label
    ''' <summary>
    ''' The same Minimum rule applies to this ambient temperature.
    ''' </summary>
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Text_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur As System.Windows.Forms.Label
    ''' <summary>
    ''' Hiding or disabling this group box affects every control placed inside it, in the same way
    ''' as the other frames.
    ''' </summary>
    Friend WithEvents Frame_Speicherung_Detailwerte As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Vorgabe_Detailwert_Speicherung_Speicherinhalt_Solarteil As System.Windows.Forms.Label
    ''' <summary>
    ''' The Solarteil volume follows the same four-control pattern as the Stichleitung quantities: a
    ''' Vorgabe_ label, this check box, a NumericUpDown and a caption label.
    ''' </summary>
    Friend WithEvents Check_Detailwert_Speicherung_Speicherinhalt_Solarteil As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Both storage volumes below share the range rule for Value. A database volume larger than
    ''' Maximum throws on assignment rather than being clipped.
    ''' </summary>
    Friend WithEvents Text_Detailwert_Speicherung_Speicherinhalt_Solarteil As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' Labels cannot take focus, so the tab sequence passes over them whatever TabIndex they hold.
    ''' </summary>
    Friend WithEvents Label_Detailwert_Speicherung_Speicherinhalt_Solarteil As System.Windows.Forms.Label

End Class
