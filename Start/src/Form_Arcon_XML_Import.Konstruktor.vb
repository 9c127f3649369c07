' Sets up a tabbed import form in two stages. The constructor stores the given file name, applies
' the style from VB_Version.Optik to the form, tab control and group boxes, and sets tab, group
' and button captions through MySprache. The Load handler then resets variables and, when a name
' was given, runs Import_Daten on it. The arrays declared here are sized once, when the form is
' constructed. Exceptions in either stage are shown in a message box instead of being passed to
' the caller.
Imports DLL_18599.Module_Variablen_18599
Imports DLL_18599.Module_Funktionen_18599
Imports DLL_6946.Module_Funktionen_6946
Imports System.Math

Imports DLL_Structure

Partial Public Class Form_Arcon_XML_Import
    Inherits System.Windows.Forms.Form

#Region "Variablen"
    Dim ManuelleBauteilNummer As Integer = 0

    ''' <summary>
    ''' This Single is used as the upper bound of every array below, and VB converts it to Integer.
    ''' With 1000, each array has indexes 0 through 1000, which is 1001 slots. Changing this value
    ''' resizes all of them.
    ''' </summary>
    Dim VB_Importbauteil_Anzahl As Single = 1000
    ''' <summary>
    ''' Wall segments use the same element type as the Wand, Keller and Abseite arrays.
    ''' </summary>
    Dim VB_Importbauteil_Wandsegmente((VB_Importbauteil_Anzahl)) As VarImportWand_Abseite_Keller
    Dim VB_Importbauteil_Bauteil((VB_Importbauteil_Anzahl)) As Class_Structure.VarBauteilaufbauten
    Dim VB_Importbauteil_Zone((VB_Importbauteil_Anzahl)) As VarImportZone
    Dim VB_Importbauteil_Raum((VB_Importbauteil_Anzahl)) As VarImportRaum
    Dim VB_Importbauteil_Wand((VB_Importbauteil_Anzahl)) As VarImportWand_Abseite_Keller
    Dim VB_Importbauteil_Fenster((VB_Importbauteil_Anzahl)) As VarImportFenster_Dachfenster
    Dim VB_Importbauteil_Sohle((VB_Importbauteil_Anzahl)) As VarImportSohle
    Dim VB_Importbauteil_Decke((VB_Importbauteil_Anzahl)) As VarImportDecke
    Dim VB_Importbauteil_Dach((VB_Importbauteil_Anzahl)) As VarImportDach
    Dim VB_Importbauteil_Dachfenster((VB_Importbauteil_Anzahl)) As VarImportFenster_Dachfenster
    Dim VB_Importbauteil_Keller((VB_Importbauteil_Anzahl)) As VarImportWand_Abseite_Keller
    Dim VB_Importbauteil_Abseite((VB_Importbauteil_Anzahl)) As VarImportWand_Abseite_Keller
#End Region

#Region "Startup"
    Public Sub New(ByVal Dateiname As String)
        InitializeComponent()

        ' This is assigned before the Try block, so the name is kept even if styling or captions
        ' fail. The Load handler reads it later.
        VB_Dateiname = Dateiname

        Try
            FormHintergrundFarbe(VB_Version.Optik, Me)
            TabStyle(VB_Version.Optik, Tabcontrol)

            ' Group_Bauteilaufbau, Group_Sohle, Group_Dachfenster, Group_Abseite and Group_Keller
            ' get no style call here, while Group_Sohle_xx does.
            GroupBoxStyle(VB_Version.Optik, Group_Projekt)
            GroupBoxStyle(VB_Version.Optik, Group_Raum)
            GroupBoxStyle(VB_Version.Optik, Group_Wand)
            GroupBoxStyle(VB_Version.Optik, Group_Fenster)
            GroupBoxStyle(VB_Version.Optik, Group_Sohle_xx)
            GroupBoxStyle(VB_Version.Optik, Group_Decke)
            GroupBoxStyle(VB_Version.Optik, Group_Dach)

            'Texte
            Tabcontrol.Tabs("Projekt").Text = MySprache(My.Settings.Beschriftung_Projekt)
            Tabcontrol.Tabs("Bauteilaufbau").Text = MySprache(My.Settings.Beschriftung_Bauteilaufbau)
            Tabcontrol.Tabs("Zone").Text = MySprache(My.Settings.Beschriftung_Zone)
            Tabcontrol.Tabs("Raum").Text = MySprache(My.Settings.Beschriftung_Raum)
            Tabcontrol.Tabs("Wand").Text = MySprache(My.Settings.Beschriftung_Wand)
            Tabcontrol.Tabs("Fenster").Text = MySprache(My.Settings.Beschriftung_Fenster)
            Tabcontrol.Tabs("Sohle").Text = MySprache(My.Settings.Beschriftung_Sohle)
            Tabcontrol.Tabs("Decke").Text = MySprache(My.Settings.Beschriftung_Decke)
            Tabcontrol.Tabs("Dach").Text = MySprache(My.Settings.Beschriftung_Dach)
            Tabcontrol.Tabs("Dachfenster").Text = MySprache(My.Settings.Beschriftung_Dachfenster)
            Tabcontrol.Tabs("Abseite").Text = MySprache(My.Settings.Beschriftung_Abseitenwand)
            Tabcontrol.Tabs("Keller").Text = MySprache(My.Settings.Beschriftung_Kellerbauteil)

            Group_Projekt.Text = MySprache(My.Settings.Beschriftung_Projekt)
            Group_Bauteilaufbau.Text = MySprache(My.Settings.Beschriftung_Bauteilaufbau)
            Group_Raum.Text = MySprache(My.Settings.Beschriftung_Raum)
            Group_Wand.Text = MySprache(My.Settings.Beschriftung_Wand)
            Group_Fenster.Text = MySprache(My.Settings.Beschriftung_Fenster)
            Group_Sohle.Text = MySprache(My.Settings.Beschriftung_Sohle)
            Group_Decke.Text = MySprache(My.Settings.Beschriftung_Decke)
            Group_Dach.Text = MySprache(My.Settings.Beschriftung_Dach)
            Group_Dachfenster.Text = MySprache(My.Settings.Beschriftung_Dachfenster)
            Group_Abseite.Text = MySprache(My.Settings.Beschriftung_Abseitenwand)
            Group_Keller.Text = MySprache(My.Settings.Beschriftung_Kellerbauteil)

            Button_Abbrechen.Text = MySprache(My.Settings.Beschriftung_Abbrechen)
            Button_Import.Text = MySprache(My.Settings.Beschriftung_Import)

            ' The Zone tab is explicitly made visible after the captions are set.
            Tabcontrol.Tabs("Zone").Visible = True

        Catch ex As Exception
            ' The constructor still returns normally after an error, so the form can open with
            ' only part of its styling and captions applied.
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub

    Private Sub Form_Arcon_XML_Import_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The reset runs on every load, before any import, whether or not a file name is set.
            Variablen_Zuruecksetzen()

            ' An empty name skips the import, and the tab control keeps its default selection.
            If VB_Dateiname <> "" Then
                Import_Daten(VB_Dateiname)
                ' This runs only if Import_Daten returns without throwing. Otherwise the catch
                ' below skips the tab switch.
                Tabcontrol.Tabs("Bauteilaufbau").Selected = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message & "-" & ex.StackTrace)
        End Try
    End Sub
#End Region

End Class
