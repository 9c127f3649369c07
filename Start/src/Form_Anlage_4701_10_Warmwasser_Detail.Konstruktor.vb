' Builds the warm-water detail dialog. After the designer creates the controls, the constructor
' gives every tab control and group frame the current appearance setting. It then fills each
' drop-down with its options and attaches a numeric code to every option. Last, it sets the form,
' tab, frame, label and button captions from settings text passed through MySprache. The codes
' attached with SetItemData are what a selection can be read back as, so list order and code
' values form a fixed mapping that changes must keep. The whole sequence runs inside one Try
' block, so an exception at any step skips every later step while the form itself is still
' created.
Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level Single values that start at 0 for each new instance; nothing in the constructor
    ''' reads or changes them, so every dialog begins with both at 0.
    ''' </summary>
    Dim Sofortbeenden As Single = 0
    Dim Laden_Fertig As Single = 0

    ''' <summary>
    ''' Text field initialised per form instance; the constructor does not assign it, so it keeps
    ''' its initial value until something else sets it.
    ''' </summary>
    Dim Internetseite As String = ""

    ''' <summary>
    ''' Parameterless constructor. The styling, list filling and captioning below all work on
    ''' controls created by InitializeComponent, so that call has to run before the Try block, and
    ''' MyBase.New has to run before that.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Everything from here to the end forms one guarded block. The first call that throws,
        ' whether a style helper, a list fill or a caption lookup, jumps straight to the message
        ' box, and every later step is skipped. A new step placed early can therefore, if it
        ' fails, leave all later drop-downs empty and all later captions at their designer text.
        Try
            'Hintergrundfarbe
            FormHintergrundFarbe(VB_Version.Optik, Me)

            'Karteireitereinstellungen
            TabStyle(VB_Version.Optik, UltraTabControl)
            ' The same VB_Version.Optik value goes to every TabStyle call, so all five tab
            ' controls get one shared appearance. A tab control added to the form gets no styling
            ' unless it is added to this list.
            TabStyle(VB_Version.Optik, UltraTabControl_Verteilung)
            TabStyle(VB_Version.Optik, UltraTabControl_Verteilung_Detailwerte_Leitungen)
            TabStyle(VB_Version.Optik, UltraTabControl_Speicherung)
            TabStyle(VB_Version.Optik, UltraTabControl_Erzeugung)

            'Rahmeneinstellungen
            GroupBoxStyle(VB_Version.Optik, Frame_Allgemein)
            ' Frame_Allgemein and these frames, 27 in all, receive GroupBoxStyle with the same
            ' appearance value. Any frame left out of this list keeps its designer look.
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Allgemeines)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Zentrales_System)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Dezentrales_System)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Bestandsberechnung)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Herstellerwerte)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Zirkulationspumpe)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Horizontale_Verteilung)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Strangleitungen)
            GroupBoxStyle(VB_Version.Optik, Frame_Verteilung_Detailwerte_Stichleitungen)
            GroupBoxStyle(VB_Version.Optik, Frame_Speicherung_Allgemeines)
            GroupBoxStyle(VB_Version.Optik, Frame_Speicherung_Herstellerwerte)
            GroupBoxStyle(VB_Version.Optik, Frame_Speicherung_Detailwerte)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Allgemeines)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Erzeuger_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Erzeuger_2)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Erzeuger_3)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_1_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_1_2)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_1_3)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_1_4)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_2_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_2_2)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Detailwerte_3)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Herstellerwerte_1)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Herstellerwerte_2)
            GroupBoxStyle(VB_Version.Optik, Frame_Erzeugung_Herstellerwerte_3)

            'Verteilung allgemein 
            'Auswahl Berechnugnsverfahren
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_1))
            ' Each Add appends a caption at the end of the list, and the following SetItemData
            ' attaches a numeric code to the entry at the given position. The fixed positions 0,
            ' 1, 2 … only hit the entry just added if the drop-down starts empty. An item already
            ' present would shift every code onto the wrong caption. In this first list the four
            ' calculation-method captions get codes equal to their positions, 0 through 3.
            SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 0, 0)
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_2))
            SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 1, 1)
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_3))
            SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 2, 2)
            Auswahl_Verteilung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_4))
            SetItemData(Auswahl_Verteilung_Berechnungsverfahren, 3, 3)

            'Auswahl Verteilung Versorgung
            Auswahl_Verteilung_Versorgung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Zentrales_System))
            ' Supply type has two entries. Code 0 goes with the central-system caption and code 1
            ' with the decentral-system caption, the same order as the two frames captioned
            ' further down.
            SetItemData(Auswahl_Verteilung_Versorgung, 0, 0)
            Auswahl_Verteilung_Versorgung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Dezentrales_System))
            SetItemData(Auswahl_Verteilung_Versorgung, 1, 1)

            'Auswahl Verteilung Zirkulation
            Auswahl_Verteilung_Zirkulation.Items.Add(MySprache(My.MySettings.Default.Beschriftung_mit_Zirkulation))
            ' Circulation has two entries. Code 0 is the "mit Zirkulation" caption and code 1 is
            ' "ohne Zirkulation", so reading the code as a plain yes/no value would invert its
            ' meaning.
            SetItemData(Auswahl_Verteilung_Zirkulation, 0, 0)
            Auswahl_Verteilung_Zirkulation.Items.Add(MySprache(My.MySettings.Default.Beschriftung_ohne_Zirkulation))
            SetItemData(Auswahl_Verteilung_Zirkulation, 1, 1)

            'Auswahl Verteilung Standort Verteilung
            Auswahl_Verteilung_Verteilung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_ausserhalb_thermische_Huelle))
            ' Distribution location: code 0 is the outside-the-thermal-envelope caption and code 1
            ' the inside one. The storage placement list further down uses the same two setting
            ' keys in the same order, so one code names the same location in both lists.
            SetItemData(Auswahl_Verteilung_Verteilung, 0, 0)
            Auswahl_Verteilung_Verteilung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_innerhalb_thermische_Huelle))
            SetItemData(Auswahl_Verteilung_Verteilung, 1, 1)

            'Auswahl Verteilung Verteilsystem
            Auswahl_Verteilung_System.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Verteilung_System_1))
            ' Distribution system has four captions with codes 0 to 3 equal to their positions. A
            ' selection at position 2, for example, reads back as code 2.
            SetItemData(Auswahl_Verteilung_System, 0, 0)
            Auswahl_Verteilung_System.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Verteilung_System_2))
            SetItemData(Auswahl_Verteilung_System, 1, 1)
            Auswahl_Verteilung_System.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Verteilung_System_3))
            SetItemData(Auswahl_Verteilung_System, 2, 2)
            Auswahl_Verteilung_System.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Verteilung_System_4))
            SetItemData(Auswahl_Verteilung_System, 3, 3)

            'Verteilung Bestand Verteilsysteme bestehend, Teil V
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_1))
            ' The V, S and SL lists are each filled with the identical 13 captions, codes 0 to 12
            ' matching positions. A code read from any of the three therefore names the same
            ' caption. Adding or reordering a caption means changing all three blocks in step, or
            ' the codes drift apart.
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 0, 0)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_2))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 1, 1)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_3))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 2, 2)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_4))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 3, 3)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_5))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 4, 4)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_6))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 5, 5)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_7))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 6, 6)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_8))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 7, 7)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_9))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 8, 8)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_10))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 9, 9)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_11))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 10, 10)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_12))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 11, 11)
            Auswahl_Bestand_Verteilsysteme_V.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_13))
            SetItemData(Auswahl_Bestand_Verteilsysteme_V, 12, 12)

            'Verteilung Bestand Verteilsysteme bestehend, Teil S
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_1))
            ' The S list repeats the V list entry for entry. Because order and codes are
            ' identical, the same code is valid in both lists.
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 0, 0)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_2))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 1, 1)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_3))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 2, 2)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_4))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 3, 3)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_5))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 4, 4)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_6))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 5, 5)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_7))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 6, 6)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_8))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 7, 7)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_9))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 8, 8)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_10))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 9, 9)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_11))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 10, 10)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_12))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 11, 11)
            Auswahl_Bestand_Verteilsysteme_S.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_13))
            SetItemData(Auswahl_Bestand_Verteilsysteme_S, 12, 12)

            'Verteilung Bestand Verteilsysteme bestehend, Teil SL
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_1))
            ' The SL list reuses the same setting keys a third time, so a changed caption text
            ' shows up in all three lists at once. Its last entry sits at position 12 with code
            ' 12, giving 13 entries.
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 0, 0)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_2))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 1, 1)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_3))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 2, 2)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_4))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 3, 3)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_5))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 4, 4)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_6))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 5, 5)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_7))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 6, 6)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_8))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 7, 7)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_9))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 8, 8)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_10))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 9, 9)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_11))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 10, 10)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_12))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 11, 11)
            Auswahl_Bestand_Verteilsysteme_SL.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Bestand_Verteilsysteme_13))
            SetItemData(Auswahl_Bestand_Verteilsysteme_SL, 12, 12)

            'Speicherung allgemein
            'Auswahl Berechnugnsverfahren
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_1))
            ' Storage uses the same four calculation-method setting keys and codes as
            ' distribution. Code 2, for example, names the third method in both drop-downs.
            SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 0, 0)
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_2))
            SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 1, 1)
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_3))
            SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 2, 2)
            Auswahl_Speicherung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_4))
            SetItemData(Auswahl_Speicherung_Berechnungsverfahren, 3, 3)

            'Auswahl Speicherung Aufstellung
            Auswahl_Speicherung_Aufstellung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_ausserhalb_thermische_Huelle))
            ' Storage placement: code 0 is outside and code 1 inside the thermal envelope,
            ' matching the distribution location list above.
            SetItemData(Auswahl_Speicherung_Aufstellung, 0, 0)
            Auswahl_Speicherung_Aufstellung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_innerhalb_thermische_Huelle))
            SetItemData(Auswahl_Speicherung_Aufstellung, 1, 1)

            'Auswahl Speicherung Nachheizung
            Auswahl_Speicherung_Nachheizung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Nachheizung_1))
            ' Reheating offers two captions mapped to codes 0 and 1 at the same positions.
            SetItemData(Auswahl_Speicherung_Nachheizung, 0, 0)
            Auswahl_Speicherung_Nachheizung.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Nachheizung_2))
            SetItemData(Auswahl_Speicherung_Nachheizung, 1, 1)

            'Erzeugung Verfahren
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_1))
            ' Generation repeats the four calculation-method entries with codes 0 to 3. All three
            ' calculation-method drop-downs on the dialog therefore share one code scheme.
            SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 0, 0)
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_2))
            SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 1, 1)
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_3))
            SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 2, 2)
            Auswahl_Erzeugung_Berechnungsverfahren.Items.Add(MySprache(My.MySettings.Default.Beschriftung_4701_Berechnungsverfahren_4))
            SetItemData(Auswahl_Erzeugung_Berechnungsverfahren, 3, 3)

            'Erzeugung Auswahl Energieträger
            Dim Index As Single
            ' Index is declared Single although it serves as both a list position and an array
            ' index. Option Strict Off lets it convert implicitly to an integer. Since it only
            ' takes whole values counting up from 0, no fractional part ever has to be rounded.
            Dim Index_Anzahl As Single
            ' Index_Anzahl counts the entries added so far and is the position handed to
            ' SetItemData. Starting it at 0 places the first energy source at position 0.
            Index_Anzahl = 0
            ' The upper bound is inclusive, so VB_Anzahl_Primaerenergiefaktoren plus one entries
            ' are added. With a bound of 3, for example, table positions 0, 1, 2 and 3 are added,
            ' giving four entries per drop-down.
            For Index = 0 To VB_Anzahl_Primaerenergiefaktoren
                ' Each pass appends the same table entry's Name to all six energy-source
                ' drop-downs: three in the generator blocks and three in the manufacturer-value
                ' blocks. The Name is used as stored, without MySprache. As a result all six lists
                ' have identical order and codes.
                Auswahl_Erzeugung_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(Index).Name)
                ' The code attached is the table index itself, so a selected entry's code leads
                ' straight back to VB_Konstante.Primaerenergiefaktor. Index_Anzahl and Index both
                ' start at 0 and grow by 1 together, so position and code stay equal. The fifth
                ' entry, for example, sits at position 4 with code 4.
                SetItemData(Auswahl_Erzeugung_Energietraeger_1, Index_Anzahl, Index)
                Auswahl_Erzeugung_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(Index).Name)
                SetItemData(Auswahl_Erzeugung_Energietraeger_2, Index_Anzahl, Index)
                Auswahl_Erzeugung_Energietraeger_3.Items.Add(VB_Konstante.Primaerenergiefaktor(Index).Name)
                SetItemData(Auswahl_Erzeugung_Energietraeger_3, Index_Anzahl, Index)
                Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1.Items.Add(VB_Konstante.Primaerenergiefaktor(Index).Name)
                SetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_1, Index_Anzahl, Index)
                Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2.Items.Add(VB_Konstante.Primaerenergiefaktor(Index).Name)
                SetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_2, Index_Anzahl, Index)
                Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3.Items.Add(VB_Konstante.Primaerenergiefaktor(Index).Name)
                SetItemData(Auswahl_Erzeugung_Herstellerwerte_Energietraeger_3, Index_Anzahl, Index)

                ' Incrementing only after all six lists are filled keeps Index_Anzahl equal to the
                ' position of the six entries added in this pass.
                Index_Anzahl = Index_Anzahl + 1
            Next

            'Erzeugung Solaranlage Auswahlfelder
            'Art der Anlage
            Auswahl_Erzeugung_Detail_2_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_kleine_Solaranlage))
            ' Solar plant type: the small-plant caption gets code 0 and the large-plant caption
            ' code 1.
            SetItemData(Auswahl_Erzeugung_Detail_2_Art, 0, 0)
            Auswahl_Erzeugung_Detail_2_Art.Items.Add(MySprache(My.MySettings.Default.Beschriftung_grosse_Solaranlage))
            SetItemData(Auswahl_Erzeugung_Detail_2_Art, 1, 1)

            'Kollektortyp
            Auswahl_Erzeugung_Detail_2_Kollektortyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Flachkollektor))
            ' Collector type: the flat-collector caption gets code 0 and the tube-collector
            ' caption code 1.
            SetItemData(Auswahl_Erzeugung_Detail_2_Kollektortyp, 0, 0)
            Auswahl_Erzeugung_Detail_2_Kollektortyp.Items.Add(MySprache(My.MySettings.Default.Beschriftung_Roehrenkollektor))
            SetItemData(Auswahl_Erzeugung_Detail_2_Kollektortyp, 1, 1)

            'Neigung
            Auswahl_Erzeugung_Detail_2_Neigung.Items.Add("0°")
            ' Tilt entries are fixed texts, not passed through MySprache, and their code is the
            ' angle in degrees rather than the position. "45°", for example, is at position 3 but
            ' carries code 45. Reading the position gives 3, while reading the item data gives 45.
            ' The seven entries rise in 15° steps from 0° to 90°.
            SetItemData(Auswahl_Erzeugung_Detail_2_Neigung, 0, 0)
            Auswahl_Erzeugung_Detail_2_Neigung.Items.Add("15°")
            ' From this entry on, position and code differ. Only the first tilt entry has both
            ' equal to 0.
            SetItemData(Auswahl_Erzeugung_Detail_2_Neigung, 1, 15)
            Auswahl_Erzeugung_Detail_2_Neigung.Items.Add("30°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Neigung, 2, 30)
            Auswahl_Erzeugung_Detail_2_Neigung.Items.Add("45°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Neigung, 3, 45)
            Auswahl_Erzeugung_Detail_2_Neigung.Items.Add("60°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Neigung, 4, 60)
            Auswahl_Erzeugung_Detail_2_Neigung.Items.Add("75°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Neigung, 5, 75)
            Auswahl_Erzeugung_Detail_2_Neigung.Items.Add("90°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Neigung, 6, 90)

            'Ausrichtung
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("-90°")
            ' Orientation has nine fixed entries from -90° to 90°, and each code is the signed
            ' angle. The steps are 30° at both ends and 20° in between: -90, -60, -40, -20, 0, 20,
            ' 40, 60, 90. "-90°" sits at position 0 with code -90, and "0°" sits in the middle at
            ' position 4 with code 0. A position cannot stand in for the angle.
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 0, -90)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("-60°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 1, -60)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("-40°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 2, -40)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("-20°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 3, -20)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("0°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 4, 0)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("20°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 5, 20)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("40°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 6, 40)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("60°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 7, 60)
            Auswahl_Erzeugung_Detail_2_Ausrichtung.Items.Add("90°")
            SetItemData(Auswahl_Erzeugung_Detail_2_Ausrichtung, 8, 90)

            'Übersetzung des Formulars
            '***********************************************************************************************
            'Formular
            Me.Text = MySprache(My.MySettings.Default.Beschriftung_Warmwasser)


            'Gruppe allgemein
            Label_Bezeichnung.Text = MySprache(My.MySettings.Default.Beschriftung_Bezeichnung)

            'Übersetzung der Karteireiter Überschriften
            'Gruppe 1 (Hauptkarteireiter)
            UltraTabControl.Tabs("Allgemeines").Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
            ' Tabs are looked up by key strings, which must match the keys the tab controls were
            ' built with. The general tab still gets its caption but is hidden. The dialog
            ' therefore opens with only the Verteilung, Speicherung and Erzeugung tabs at the top
            ' level.
            UltraTabControl.Tabs("Allgemeines").Visible = False
            UltraTabControl.Tabs("Verteilung").Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung)
            UltraTabControl.Tabs("Speicherung").Text = MySprache(My.MySettings.Default.Beschriftung_Speicherung)
            UltraTabControl.Tabs("Erzeugung").Text = MySprache(My.MySettings.Default.Beschriftung_Erzeugung)

            'Gruppe Verteilung
            UltraTabControl_Verteilung.Tabs("Allgemeines").Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
            ' The distribution sub-tabs use the same setting keys as the matching frames captioned
            ' further down, so each tab and its frame show the same wording.
            UltraTabControl_Verteilung.Tabs("Bestandsberechnung").Text = MySprache(My.MySettings.Default.Beschriftung_Bestandsberechnung)
            UltraTabControl_Verteilung.Tabs("Detailwerte").Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte)
            UltraTabControl_Verteilung.Tabs("Herstellerwerte").Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte)

            'Verteilung Leitungen
            UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs("Horizontal").Text = MySprache(My.MySettings.Default.Beschriftung_horizontale_Verteilung)
            ' Each of the three pipe-section tabs takes the same setting key as its frame below.
            ' For example, the "Horizontal" tab and the horizontal-distribution frame both use
            ' Beschriftung_horizontale_Verteilung.
            UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs("Strangleitungen").Text = MySprache(My.MySettings.Default.Beschriftung_Strangleitungen)
            UltraTabControl_Verteilung_Detailwerte_Leitungen.Tabs("Stichleitungen").Text = MySprache(My.MySettings.Default.Beschriftung_Stichleitungen)

            'Gruppe Speicherung
            UltraTabControl_Speicherung.Tabs("Allgemeines").Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
            ' Storage has three keyed sub-tabs with the same Allgemeines, Detailwerte and
            ' Herstellerwerte setting keys as distribution, and no Bestandsberechnung tab.
            UltraTabControl_Speicherung.Tabs("Detailwerte").Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte)
            UltraTabControl_Speicherung.Tabs("Herstellerwerte").Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte)

            'Gruppe Erzeugung
            UltraTabControl_Erzeugung.Tabs("Allgemeines").Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
            ' This tab caption is built from two MySprache texts joined by a space, followed by a
            ' fixed " 1". If the two texts were "Details" and "Generator", for example, the tab
            ' would read "Details Generator 1". The digit is appended outside MySprache, so it
            ' stays the same whatever the texts are.
            UltraTabControl_Erzeugung.Tabs("Detailwerte1").Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 1"
            UltraTabControl_Erzeugung.Tabs("Detailwerte2").Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 2"
            UltraTabControl_Erzeugung.Tabs("Detailwerte3").Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 3"
            UltraTabControl_Erzeugung.Tabs("Herstellerwerte").Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte)

            'Übersetzung der Rahmen-Überschriften 
            '*********************************************************************************************
            'Gruppe Allgemein
            Frame_Allgemein.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)

            'Gruppe Verteilung
            Frame_Verteilung_Allgemeines.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
            Frame_Verteilung_Zentrales_System.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Zentrales_System)
            Frame_Verteilung_Dezentrales_System.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Dezentrales_System)
            Frame_Verteilung_Herstellerwerte.Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte)
            Frame_Verteilung_Bestandsberechnung.Text = MySprache(My.MySettings.Default.Beschriftung_Bestandsberechnung)
            ' The pump frame and the pump label below both use Beschriftung_Zirkulationspumpe, so
            ' changing that setting renames both.
            Frame_Verteilung_Detailwerte_Zirkulationspumpe.Text = MySprache(My.MySettings.Default.Beschriftung_Zirkulationspumpe)
            Frame_Verteilung_Detailwerte_Horizontale_Verteilung.Text = MySprache(My.MySettings.Default.Beschriftung_horizontale_Verteilung)
            Frame_Verteilung_Detailwerte_Strangleitungen.Text = MySprache(My.MySettings.Default.Beschriftung_Strangleitungen)
            Frame_Verteilung_Detailwerte_Stichleitungen.Text = MySprache(My.MySettings.Default.Beschriftung_Stichleitungen)

            'Gruppe Speicherung
            Frame_Speicherung_Allgemeines.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
            Frame_Speicherung_Herstellerwerte.Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte)
            Frame_Speicherung_Detailwerte.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte)

            'Gruppe Erzeugung
            Frame_Erzeugung_Allgemeines.Text = MySprache(My.MySettings.Default.Beschriftung_Allgemeines)
            ' The three generator frames share one caption and differ only by the appended " 1", "
            ' 2" or " 3".
            Frame_Erzeugung_Erzeuger_1.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Erzeuger_2.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Erzeuger_3.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 3"
            ' Four detail frames (1_1 to 1_4) all carry the generator 1 heading, two (2_1 and 2_2)
            ' carry generator 2, and one (3) carries generator 3. The second number in a frame's
            ' name never reaches its caption, so frames within one generator show identical
            ' headings.
            Frame_Erzeugung_Detailwerte_1_1.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Detailwerte_1_2.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Detailwerte_1_3.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Detailwerte_1_4.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Detailwerte_2_1.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Detailwerte_2_2.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Detailwerte_3.Text = MySprache(My.MySettings.Default.Beschriftung_Detailwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 3"
            ' The manufacturer-value frames follow the same pattern: the Herstellerwerte text, the
            ' generator text and a fixed slot number.
            Frame_Erzeugung_Herstellerwerte_1.Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 1"
            Frame_Erzeugung_Herstellerwerte_2.Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 2"
            Frame_Erzeugung_Herstellerwerte_3.Text = MySprache(My.MySettings.Default.Beschriftung_Herstellerwerte) & " " & MySprache(My.MySettings.Default.Beschriftung_Erzeuger) & " 3"

            'Übersetzung Verteilung allgemein 
            '*********************************************************************************************
            'Label und Eingabefeld
            Label_Verteilung_Berechnungsverfahren.Text = MySprache(My.MySettings.Default.Beschriftung_Berechnungsart)

            Label_Verteilung_Versorgung.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Versorgung)
            Label_Verteilung_Zirkulation.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Zirkulation)
            Label_Verteilung_Verteilung.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Verteilung)
            Label_Verteilung_Installationswand.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_gemeinsame_Installationswand)
            Label_Verteilung_System.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_System)
            Label_Verteilung_Zustand_Rohrleitungen.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Zustand_Rohrleitungen)
            ' The three existing-system labels use separate setting keys V, S and SL, even though
            ' the drop-downs beside them share all 13 item captions.
            Label_Verteilung_Bestand_Verteilsysteme_V.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Verteilsysteme_V)
            Label_Verteilung_Bestand_Verteilsysteme_S.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Verteilsysteme_S)
            Label_Verteilung_Bestand_Verteilsysteme_SL.Text = MySprache(My.MySettings.Default.Beschriftung_Verteilung_Verteilsysteme_SL)

            ' The distribution manufacturer-value labels use the Verlust, Gutschrift and
            ' Hilfsenergie keys. Storage reuses the same three keys further down, so both tabs
            ' show matching wording.
            Label_Verteilung_Herstellerwerte_Verlust.Text = MySprache(My.MySettings.Default.Beschriftung_Verlust)
            Label_Verteilung_Herstellerwerte_Gutschrift.Text = MySprache(My.MySettings.Default.Beschriftung_Gutschrift)
            Label_Verteilung_Herstellerwerte_Hilfsenergie.Text = MySprache(My.MySettings.Default.Beschriftung_Hilfsenergie)

            'Übersetzung Verteilung Detailwerte
            '*********************************************************************************************
            'Zirkulationspumpe
            Label_Zirkulationspumpe.Text = MySprache(My.MySettings.Default.Beschriftung_Zirkulationspumpe)
            ' The pump block has the pump name label and two value labels: mean power consumption
            ' and run time.
            Label_Detailwert_Verteilung_Leistungsaufnahme.Text = MySprache(My.MySettings.Default.Beschriftung_mittlere_Leistungsaufnahme)
            Label_Detailwert_Verteilung_Laufzeit.Text = MySprache(My.MySettings.Default.Beschriftung_Laufzeit)

            'Verteilleitungen
            'Horizontal
            Label_Detailwert_Verteilung_Horizontal_Laenge.Text = MySprache(My.MySettings.Default.Beschriftung_Leitungslaenge)
            ' Each of the three pipe sections gets the same four captions from the same keys:
            ' length, heat-transfer coefficient, mean ambient temperature and heat-loss factor.
            ' Only the surrounding frame shows which section a field belongs to.
            Label_Detailwert_Verteilung_Horizontal_Waermedurchgangskoeffizient.Text = MySprache(My.MySettings.Default.Beschriftung_Waermedurchgangskoeffizient)
            Label_Detailwert_Verteilung_Horizontal_mittl_Umgebungstemperatur.Text = MySprache(My.MySettings.Default.Beschriftung_mittl_Umgebungstemperatur)
            Label_Detailwert_Verteilung_Horizontal_Waermeverlustfaktor.Text = MySprache(My.MySettings.Default.Beschriftung_Waermeverlustfaktor)
            'Strangleitungen
            Label_Detailwert_Verteilung_Strangleitung_Laenge.Text = MySprache(My.MySettings.Default.Beschriftung_Leitungslaenge)
            Label_Detailwert_Verteilung_Strangleitung_Waermedurchgangskoeffizient.Text = MySprache(My.MySettings.Default.Beschriftung_Waermedurchgangskoeffizient)
            Label_Detailwert_Verteilung_Strangleitung_mittl_Umgebungstemperatur.Text = MySprache(My.MySettings.Default.Beschriftung_mittl_Umgebungstemperatur)
            Label_Detailwert_Verteilung_Strangleitung_Waermeverlustfaktor.Text = MySprache(My.MySettings.Default.Beschriftung_Waermeverlustfaktor)
            'Stichleitungen
            Label_Detailwert_Verteilung_Stichleitung_Laenge.Text = MySprache(My.MySettings.Default.Beschriftung_Leitungslaenge)
            Label_Detailwert_Verteilung_Stichleitung_Waermedurchgangskoeffizient.Text = MySprache(My.MySettings.Default.Beschriftung_Waermedurchgangskoeffizient)
            Label_Detailwert_Verteilung_Stichleitung_mittl_Umgebungstemperatur.Text = MySprache(My.MySettings.Default.Beschriftung_mittl_Umgebungstemperatur)
            Label_Detailwert_Verteilung_Stichleitung_Waermeverlustfaktor.Text = MySprache(My.MySettings.Default.Beschriftung_Waermeverlustfaktor)


            'Übersetzung Speicherung allgemein und Detailwerte
            '*********************************************************************************************
            'Label und Eingabefeld
            Label_Speicherung_vorhanden.Text = MySprache(My.MySettings.Default.Beschriftung_Speicherung_vorhanden)
            ' The calculation-method labels on distribution, storage and generation all draw on
            ' Beschriftung_Berechnungsart, matching the shared four-entry option list filled
            ' earlier.
            Label_Speicherung_Berechnungsverfahren.Text = MySprache(My.MySettings.Default.Beschriftung_Berechnungsart)
            Label_Speicherung_Speicherart.Text = MySprache(My.MySettings.Default.Beschriftung_Speicherart)
            Label_Speicherung_Aufstellung.Text = MySprache(My.MySettings.Default.Beschriftung_Aufstellung_Speicher)
            Label_Speicherung_Nachheizung.Text = MySprache(My.MySettings.Default.Beschriftung_Nachheizung)

            Label_Speicherung_Herstellerwerte_Verlust.Text = MySprache(My.MySettings.Default.Beschriftung_Verlust)
            Label_Speicherung_Herstellerwerte_Gutschrift.Text = MySprache(My.MySettings.Default.Beschriftung_Gutschrift)
            Label_Speicherung_Herstellerwerte_Hilfsenergie.Text = MySprache(My.MySettings.Default.Beschriftung_Hilfsenergie)

            ' The storage detail labels cover standby heat loss, main and solar storage content,
            ' and pump rated power consumption.
            Label_Detailwert_Speicherung_Bereitschaftswaermeverlust.Text = MySprache(My.MySettings.Default.Beschriftung_Bereitschaftswaermeverlust)
            Label_Detailwert_Speicherung_Speicherinhalt_Hauptteil.Text = MySprache(My.MySettings.Default.Beschriftung_Speicherinhalt_Hauptteil)
            Label_Detailwert_Speicherung_Speicherinhalt_Solarteil.Text = MySprache(My.MySettings.Default.Beschriftung_Speicherinhalt_Solarteil)
            Label_Detailwert_Speicherung_Nennleistungsaufnahme_Pumpe.Text = MySprache(My.MySettings.Default.Beschriftung_Nennleistungsaufnahme_Pumpe)

            'Übersetzung Erzeugung allgemein
            '*********************************************************************************************
            'Label und Eingabefeld
            Label_Erzeugung_Berechnungsverfahren.Text = MySprache(My.MySettings.Default.Beschriftung_Berechnungsart)

            ' The generator and energy-source labels repeat one caption for slots 1 to 3. The slot
            ' number appears only in the frame headings set earlier.
            Label_Erzeugung_Erzeuger_1.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger)
            Label_Erzeugung_Erzeuger_2.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger)
            Label_Erzeugung_Erzeuger_3.Text = MySprache(My.MySettings.Default.Beschriftung_Erzeuger)

            Label_Erzeugung_Energietraeger_1.Text = MySprache(My.MySettings.Default.Beschriftung_Energietraeger)
            Label_Erzeugung_Energietraeger_2.Text = MySprache(My.MySettings.Default.Beschriftung_Energietraeger)
            Label_Erzeugung_Energietraeger_3.Text = MySprache(My.MySettings.Default.Beschriftung_Energietraeger)

            'Erzeugung Herstellerwerte
            Label_Erzeugung_Herstellerwerte_Deckungsgrad_1.Text = MySprache(My.MySettings.Default.Beschriftung_Deckungsgrad)
            ' Each manufacturer-value caption (Deckungsgrad, Aufwandszahl, Hilfsenergie,
            ' Energietraeger) is assigned three times, once per generator slot, from the same
            ' setting key.
            Label_Erzeugung_Herstellerwerte_Deckungsgrad_2.Text = MySprache(My.MySettings.Default.Beschriftung_Deckungsgrad)
            Label_Erzeugung_Herstellerwerte_Deckungsgrad_3.Text = MySprache(My.MySettings.Default.Beschriftung_Deckungsgrad)

            Label_Erzeugung_Herstellerwerte_Aufwandszahl_1.Text = MySprache(My.MySettings.Default.Beschriftung_Aufwandszahl)
            Label_Erzeugung_Herstellerwerte_Aufwandszahl_2.Text = MySprache(My.MySettings.Default.Beschriftung_Aufwandszahl)
            Label_Erzeugung_Herstellerwerte_Aufwandszahl_3.Text = MySprache(My.MySettings.Default.Beschriftung_Aufwandszahl)

            Label_Erzeugung_Herstellerwerte_Hilfsenergie_1.Text = MySprache(My.MySettings.Default.Beschriftung_Hilfsenergie)
            Label_Erzeugung_Herstellerwerte_Hilfsenergie_2.Text = MySprache(My.MySettings.Default.Beschriftung_Hilfsenergie)
            Label_Erzeugung_Herstellerwerte_Hilfsenergie_3.Text = MySprache(My.MySettings.Default.Beschriftung_Hilfsenergie)

            Label_Erzeugung_Herstellerwerte_Energietraeger_1.Text = MySprache(My.MySettings.Default.Beschriftung_Energietraeger)
            Label_Erzeugung_Herstellerwerte_Energietraeger_2.Text = MySprache(My.MySettings.Default.Beschriftung_Energietraeger)
            Label_Erzeugung_Herstellerwerte_Energietraeger_3.Text = MySprache(My.MySettings.Default.Beschriftung_Energietraeger)

            'Übersetzung Erzeuger Detailwerte
            '*********************************************************************************************
            'Erzeuger 1
            '-----------------
            Label_Detailwert_Erzeuger_Bezeichnung_1.Text = MySprache(My.MySettings.Default.Beschriftung_Bezeichnung)
            ' In this constructor only the generator 1 detail labels are captioned. The list
            ' starts with four boiler values (rated heat output, efficiency, standby loss, power
            ' consumption) and continues with generator efficiency, annual performance factor,
            ' coefficient of performance and reference water temperature.
            Label_Detailwert_Erzeuger_1_Kesselnennwaermeleistung.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Kesselnennwaermeleistung)
            Label_Detailwert_Erzeuger_1_Kesselwirkungsgrad.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Kesselwirkungsgrad)
            Label_Detailwert_Erzeuger_1_Bereitschaftswaermeverlust.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Bereitschaftswaermeverlust)
            Label_Detailwert_Erzeuger_1_Kesselleistungsaufnahme.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Kesselleistungsaufnahme)

            Label_Detailwert_Erzeuger_1_Erzeugerwirkungsgrad.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Erzeugerwirkungsgrad)
            Label_Detailwert_Erzeuger_1_Jahresarbeitszahl.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Jahresarbeitszahl)
            Label_Detailwert_Erzeuger_1_Leistungszahl.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Leistungszahl)
            Label_Detailwert_Erzeuger_1_Bezugswassertemperatur.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Bezugswassertemperatur)

            ' Solaranlagen (Beschriftungen)
            Label_Erzeugung_Detail_2_Bezeichnung.Text = MySprache(My.MySettings.Default.Beschriftung_Bezeichnung)
            ' These solar-plant labels sit beside the Art, Kollektortyp, Neigung and Ausrichtung
            ' drop-downs filled above, and beside the numeric inputs for area, pipe length,
            ' conversion factor, k1, k2, heat capacity and IAM at 50°.
            Label_Erzeugung_Detail_2_Art.Text = MySprache(My.MySettings.Default.Beschriftung_Art_Anlage)
            Label_Erzeugung_Detail_2_Kollektortyp.Text = MySprache(My.MySettings.Default.Beschriftung_Kollektortyp)
            Label_Erzeugung_Detail_2_Neigung.Text = MySprache(My.MySettings.Default.Beschriftung_Neigung)
            Label_Erzeugung_Detail_2_Ausrichtung.Text = MySprache(My.MySettings.Default.Beschriftung_Ausrichtung)
            Label_Erzeugung_Detail_2_Kollektorflaeche.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Kollektorflaeche)
            Label_Erzeugung_Detail_2_Rohrlaenge.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Rohrlaenge)
            Label_Erzeugung_Detail_2_Konversionsfaktor.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Konversionsfaktor)
            Label_Erzeugung_Detail_2_Koeffizient_k1.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Koeffizient_k1)
            Label_Erzeugung_Detail_2_Koeffizient_k2.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Koeffizient_k2)
            Label_Erzeugung_Detail_2_Waermekapazitaet.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Waermekapazitaet)
            Label_Erzeugung_Detail_2_Einstrahlk_IAM_50.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Einstrahlk_IAM_50)

            ' Solaranlagen (Beschriftungen) berechnete Werte für die Anzeige
            Label_Erzeugung_Detail_3_Anteil_Zusatzheizung.Text = MySprache(My.MySettings.Default.Beschriftung_Erz_Anteil_Zusatzheizung)

            'Anteil
            Label_Anteil.Text = MySprache(My.MySettings.Default.Beschriftung_Anteil)


            'Schaltfläche
            Button_Abbrechen.Text = MySprache(My.MySettings.Default.Beschriftung_Abbrechen)
            ' The OK button takes its caption from Beschriftung_Speichern, so its visible wording
            ' comes from the save text and not from an OK text.
            Button_OK.Text = MySprache(My.MySettings.Default.Beschriftung_Speichern)

        Catch ex As Exception
            ' The message box joins the exception message and stack trace with "/", and the
            ' constructor then returns normally. No exception reaches the caller, which receives a
            ' form whose setup stopped at the failing step, with the earlier steps done and the
            ' later ones skipped.
            MsgBox(ex.Message & "/" & ex.StackTrace)
        End Try
    End Sub
End Class
