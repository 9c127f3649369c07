Partial Class Form_Projekt_18599_WB_Drucken_LL
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Obermenu_Vorlage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Kopf_Fusszeile_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu_Vorlage_Deckblatt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Deckblatt_Bauteilnachweis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Inhaltsverzeichnis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Vorbemerkung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Projektdaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Ergebnisse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Auswertung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Strom_P5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Bauteile_Uebersicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Bauteile_Detail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Bauteile_Mindestwaermeschutz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Warmwasser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Heizung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Lueftung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Klima As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_EEWärmG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_SommerlicherWaermeschutz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Bauteilnachweis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Vorlage_Normen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Obermenu_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Deckblatt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Vorbemerkung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Projektdaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Ergebnisse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Auswertung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Strom_P5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_BauteileUebersicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_BauteileDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Bauteile_Mindestwaermeschutz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Warmwasser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Heizung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Lueftung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Export_Klima As System.Windows.Forms.ToolStripMenuItem
End Class
