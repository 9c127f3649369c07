''' <summary>
''' A container for one zone's report data. Every field is set in the constructor and can be
''' overwritten through its property without any check, except for the result list, which is filled
''' after construction.
''' </summary>
Public Class Class_Druck_Zonen
    ''' <summary>
    ''' Strings are stored exactly as passed, including Nothing or an empty string. Nothing is
    ''' trimmed or checked.
    ''' </summary>
    Private m_Bezeichnung As String
    ''' <summary>
    ''' Nutzungsprofil_Normal and Nutzungsprofil_WE are two separate strings with no link kept
    ''' between them. Replacing one through its property leaves the other exactly as it was, so a
    ''' caller that changes a profile must set both if both are meant to change.
    ''' </summary>
    Private m_Nutzungsprofil_Normal As String
    Private m_Nutzungsprofil_WE As String
    ''' <summary>
    ''' Raum_Solltemperatur is held as text, not as a number. Whatever the caller formatted comes
    ''' back unchanged: a value passed as "20,5" stays that string, and no unit, rounding or parsing
    ''' is applied in this class.
    ''' </summary>
    Private m_Raum_Solltemperatur As String
    ''' <summary>
    ''' Mindestaussenluftvolumenstrom is also text. Any number formatting, unit suffix or empty
    ''' value chosen by the caller is what later readers of the property receive.
    ''' </summary>
    Private m_Mindestaussenluftvolumenstrom As String
    ''' <summary>
    ''' Waermezufuhr is stored as a string with no numeric counterpart in this class, so there is
    ''' nothing here to keep in step with it.
    ''' </summary>
    Private m_Waermezufuhr As String
    ''' <summary>
    ''' The Bauart text and the Single m_Bauart_Wert come from different constructor parameters and
    ''' have separate properties. Neither is derived from the other, so changing one leaves the
    ''' other at its old value.
    ''' </summary>
    Private m_Bauart As String
    ''' <summary>
    ''' The field, the constructor parameter and the property all use the spelling Konditonierung.
    ''' Named arguments and property access must match it letter for letter, or the call will not
    ''' compile.
    ''' </summary>
    Private m_Konditonierung As String
    ''' <summary>
    ''' Beleuchtung has three independent values: this text, the Boolean m_Beleuchtung_Aktiv and the
    ''' string m_Beleuchtung_WE_Aktiv. Unlike hot water and heating, lighting has a single text
    ''' rather than a five-slot array.
    ''' </summary>
    Private m_Beleuchtung_Text As String
    ''' <summary>
    ''' A VB array bound of 4 gives five slots, 0 to 4. The constructor fills all five, and the
    ''' properties expose each slot singly.
    ''' </summary>
    Private m_Warmwasser_Text(4) As String
    ''' <summary>
    ''' Has the same five-slot shape as m_Warmwasser_Text but is filled from its own five
    ''' parameters. The two arrays share no storage, so writing a hot-water slot cannot alter a
    ''' heating slot at the same index.
    ''' </summary>
    Private m_Heizung_Text(4) As String
    ''' <summary>
    ''' Air handling and climate each keep a single text, not an array. They pair by name with the
    ''' Booleans m_Luftaufbereitung_Aktiv and m_Klima_Aktiv and the strings ending in _WE_Aktiv.
    ''' </summary>
    Private m_Luftaufbereitung_Text As String
    Private m_Klima_Text As String
    ''' <summary>
    ''' The weekend activity values are strings, unlike the Boolean Aktiv flags below. They are
    ''' stored as given and are never turned into a true/false value here.
    ''' </summary>
    Private m_Beleuchtung_WE_Aktiv As String
    ''' <summary>
    ''' There is one weekend string for the whole hot-water group, while the weekday flags in
    ''' m_Warmwasser_Aktiv have five slots. No weekend value is kept per slot.
    ''' </summary>
    Private m_Warmwasser_WE_Aktiv As String
    ''' <summary>
    ''' As with hot water, this is one string for all five heating slots. Its weekday counterpart
    ''' m_Heizung_Aktiv is an array of five Booleans.
    ''' </summary>
    Private m_Heizung_WE_Aktiv As String
    ''' <summary>
    ''' Pairs by name with the Boolean m_Luftaufbereitung_Aktiv. The two are set from unrelated
    ''' parameters, so they can disagree without any error here.
    ''' </summary>
    Private m_Luftaufbereitung_WE_Aktiv As String
    Private m_Klima_WE_Aktiv As String
    ''' <summary>
    ''' The weekday and weekend values for Nachtabschaltung are two independent strings, each set
    ''' once by the constructor and replaceable separately through its own property.
    ''' </summary>
    Private m_Nachtabschaltung As String
    Private m_Nachtabschaltung_WE As String
    ''' <summary>
    ''' Fensterlueftung_Art and Windabschirmungsklasse are texts. The related Boolean
    ''' m_Fassaden_Wind sits among the flags further down and is set by a different parameter.
    ''' </summary>
    Private m_Fensterlueftung_Art As String
    Private m_Windabschirmungsklasse As String
    ''' <summary>
    ''' The text m_Einstufung_der_Dichtheit, the Single m_Einstufung_der_Dichtheit_Wert and the
    ''' Boolean m_Dichtheitspruefung are three separate inputs. The class does not check them
    ''' against one another.
    ''' </summary>
    Private m_Einstufung_der_Dichtheit As String
    ''' <summary>
    ''' The Richtwerte_WW values are split across types: two strings here, m_Nutzungsbezogen_Art
    ''' below, and the Boolean m_Richtwerte_WW_Bezug_Nutzungsbezogen among the flags. Each is stored
    ''' as passed, whatever the flag says.
    ''' </summary>
    Private m_Richtwerte_WW_Nutzung As String
    Private m_Richtwerte_WW_Bezug As String
    Private m_Nutzungsbezogen_Art As String
    ''' <summary>
    ''' The text forms of the average U-values are kept apart from the Single fields and are not
    ''' produced from them here. Changing a number does not update its text.
    ''' </summary>
    Private m_U_Durchschnitt_Opake_Text As String
    ''' <summary>
    ''' Like the opaque text, this is free text kept next to the transparent Singles (zul, vorh and
    ''' Prozent) without being formatted from them.
    ''' </summary>
    Private m_U_Durchschnitt_Transparent_Text As String
    ''' <summary>
    ''' The Lichtband text is the third of the three kinds (Opake, Transparent, Lichtband) that
    ''' appear in every U-value group of this class.
    ''' </summary>
    Private m_U_Durchschnitt_Lichtband_Text As String
    ''' <summary>
    ''' These twelve text fields are four KfW levels (100, 70, 55, 40) for each of the three kinds.
    ''' Every one has its own parameter, field and property, so no level is filled in from another.
    ''' </summary>
    Private m_U_Durchschnitt_KfW_100_Opake_Text As String
    Private m_U_Durchschnitt_KfW_70_Opake_Text As String
    Private m_U_Durchschnitt_KfW_55_Opake_Text As String
    Private m_U_Durchschnitt_KfW_40_Opake_Text As String
    Private m_U_Durchschnitt_KfW_100_Transparent_Text As String
    Private m_U_Durchschnitt_KfW_70_Transparent_Text As String
    Private m_U_Durchschnitt_KfW_55_Transparent_Text As String
    Private m_U_Durchschnitt_KfW_40_Transparent_Text As String
    Private m_U_Durchschnitt_KfW_100_Lichtband_Text As String
    Private m_U_Durchschnitt_KfW_70_Lichtband_Text As String
    Private m_U_Durchschnitt_KfW_55_Lichtband_Text As String
    Private m_U_Durchschnitt_KfW_40_Lichtband_Text As String
    ''' <summary>
    ''' Held as a Single, which stores whole numbers exactly only up to 16,777,216. Beyond that,
    ''' neighbouring zone numbers can compare equal.
    ''' </summary>
    Private m_Zonennummer As Single
    ''' <summary>
    ''' Areas and volumes are Singles with about 7 significant digits. For example, 12345.67 is
    ''' stored as 12345.669921875. No relation between gross, net and usable values is checked.
    ''' </summary>
    Private m_Bruttoflache As Single
    ''' <summary>
    ''' The net and usable areas use the spelling "flaeche" in the field, the parameter and the
    ''' property alike.
    ''' </summary>
    Private m_Nettoflaeche As Single
    Private m_Nutzflaeche As Single
    ''' <summary>
    ''' The gross and net volumes are two separate Singles, each passed in on its own. No volume is
    ''' derived from an area and a height held elsewhere in this class.
    ''' </summary>
    Private m_Bruttovolumen As Single
    Private m_Nettovolumen As Single
    ''' <summary>
    ''' This is the numeric side of Bauart. A caller can pass any Single, including 0 or a negative
    ''' value, and it is returned unchanged.
    ''' </summary>
    Private m_Bauart_Wert As Single
    ''' <summary>
    ''' The four characteristic Singles are stored as given. Geschosse being a Single means a value
    ''' such as 2.5 is kept with its fraction rather than rounded to a whole number.
    ''' </summary>
    Private m_Charakteristische_Laenge As Single
    Private m_Charakteristische_Breite As Single
    Private m_Charakteristische_Hoehe As Single
    Private m_Charakteristische_Geschosse As Single
    ''' <summary>
    ''' Sohlenumfang is stored as passed and is not computed from the characteristic length or width
    ''' in this class.
    ''' </summary>
    Private m_Sohlenumfang As Single
    ''' <summary>
    ''' This is the numeric side of the Dichtheit rating and is independent of the text
    ''' m_Einstufung_der_Dichtheit.
    ''' </summary>
    Private m_Einstufung_der_Dichtheit_Wert As Single
    ''' <summary>
    ''' zul, vorh and Prozent are stored exactly as passed in; none of them is calculated from the
    ''' others in this class. Setting vorh later leaves Prozent at its old value.
    ''' </summary>
    Private m_U_Durchschnitt_Opake_zul As Single
    ''' <summary>
    ''' The opaque triple comes first, then transparent, then Lichtband. The constructor parameters
    ''' follow the same order of zul, vorh and Prozent, so swapping two Singles in a call stores
    ''' them in the wrong fields without any error.
    ''' </summary>
    Private m_U_Durchschnitt_Opake_vorh As Single
    Private m_U_Durchschnitt_Opake_Prozent As Single
    ''' <summary>
    ''' The transparent triple mirrors the opaque one: a limit, a present value and a percentage,
    ''' each copied straight from its parameter.
    ''' </summary>
    Private m_U_Durchschnitt_Transparent_zul As Single
    Private m_U_Durchschnitt_Transparent_vorh As Single
    Private m_U_Durchschnitt_Transparent_Prozent As Single
    ''' <summary>
    ''' The Lichtband triple is the last of the three non-KfW groups. The KfW fields below have no
    ''' vorh value to pair with it.
    ''' </summary>
    Private m_U_Durchschnitt_Lichtband_zul As Single
    Private m_U_Durchschnitt_Lichtband_vorh As Single
    Private m_U_Durchschnitt_Lichtband_Prozent As Single
    ''' <summary>
    ''' The KfW levels carry only a limit and a percentage. There is no KfW-specific vorh field, and
    ''' every value is taken as passed in.
    ''' </summary>
    Private m_U_Durchschnitt_KfW_100_Opake_zul As Single
    ''' <summary>
    ''' There are twelve zul/Prozent pairs in all, ordered by kind (Opake, Transparent, Lichtband)
    ''' and within each kind by level 100, 70, 55, 40. The constructor parameters use exactly this
    ''' order.
    ''' </summary>
    Private m_U_Durchschnitt_KfW_100_Opake_Prozent As Single
    Private m_U_Durchschnitt_KfW_70_Opake_zul As Single
    Private m_U_Durchschnitt_KfW_70_Opake_Prozent As Single
    Private m_U_Durchschnitt_KfW_55_Opake_zul As Single
    Private m_U_Durchschnitt_KfW_55_Opake_Prozent As Single
    Private m_U_Durchschnitt_KfW_40_Opake_zul As Single
    Private m_U_Durchschnitt_KfW_40_Opake_Prozent As Single
    ''' <summary>
    ''' The transparent KfW pairs carry only a limit and a percentage. The present value they would
    ''' be compared with is not stored per level, only once in m_U_Durchschnitt_Transparent_vorh.
    ''' </summary>
    Private m_U_Durchschnitt_KfW_100_Transparent_zul As Single
    Private m_U_Durchschnitt_KfW_100_Transparent_Prozent As Single
    Private m_U_Durchschnitt_KfW_70_Transparent_zul As Single
    Private m_U_Durchschnitt_KfW_70_Transparent_Prozent As Single
    Private m_U_Durchschnitt_KfW_55_Transparent_zul As Single
    Private m_U_Durchschnitt_KfW_55_Transparent_Prozent As Single
    Private m_U_Durchschnitt_KfW_40_Transparent_zul As Single
    Private m_U_Durchschnitt_KfW_40_Transparent_Prozent As Single
    ''' <summary>
    ''' The Lichtband KfW pairs are the last Singles before the Boolean block, matching where their
    ''' parameters sit in the constructor signature.
    ''' </summary>
    Private m_U_Durchschnitt_KfW_100_Lichtband_zul As Single
    Private m_U_Durchschnitt_KfW_100_Lichtband_Prozent As Single
    Private m_U_Durchschnitt_KfW_70_Lichtband_zul As Single
    Private m_U_Durchschnitt_KfW_70_Lichtband_Prozent As Single
    Private m_U_Durchschnitt_KfW_55_Lichtband_zul As Single
    Private m_U_Durchschnitt_KfW_55_Lichtband_Prozent As Single
    Private m_U_Durchschnitt_KfW_40_Lichtband_zul As Single
    Private m_U_Durchschnitt_KfW_40_Lichtband_Prozent As Single
    ''' <summary>
    ''' Flags are stored as passed. Unset array slots would default to False, but the constructor
    ''' sets all five slots of each array.
    ''' </summary>
    Private m_Flaeche_Volumen_durch_Raum As Boolean
    ''' <summary>
    ''' These two Booleans are stored as given. Nothing in this class uses them to choose between
    ''' the stored area and volume values or the characteristic dimensions.
    ''' </summary>
    Private m_Charakteristisch_ueber_Gebaeude As Boolean
    ''' <summary>
    ''' The lighting flag is a single Boolean. Hot water and heating use arrays of five flags
    ''' instead.
    ''' </summary>
    Private m_Beleuchtung_Aktiv As Boolean
    ''' <summary>
    ''' Filled at the same slot positions as m_Warmwasser_Text by the constructor, so slot N of the
    ''' text array and slot N of this flag array arrive together.
    ''' </summary>
    Private m_Warmwasser_Aktiv(4) As Boolean
    ''' <summary>
    ''' Five slots, 0 to 4, filled at the same positions as m_Heizung_Text.
    ''' </summary>
    Private m_Heizung_Aktiv(4) As Boolean
    ''' <summary>
    ''' Air-handling and climate flags are single Booleans that pair by name with their single texts
    ''' and their weekend strings.
    ''' </summary>
    Private m_Luftaufbereitung_Aktiv As Boolean
    Private m_Klima_Aktiv As Boolean
    ''' <summary>
    ''' This flag is separate from the strings m_Windabschirmungsklasse and m_Fensterlueftung_Art.
    ''' It is set only from its own constructor argument or its property.
    ''' </summary>
    Private m_Fassaden_Wind As Boolean
    ''' <summary>
    ''' This flag is independent of the Dichtheit text and value fields. A False here does not clear
    ''' them.
    ''' </summary>
    Private m_Dichtheitspruefung As Boolean
    ''' <summary>
    ''' This flag is stored alongside the strings m_Richtwerte_WW_Bezug and m_Nutzungsbezogen_Art,
    ''' but it does not decide which of them is kept. Both strings are stored whatever it says.
    ''' </summary>
    Private m_Richtwerte_WW_Bezug_Nutzungsbezogen As Boolean
    ''' <summary>
    ''' Created with the object, so ListeErgebnisse returns an empty list rather than Nothing until
    ''' the setter replaces it.
    ''' </summary>
    Private m_Liste_Ergebnisse As New List(Of Class_Druck_Ergebnisse_Zone)


    ''' <summary>
    ''' Every value is positional, in blocks by type: strings first, then Singles, then Booleans.
    ''' Swapping two neighbours of the same type still compiles and silently lands in the wrong
    ''' field, so named arguments are the safer way to call this. The result list is not a
    ''' parameter; it starts empty and is filled through ListeErgebnisse afterwards.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String,
                   ByVal Nutzungsprofil_Normal As String,
                   ByVal Nutzungsprofil_WE As String,
                   ByVal Raum_Solltemperatur As String,
                   ByVal Mindestaussenluftvolumenstrom As String,
                   ByVal Waermezufuhr As String,
                   ByVal Bauart As String,
                   ByVal Konditonierung As String,
                   ByVal Beleuchtung_Text As String,
                   ByVal Warmwasser_Text_0 As String,
                   ByVal Warmwasser_Text_1 As String,
                   ByVal Warmwasser_Text_2 As String,
                   ByVal Warmwasser_Text_3 As String,
                   ByVal Warmwasser_Text_4 As String,
                   ByVal Heizung_Text_0 As String,
                   ByVal Heizung_Text_1 As String,
                   ByVal Heizung_Text_2 As String,
                   ByVal Heizung_Text_3 As String,
                   ByVal Heizung_Text_4 As String,
                   ByVal Luftaufbereitung_Text As String,
                   ByVal Klima_Text As String,
                   ByVal Beleuchtung_WE_Aktiv As String,
                   ByVal Warmwasser_WE_Aktiv As String,
                   ByVal Heizung_WE_Aktiv As String,
                   ByVal Luftaufbereitung_WE_Aktiv As String,
                   ByVal Klima_WE_Aktiv As String,
                   ByVal Nachtabschaltung As String,
                   ByVal Nachtabschaltung_WE As String,
                   ByVal Fensterlueftung_Art As String,
                   ByVal Windabschirmungsklasse As String,
                   ByVal Einstufung_der_Dichtheit As String,
                   ByVal Richtwerte_WW_Nutzung As String,
                   ByVal Richtwerte_WW_Bezug As String,
                   ByVal Nutzungsbezogen_Art As String,
                   ByVal U_Durchschnitt_Opake_Text As String,
                   ByVal U_Durchschnitt_Transparent_Text As String,
                   ByVal U_Durchschnitt_Lichtband_Text As String,
                   ByVal U_Durchschnitt_KfW_100_Opake_Text As String,
                   ByVal U_Durchschnitt_KfW_70_Opake_Text As String,
                   ByVal U_Durchschnitt_KfW_55_Opake_Text As String,
                   ByVal U_Durchschnitt_KfW_40_Opake_Text As String,
                   ByVal U_Durchschnitt_KfW_100_Transparent_Text As String,
                   ByVal U_Durchschnitt_KfW_70_Transparent_Text As String,
                   ByVal U_Durchschnitt_KfW_55_Transparent_Text As String,
                   ByVal U_Durchschnitt_KfW_40_Transparent_Text As String,
                   ByVal U_Durchschnitt_KfW_100_Lichtband_Text As String,
                   ByVal U_Durchschnitt_KfW_70_Lichtband_Text As String,
                   ByVal U_Durchschnitt_KfW_55_Lichtband_Text As String,
                   ByVal U_Durchschnitt_KfW_40_Lichtband_Text As String,
                   ByVal Zonennummer As Single,
                   ByVal Bruttoflache As Single,
                   ByVal Nettoflaeche As Single,
                   ByVal Nutzflaeche As Single,
                   ByVal Bruttovolumen As Single,
                   ByVal Nettovolumen As Single,
                   ByVal Bauart_Wert As Single,
                   ByVal Charakteristische_Laenge As Single,
                   ByVal Charakteristische_Breite As Single,
                   ByVal Charakteristische_Hoehe As Single,
                   ByVal Charakteristische_Geschosse As Single,
                   ByVal Sohlenumfang As Single,
                   ByVal Einstufung_der_Dichtheit_Wert As Single,
                   ByVal U_Durchschnitt_Opake_zul As Single,
                   ByVal U_Durchschnitt_Opake_vorh As Single,
                   ByVal U_Durchschnitt_Opake_Prozent As Single,
                   ByVal U_Durchschnitt_Transparent_zul As Single,
                   ByVal U_Durchschnitt_Transparent_vorh As Single,
                   ByVal U_Durchschnitt_Transparent_Prozent As Single,
                   ByVal U_Durchschnitt_Lichtband_zul As Single,
                   ByVal U_Durchschnitt_Lichtband_vorh As Single,
                   ByVal U_Durchschnitt_Lichtband_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_100_Opake_zul As Single,
                   ByVal U_Durchschnitt_KfW_100_Opake_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_70_Opake_zul As Single,
                   ByVal U_Durchschnitt_KfW_70_Opake_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_55_Opake_zul As Single,
                   ByVal U_Durchschnitt_KfW_55_Opake_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_40_Opake_zul As Single,
                   ByVal U_Durchschnitt_KfW_40_Opake_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_100_Transparent_zul As Single,
                   ByVal U_Durchschnitt_KfW_100_Transparent_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_70_Transparent_zul As Single,
                   ByVal U_Durchschnitt_KfW_70_Transparent_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_55_Transparent_zul As Single,
                   ByVal U_Durchschnitt_KfW_55_Transparent_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_40_Transparent_zul As Single,
                   ByVal U_Durchschnitt_KfW_40_Transparent_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_100_Lichtband_zul As Single,
                   ByVal U_Durchschnitt_KfW_100_Lichtband_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_70_Lichtband_zul As Single,
                   ByVal U_Durchschnitt_KfW_70_Lichtband_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_55_Lichtband_zul As Single,
                   ByVal U_Durchschnitt_KfW_55_Lichtband_Prozent As Single,
                   ByVal U_Durchschnitt_KfW_40_Lichtband_zul As Single,
                   ByVal U_Durchschnitt_KfW_40_Lichtband_Prozent As Single,
                   ByVal Flaeche_Volumen_durch_Raum As Boolean,
                   ByVal Charakteristisch_ueber_Gebaeude As Boolean,
                   ByVal Beleuchtung_Aktiv As Boolean,
                   ByVal Warmwasser_Aktiv_0 As Boolean,
                   ByVal Warmwasser_Aktiv_1 As Boolean,
                   ByVal Warmwasser_Aktiv_2 As Boolean,
                   ByVal Warmwasser_Aktiv_3 As Boolean,
                   ByVal Warmwasser_Aktiv_4 As Boolean,
                   ByVal Heizung_Aktiv_0 As Boolean,
                   ByVal Heizung_Aktiv_1 As Boolean,
                   ByVal Heizung_Aktiv_2 As Boolean,
                   ByVal Heizung_Aktiv_3 As Boolean,
                   ByVal Heizung_Aktiv_4 As Boolean,
                   ByVal Luftaufbereitung_Aktiv As Boolean,
                   ByVal Klima_Aktiv As Boolean,
                   ByVal Fassaden_Wind As Boolean,
                   ByVal Dichtheitspruefung As Boolean,
                   ByVal Richtwerte_WW_Bezug_Nutzungsbezogen As Boolean)
        ' The constructor body is pure assignment in declaration order. Strings are immutable in
        ' .NET, so keeping the caller's reference means later changes to the caller's variable
        ' cannot alter these fields.
        m_Bezeichnung = Bezeichnung
        m_Nutzungsprofil_Normal = Nutzungsprofil_Normal
        m_Nutzungsprofil_WE = Nutzungsprofil_WE
        m_Raum_Solltemperatur = Raum_Solltemperatur
        m_Mindestaussenluftvolumenstrom = Mindestaussenluftvolumenstrom
        m_Waermezufuhr = Waermezufuhr
        m_Bauart = Bauart
        m_Konditonierung = Konditonierung
        m_Beleuchtung_Text = Beleuchtung_Text
        ' The slot number equals the parameter suffix here, while the matching properties are
        ' numbered one higher, except for slot 0, which has no suffix.
        m_Warmwasser_Text(0) = Warmwasser_Text_0
        m_Warmwasser_Text(1) = Warmwasser_Text_1
        m_Warmwasser_Text(2) = Warmwasser_Text_2
        m_Warmwasser_Text(3) = Warmwasser_Text_3
        m_Warmwasser_Text(4) = Warmwasser_Text_4
        ' The heating slots are filled the same way into their own array, slot 0 from
        ' Heizung_Text_0 through slot 4 from Heizung_Text_4.
        m_Heizung_Text(0) = Heizung_Text_0
        m_Heizung_Text(1) = Heizung_Text_1
        m_Heizung_Text(2) = Heizung_Text_2
        m_Heizung_Text(3) = Heizung_Text_3
        m_Heizung_Text(4) = Heizung_Text_4
        ' After the two arrays the string assignments return to single fields, still in the same
        ' order as the parameter list.
        m_Luftaufbereitung_Text = Luftaufbereitung_Text
        m_Klima_Text = Klima_Text
        ' The five weekend strings are copied as they are. Whether a caller passed "Ja", "True" or
        ' an empty string, that exact text is what the property later returns.
        m_Beleuchtung_WE_Aktiv = Beleuchtung_WE_Aktiv
        m_Warmwasser_WE_Aktiv = Warmwasser_WE_Aktiv
        m_Heizung_WE_Aktiv = Heizung_WE_Aktiv
        m_Luftaufbereitung_WE_Aktiv = Luftaufbereitung_WE_Aktiv
        m_Klima_WE_Aktiv = Klima_WE_Aktiv
        m_Nachtabschaltung = Nachtabschaltung
        m_Nachtabschaltung_WE = Nachtabschaltung_WE
        m_Fensterlueftung_Art = Fensterlueftung_Art
        m_Windabschirmungsklasse = Windabschirmungsklasse
        m_Einstufung_der_Dichtheit = Einstufung_der_Dichtheit
        m_Richtwerte_WW_Nutzung = Richtwerte_WW_Nutzung
        m_Richtwerte_WW_Bezug = Richtwerte_WW_Bezug
        m_Nutzungsbezogen_Art = Nutzungsbezogen_Art
        ' The U-value texts are stored here, and their numeric counterparts are assigned
        ' separately later in the constructor. No text is built from a number at this point.
        m_U_Durchschnitt_Opake_Text = U_Durchschnitt_Opake_Text
        m_U_Durchschnitt_Transparent_Text = U_Durchschnitt_Transparent_Text
        m_U_Durchschnitt_Lichtband_Text = U_Durchschnitt_Lichtband_Text
        m_U_Durchschnitt_KfW_100_Opake_Text = U_Durchschnitt_KfW_100_Opake_Text
        m_U_Durchschnitt_KfW_70_Opake_Text = U_Durchschnitt_KfW_70_Opake_Text
        m_U_Durchschnitt_KfW_55_Opake_Text = U_Durchschnitt_KfW_55_Opake_Text
        m_U_Durchschnitt_KfW_40_Opake_Text = U_Durchschnitt_KfW_40_Opake_Text
        m_U_Durchschnitt_KfW_100_Transparent_Text = U_Durchschnitt_KfW_100_Transparent_Text
        m_U_Durchschnitt_KfW_70_Transparent_Text = U_Durchschnitt_KfW_70_Transparent_Text
        m_U_Durchschnitt_KfW_55_Transparent_Text = U_Durchschnitt_KfW_55_Transparent_Text
        m_U_Durchschnitt_KfW_40_Transparent_Text = U_Durchschnitt_KfW_40_Transparent_Text
        m_U_Durchschnitt_KfW_100_Lichtband_Text = U_Durchschnitt_KfW_100_Lichtband_Text
        m_U_Durchschnitt_KfW_70_Lichtband_Text = U_Durchschnitt_KfW_70_Lichtband_Text
        m_U_Durchschnitt_KfW_55_Lichtband_Text = U_Durchschnitt_KfW_55_Lichtband_Text
        m_U_Durchschnitt_KfW_40_Lichtband_Text = U_Durchschnitt_KfW_40_Lichtband_Text
        ' Single assignments begin here. A whole number passed as Zonennummer, for example 3, is
        ' widened to 3.0 by the call and stored as that Single.
        m_Zonennummer = Zonennummer
        m_Bruttoflache = Bruttoflache
        m_Nettoflaeche = Nettoflaeche
        m_Nutzflaeche = Nutzflaeche
        m_Bruttovolumen = Bruttovolumen
        m_Nettovolumen = Nettovolumen
        m_Bauart_Wert = Bauart_Wert
        m_Charakteristische_Laenge = Charakteristische_Laenge
        m_Charakteristische_Breite = Charakteristische_Breite
        m_Charakteristische_Hoehe = Charakteristische_Hoehe
        m_Charakteristische_Geschosse = Charakteristische_Geschosse
        m_Sohlenumfang = Sohlenumfang
        m_Einstufung_der_Dichtheit_Wert = Einstufung_der_Dichtheit_Wert
        ' The non-KfW U-values arrive as triples of zul, vorh and Prozent. With zul 0.35, vorh
        ' 0.28 and Prozent 80, the three fields end up holding exactly 0.35, 0.28 and 80, nearest
        ' Single values included.
        m_U_Durchschnitt_Opake_zul = U_Durchschnitt_Opake_zul
        m_U_Durchschnitt_Opake_vorh = U_Durchschnitt_Opake_vorh
        m_U_Durchschnitt_Opake_Prozent = U_Durchschnitt_Opake_Prozent
        m_U_Durchschnitt_Transparent_zul = U_Durchschnitt_Transparent_zul
        m_U_Durchschnitt_Transparent_vorh = U_Durchschnitt_Transparent_vorh
        m_U_Durchschnitt_Transparent_Prozent = U_Durchschnitt_Transparent_Prozent
        m_U_Durchschnitt_Lichtband_zul = U_Durchschnitt_Lichtband_zul
        m_U_Durchschnitt_Lichtband_vorh = U_Durchschnitt_Lichtband_vorh
        m_U_Durchschnitt_Lichtband_Prozent = U_Durchschnitt_Lichtband_Prozent
        ' The KfW values are assigned in pairs, a limit and then a percentage, level by level from
        ' 100 down to 40 for each kind. This matches the field and parameter order.
        m_U_Durchschnitt_KfW_100_Opake_zul = U_Durchschnitt_KfW_100_Opake_zul
        m_U_Durchschnitt_KfW_100_Opake_Prozent = U_Durchschnitt_KfW_100_Opake_Prozent
        m_U_Durchschnitt_KfW_70_Opake_zul = U_Durchschnitt_KfW_70_Opake_zul
        m_U_Durchschnitt_KfW_70_Opake_Prozent = U_Durchschnitt_KfW_70_Opake_Prozent
        m_U_Durchschnitt_KfW_55_Opake_zul = U_Durchschnitt_KfW_55_Opake_zul
        m_U_Durchschnitt_KfW_55_Opake_Prozent = U_Durchschnitt_KfW_55_Opake_Prozent
        m_U_Durchschnitt_KfW_40_Opake_zul = U_Durchschnitt_KfW_40_Opake_zul
        m_U_Durchschnitt_KfW_40_Opake_Prozent = U_Durchschnitt_KfW_40_Opake_Prozent
        m_U_Durchschnitt_KfW_100_Transparent_zul = U_Durchschnitt_KfW_100_Transparent_zul
        m_U_Durchschnitt_KfW_100_Transparent_Prozent = U_Durchschnitt_KfW_100_Transparent_Prozent
        m_U_Durchschnitt_KfW_70_Transparent_zul = U_Durchschnitt_KfW_70_Transparent_zul
        m_U_Durchschnitt_KfW_70_Transparent_Prozent = U_Durchschnitt_KfW_70_Transparent_Prozent
        m_U_Durchschnitt_KfW_55_Transparent_zul = U_Durchschnitt_KfW_55_Transparent_zul
        m_U_Durchschnitt_KfW_55_Transparent_Prozent = U_Durchschnitt_KfW_55_Transparent_Prozent
        m_U_Durchschnitt_KfW_40_Transparent_zul = U_Durchschnitt_KfW_40_Transparent_zul
        m_U_Durchschnitt_KfW_40_Transparent_Prozent = U_Durchschnitt_KfW_40_Transparent_Prozent
        m_U_Durchschnitt_KfW_100_Lichtband_zul = U_Durchschnitt_KfW_100_Lichtband_zul
        m_U_Durchschnitt_KfW_100_Lichtband_Prozent = U_Durchschnitt_KfW_100_Lichtband_Prozent
        m_U_Durchschnitt_KfW_70_Lichtband_zul = U_Durchschnitt_KfW_70_Lichtband_zul
        m_U_Durchschnitt_KfW_70_Lichtband_Prozent = U_Durchschnitt_KfW_70_Lichtband_Prozent
        m_U_Durchschnitt_KfW_55_Lichtband_zul = U_Durchschnitt_KfW_55_Lichtband_zul
        m_U_Durchschnitt_KfW_55_Lichtband_Prozent = U_Durchschnitt_KfW_55_Lichtband_Prozent
        m_U_Durchschnitt_KfW_40_Lichtband_zul = U_Durchschnitt_KfW_40_Lichtband_zul
        m_U_Durchschnitt_KfW_40_Lichtband_Prozent = U_Durchschnitt_KfW_40_Lichtband_Prozent
        ' The Boolean block starts here. Its order follows the parameter list, so a call that
        ' swaps two neighbouring flags compiles and sets the wrong fields.
        m_Flaeche_Volumen_durch_Raum = Flaeche_Volumen_durch_Raum
        m_Charakteristisch_ueber_Gebaeude = Charakteristisch_ueber_Gebaeude
        m_Beleuchtung_Aktiv = Beleuchtung_Aktiv
        ' The slot number equals the parameter suffix, as for the texts above.
        m_Warmwasser_Aktiv(0) = Warmwasser_Aktiv_0
        m_Warmwasser_Aktiv(1) = Warmwasser_Aktiv_1
        m_Warmwasser_Aktiv(2) = Warmwasser_Aktiv_2
        m_Warmwasser_Aktiv(3) = Warmwasser_Aktiv_3
        m_Warmwasser_Aktiv(4) = Warmwasser_Aktiv_4
        ' The heating flags fill slots 0 to 4 in parameter order, at the same positions as the
        ' heating texts.
        m_Heizung_Aktiv(0) = Heizung_Aktiv_0
        m_Heizung_Aktiv(1) = Heizung_Aktiv_1
        m_Heizung_Aktiv(2) = Heizung_Aktiv_2
        m_Heizung_Aktiv(3) = Heizung_Aktiv_3
        m_Heizung_Aktiv(4) = Heizung_Aktiv_4
        m_Luftaufbereitung_Aktiv = Luftaufbereitung_Aktiv
        m_Klima_Aktiv = Klima_Aktiv
        m_Fassaden_Wind = Fassaden_Wind
        m_Dichtheitspruefung = Dichtheitspruefung
        ' This is the last assignment. m_Liste_Ergebnisse is not touched in the constructor, so it
        ' still holds the list created by its field initializer, which runs before this body.
        m_Richtwerte_WW_Bezug_Nutzungsbezogen = Richtwerte_WW_Bezug_Nutzungsbezogen
    End Sub

    ''' <summary>
    ''' Every property setter stores the value unchanged and raises no change notification. Anything
    ''' already printed from the old value is not refreshed.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this property changes only the weekday profile. Nutzungsprofil_WE keeps whatever
    ''' value it already had.
    ''' </summary>
    Public Property Nutzungsprofil_Normal() As String
        Get
            Return m_Nutzungsprofil_Normal
        End Get
        Set(ByVal value As String)
            m_Nutzungsprofil_Normal = value
        End Set
    End Property

    Public Property Nutzungsprofil_WE() As String
        Get
            Return m_Nutzungsprofil_WE
        End Get
        Set(ByVal value As String)
            m_Nutzungsprofil_WE = value
        End Set
    End Property

    ''' <summary>
    ''' A string property: assigning a value such as "21 °C" stores that text as it is, with no
    ''' numeric conversion.
    ''' </summary>
    Public Property Raum_Solltemperatur() As String
        Get
            Return m_Raum_Solltemperatur
        End Get
        Set(ByVal value As String)
            m_Raum_Solltemperatur = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any string, including Nothing, and returns it unchanged on the next read.
    ''' </summary>
    Public Property Mindestaussenluftvolumenstrom() As String
        Get
            Return m_Mindestaussenluftvolumenstrom
        End Get
        Set(ByVal value As String)
            m_Mindestaussenluftvolumenstrom = value
        End Set
    End Property

    Public Property Waermezufuhr() As String
        Get
            Return m_Waermezufuhr
        End Get
        Set(ByVal value As String)
            m_Waermezufuhr = value
        End Set
    End Property


    ''' <summary>
    ''' Changing this text does not update Bauart_Wert, and setting Bauart_Wert does not update this
    ''' text.
    ''' </summary>
    Public Property Bauart() As String
        Get
            Return m_Bauart
        End Get
        Set(ByVal value As String)
            m_Bauart = value
        End Set
    End Property

    ''' <summary>
    ''' This property name matches the constructor parameter's spelling, so code that sets the value
    ''' by name at construction and code that reads it later use the same identifier.
    ''' </summary>
    Public Property Konditonierung() As String
        Get
            Return m_Konditonierung
        End Get
        Set(ByVal value As String)
            m_Konditonierung = value
        End Set
    End Property


    ''' <summary>
    ''' This is the only lighting text. It does not depend on Beleuchtung_Aktiv, so a text can be
    ''' kept while the flag is False.
    ''' </summary>
    Public Property Beleuchtung_Text() As String
        Get
            Return m_Beleuchtung_Text
        End Get
        Set(ByVal value As String)
            m_Beleuchtung_Text = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 0 has no suffix, and each numbered property reads the slot one below its number:
    ''' Warmwasser_Text_2 is slot 1 and Warmwasser_Text_5 is slot 4. The constructor names its
    ''' parameters by slot instead (_0 to _4), so the argument Warmwasser_Text_2 is read back
    ''' through Warmwasser_Text_3.
    ''' </summary>
    Public Property Warmwasser_Text() As String
        Get
            Return m_Warmwasser_Text(0)
        End Get
        Set(ByVal value As String)
            m_Warmwasser_Text(0) = value
        End Set
    End Property

    Public Property Warmwasser_Text_2() As String
        Get
            ' Reads slot 1, which the constructor filled from Warmwasser_Text_1. Writing here
            ' replaces that same slot.
            Return m_Warmwasser_Text(1)
        End Get
        Set(ByVal value As String)
            m_Warmwasser_Text(1) = value
        End Set
    End Property

    Public Property Warmwasser_Text_3() As String
        Get
            Return m_Warmwasser_Text(2)
        End Get
        Set(ByVal value As String)
            m_Warmwasser_Text(2) = value
        End Set
    End Property

    Public Property Warmwasser_Text_4() As String
        Get
            Return m_Warmwasser_Text(3)
        End Get
        Set(ByVal value As String)
            m_Warmwasser_Text(3) = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last hot-water slot, index 4. There is no Warmwasser_Text_1 property: the
    ''' sequence is Warmwasser_Text, then _2 through _5.
    ''' </summary>
    Public Property Warmwasser_Text_5() As String
        Get
            Return m_Warmwasser_Text(4)
        End Get
        Set(ByVal value As String)
            m_Warmwasser_Text(4) = value
        End Set
    End Property

    ''' <summary>
    ''' Same offset as the hot-water texts: Heizung_Text is slot 0 and Heizung_Text_N is slot N-1.
    ''' The constructor argument Heizung_Text_3 therefore comes back through Heizung_Text_4.
    ''' </summary>
    Public Property Heizung_Text() As String
        Get
            Return m_Heizung_Text(0)
        End Get
        Set(ByVal value As String)
            m_Heizung_Text(0) = value
        End Set
    End Property

    Public Property Heizung_Text_2() As String
        Get
            ' Reads slot 1, which holds the constructor argument Heizung_Text_1.
            Return m_Heizung_Text(1)
        End Get
        Set(ByVal value As String)
            m_Heizung_Text(1) = value
        End Set
    End Property

    Public Property Heizung_Text_3() As String
        Get
            Return m_Heizung_Text(2)
        End Get
        Set(ByVal value As String)
            m_Heizung_Text(2) = value
        End Set
    End Property

    Public Property Heizung_Text_4() As String
        Get
            Return m_Heizung_Text(3)
        End Get
        Set(ByVal value As String)
            m_Heizung_Text(3) = value
        End Set
    End Property

    ''' <summary>
    ''' Index 4 is the last heating slot, the one filled from Heizung_Text_4. Heizung_Text_5 is the
    ''' highest suffix this class offers.
    ''' </summary>
    Public Property Heizung_Text_5() As String
        Get
            Return m_Heizung_Text(4)
        End Get
        Set(ByVal value As String)
            m_Heizung_Text(4) = value
        End Set
    End Property
    ''' <summary>
    ''' A single text with no slot index. It pairs by name with Luftaufbereitung_Aktiv and
    ''' Luftaufbereitung_WE_Aktiv, which are set independently.
    ''' </summary>
    Public Property Luftaufbereitung_Text() As String
        Get
            Return m_Luftaufbereitung_Text
        End Get
        Set(ByVal value As String)
            m_Luftaufbereitung_Text = value
        End Set
    End Property

    Public Property Klima_Text() As String
        Get
            Return m_Klima_Text
        End Get
        Set(ByVal value As String)
            m_Klima_Text = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a string, not a Boolean. A caller that wants a true/false answer has to interpret
    ''' the stored text itself.
    ''' </summary>
    Public Property Beleuchtung_WE_Aktiv() As String
        Get
            Return m_Beleuchtung_WE_Aktiv
        End Get
        Set(ByVal value As String)
            m_Beleuchtung_WE_Aktiv = value
        End Set
    End Property

    ''' <summary>
    ''' Applies to the hot-water group as a whole. There is no separate weekend value for the slots
    ''' behind Warmwasser_Text_2 to Warmwasser_Text_5.
    ''' </summary>
    Public Property Warmwasser_WE_Aktiv() As String
        Get
            Return m_Warmwasser_WE_Aktiv
        End Get
        Set(ByVal value As String)
            m_Warmwasser_WE_Aktiv = value
        End Set
    End Property

    Public Property Heizung_WE_Aktiv() As String
        Get
            Return m_Heizung_WE_Aktiv
        End Get
        Set(ByVal value As String)
            m_Heizung_WE_Aktiv = value
        End Set
    End Property

    Public Property Luftaufbereitung_WE_Aktiv() As String
        Get
            Return m_Luftaufbereitung_WE_Aktiv
        End Get
        Set(ByVal value As String)
            m_Luftaufbereitung_WE_Aktiv = value
        End Set
    End Property


    Public Property Klima_WE_Aktiv() As String
        Get
            Return m_Klima_WE_Aktiv
        End Get
        Set(ByVal value As String)
            m_Klima_WE_Aktiv = value
        End Set
    End Property

    ''' <summary>
    ''' The weekday value only. Nachtabschaltung_WE below is independent and is not copied from this
    ''' one.
    ''' </summary>
    Public Property Nachtabschaltung() As String
        Get
            Return m_Nachtabschaltung
        End Get
        Set(ByVal value As String)
            m_Nachtabschaltung = value
        End Set
    End Property

    Public Property Nachtabschaltung_WE() As String
        Get
            Return m_Nachtabschaltung_WE
        End Get
        Set(ByVal value As String)
            m_Nachtabschaltung_WE = value
        End Set
    End Property

    ''' <summary>
    ''' Free text for the window ventilation type. The Boolean Fassaden_Wind is read and written
    ''' through its own property.
    ''' </summary>
    Public Property Fensterlueftung_Art() As String
        Get
            Return m_Fensterlueftung_Art
        End Get
        Set(ByVal value As String)
            m_Fensterlueftung_Art = value
        End Set
    End Property

    Public Property Windabschirmungsklasse() As String
        Get
            Return m_Windabschirmungsklasse
        End Get
        Set(ByVal value As String)
            m_Windabschirmungsklasse = value
        End Set
    End Property

    ''' <summary>
    ''' Text form of the Dichtheit rating. Einstufung_der_Dichtheit_Wert holds the Single form and
    ''' is not updated by this setter.
    ''' </summary>
    Public Property Einstufung_der_Dichtheit() As String
        Get
            Return m_Einstufung_der_Dichtheit
        End Get
        Set(ByVal value As String)
            m_Einstufung_der_Dichtheit = value
        End Set
    End Property

    Public Property Richtwerte_WW_Nutzung() As String
        Get
            Return m_Richtwerte_WW_Nutzung
        End Get
        Set(ByVal value As String)
            m_Richtwerte_WW_Nutzung = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given even when Richtwerte_WW_Bezug_Nutzungsbezogen is False. The flag does not
    ''' clear or hide this text.
    ''' </summary>
    Public Property Richtwerte_WW_Bezug() As String
        Get
            Return m_Richtwerte_WW_Bezug
        End Get
        Set(ByVal value As String)
            m_Richtwerte_WW_Bezug = value
        End Set
    End Property

    ''' <summary>
    ''' This text sits beside the Richtwerte_WW values and is replaced only through this property or
    ''' the constructor.
    ''' </summary>
    Public Property Nutzungsbezogen_Art() As String
        Get
            Return m_Nutzungsbezogen_Art
        End Get
        Set(ByVal value As String)
            m_Nutzungsbezogen_Art = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored text only. Changing U_Durchschnitt_Opake_vorh or _zul later does not
    ''' rewrite it.
    ''' </summary>
    Public Property U_Durchschnitt_Opake_Text() As String
        Get
            Return m_U_Durchschnitt_Opake_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_Opake_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_Transparent_Text() As String
        Get
            Return m_U_Durchschnitt_Transparent_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_Transparent_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_Lichtband_Text() As String
        Get
            Return m_U_Durchschnitt_Lichtband_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_Lichtband_Text = value
        End Set
    End Property

    ''' <summary>
    ''' The KfW text properties are listed by level, grouping Opake, Transparent and Lichtband
    ''' together, whereas the fields are grouped by kind. Each property still reads and writes only
    ''' its own field.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_100_Opake_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_100_Opake_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_100_Opake_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_100_Transparent_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_100_Transparent_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_100_Transparent_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_100_Lichtband_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_100_Lichtband_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_100_Lichtband_Text = value
        End Set
    End Property

    ''' <summary>
    ''' The KfW 70 opaque text, stored without any link to U_Durchschnitt_KfW_70_Opake_zul or
    ''' _Prozent.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_70_Opake_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_70_Opake_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_70_Opake_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_70_Transparent_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_70_Transparent_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_70_Transparent_Text = value
        End Set
    End Property


    Public Property U_Durchschnitt_KfW_55_Opake_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_55_Opake_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_55_Opake_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_55_Transparent_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_55_Transparent_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_55_Transparent_Text = value
        End Set
    End Property


    Public Property U_Durchschnitt_KfW_55_Lichtband_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_55_Lichtband_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_55_Lichtband_Text = value
        End Set
    End Property

    ''' <summary>
    ''' The KfW 40 texts are the last string properties in the class. After them the Single
    ''' properties begin.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_40_Opake_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_40_Opake_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_40_Opake_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_40_Transparent_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_40_Transparent_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_40_Transparent_Text = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_40_Lichtband_Text() As String
        Get
            Return m_U_Durchschnitt_KfW_40_Lichtband_Text
        End Get
        Set(ByVal value As String)
            m_U_Durchschnitt_KfW_40_Lichtband_Text = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Single, including fractions such as 2.5, negative numbers and 0, and
    ''' stores it unchanged.
    ''' </summary>
    Public Property Zonennummer() As Single
        Get
            Return m_Zonennummer
        End Get
        Set(ByVal value As Single)
            m_Zonennummer = value
        End Set
    End Property

    ''' <summary>
    ''' The name is spelled Bruttoflache, while the net and usable area properties use "flaeche".
    ''' Callers must use this exact spelling.
    ''' </summary>
    Public Property Bruttoflache() As Single
        Get
            Return m_Bruttoflache
        End Get
        Set(ByVal value As Single)
            m_Bruttoflache = value
        End Set
    End Property

    ''' <summary>
    ''' Any Single is accepted, including 0 or a value larger than Bruttoflache, and it is returned
    ''' exactly as stored.
    ''' </summary>
    Public Property Nettoflaeche() As Single
        Get
            Return m_Nettoflaeche
        End Get
        Set(ByVal value As Single)
            m_Nettoflaeche = value
        End Set
    End Property

    Public Property Nutzflaeche() As Single
        Get
            Return m_Nutzflaeche
        End Get
        Set(ByVal value As Single)
            m_Nutzflaeche = value
        End Set
    End Property

    ''' <summary>
    ''' The gross volume is stored independently of the areas and characteristic dimensions. Setting
    ''' it recalculates nothing else.
    ''' </summary>
    Public Property Bruttovolumen() As Single
        Get
            Return m_Bruttovolumen
        End Get
        Set(ByVal value As Single)
            m_Bruttovolumen = value
        End Set
    End Property

    Public Property Nettovolumen() As Single
        Get
            Return m_Nettovolumen
        End Get
        Set(ByVal value As Single)
            m_Nettovolumen = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric counterpart of Bauart, kept apart from the text. It can be set without changing
    ''' Bauart.
    ''' </summary>
    Public Property Bauart_Wert() As Single
        Get
            Return m_Bauart_Wert
        End Get
        Set(ByVal value As Single)
            m_Bauart_Wert = value
        End Set
    End Property

    ''' <summary>
    ''' The four characteristic dimensions each have their own setter. Changing one does not rescale
    ''' the others or update Sohlenumfang.
    ''' </summary>
    Public Property Charakteristische_Laenge() As Single
        Get
            Return m_Charakteristische_Laenge
        End Get
        Set(ByVal value As Single)
            m_Charakteristische_Laenge = value
        End Set
    End Property

    Public Property Charakteristische_Breite() As Single
        Get
            Return m_Charakteristische_Breite
        End Get
        Set(ByVal value As Single)
            m_Charakteristische_Breite = value
        End Set
    End Property

    Public Property Charakteristische_Hoehe() As Single
        Get
            Return m_Charakteristische_Hoehe
        End Get
        Set(ByVal value As Single)
            m_Charakteristische_Hoehe = value
        End Set
    End Property

    ''' <summary>
    ''' A Single, so a fractional value such as 2.5 is kept as passed and not rounded.
    ''' </summary>
    Public Property Charakteristische_Geschosse() As Single
        Get
            Return m_Charakteristische_Geschosse
        End Get
        Set(ByVal value As Single)
            m_Charakteristische_Geschosse = value
        End Set
    End Property

    Public Property Sohlenumfang() As Single
        Get
            Return m_Sohlenumfang
        End Get
        Set(ByVal value As Single)
            m_Sohlenumfang = value
        End Set
    End Property

    ''' <summary>
    ''' The Single form of the Dichtheit rating. Einstufung_der_Dichtheit, the text form, is left
    ''' untouched by this setter.
    ''' </summary>
    Public Property Einstufung_der_Dichtheit_Wert() As Single
        Get
            Return m_Einstufung_der_Dichtheit_Wert
        End Get
        Set(ByVal value As Single)
            m_Einstufung_der_Dichtheit_Wert = value
        End Set
    End Property

    ''' <summary>
    ''' The opaque limit. Raising it from 0.35 to 0.40 leaves U_Durchschnitt_Opake_Prozent at
    ''' whatever it held before, because no ratio is recomputed here.
    ''' </summary>
    Public Property U_Durchschnitt_Opake_zul() As Single
        Get
            Return m_U_Durchschnitt_Opake_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Opake_zul = value
        End Set
    End Property

    ''' <summary>
    ''' Only the present opaque value changes here. The zul and Prozent properties keep their old
    ''' values.
    ''' </summary>
    Public Property U_Durchschnitt_Opake_vorh() As Single
        Get
            Return m_U_Durchschnitt_Opake_vorh
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Opake_vorh = value
        End Set
    End Property

    ''' <summary>
    ''' Returns whatever percentage was passed, whether 80, 0.8 or a value unrelated to zul and
    ''' vorh. The class does not fix a scale for it.
    ''' </summary>
    Public Property U_Durchschnitt_Opake_Prozent() As Single
        Get
            Return m_U_Durchschnitt_Opake_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Opake_Prozent = value
        End Set
    End Property

    ''' <summary>
    ''' The transparent limit, stored apart from the transparent present value and percentage.
    ''' </summary>
    Public Property U_Durchschnitt_Transparent_zul() As Single
        Get
            Return m_U_Durchschnitt_Transparent_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Transparent_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_Transparent_vorh() As Single
        Get
            Return m_U_Durchschnitt_Transparent_vorh
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Transparent_vorh = value
        End Set
    End Property

    Public Property U_Durchschnitt_Transparent_Prozent() As Single
        Get
            Return m_U_Durchschnitt_Transparent_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Transparent_Prozent = value
        End Set
    End Property

    ''' <summary>
    ''' The Lichtband limit, the last of the three non-KfW limits, each kept in its own field.
    ''' </summary>
    Public Property U_Durchschnitt_Lichtband_zul() As Single
        Get
            Return m_U_Durchschnitt_Lichtband_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Lichtband_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_Lichtband_vorh() As Single
        Get
            Return m_U_Durchschnitt_Lichtband_vorh
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Lichtband_vorh = value
        End Set
    End Property

    Public Property U_Durchschnitt_Lichtband_Prozent() As Single
        Get
            Return m_U_Durchschnitt_Lichtband_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_Lichtband_Prozent = value
        End Set
    End Property

    ''' <summary>
    ''' KfW 100 opaque limit. There is no KfW-specific present value to compare it with, and nothing
    ''' here relates it to U_Durchschnitt_Opake_vorh.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_100_Opake_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_100_Opake_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_100_Opake_zul = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the percentage passed for KfW 100 opaque. It is not derived from
    ''' U_Durchschnitt_KfW_100_Opake_zul.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_100_Opake_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_100_Opake_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_100_Opake_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_100_Transparent_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_100_Transparent_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_100_Transparent_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_100_Transparent_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_100_Transparent_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_100_Transparent_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_100_Lichtband_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_100_Lichtband_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_100_Lichtband_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_100_Lichtband_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_100_Lichtband_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_100_Lichtband_Prozent = value
        End Set
    End Property
    ''' <summary>
    ''' KfW 70 opaque limit, independent of the KfW 100 limit above. Setting one level never changes
    ''' another.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_70_Opake_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_70_Opake_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_70_Opake_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_70_Opake_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_70_Opake_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_70_Opake_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_70_Transparent_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_70_Transparent_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_70_Transparent_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_70_Transparent_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_70_Transparent_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_70_Transparent_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_70_Lichtband_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_70_Lichtband_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_70_Lichtband_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_70_Lichtband_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_70_Lichtband_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_70_Lichtband_Prozent = value
        End Set
    End Property

    ''' <summary>
    ''' KfW 55 opaque limit, read and written only through this field.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_55_Opake_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_55_Opake_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_55_Opake_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_55_Opake_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_55_Opake_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_55_Opake_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_55_Transparent_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_55_Transparent_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_55_Transparent_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_55_Transparent_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_55_Transparent_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_55_Transparent_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_55_Lichtband_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_55_Lichtband_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_55_Lichtband_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_55_Lichtband_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_55_Lichtband_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_55_Lichtband_Prozent = value
        End Set
    End Property

    ''' <summary>
    ''' KfW 40 opaque limit, the lowest level in the sequence. It is stored as given like every
    ''' other limit.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_40_Opake_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_40_Opake_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_40_Opake_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_40_Opake_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_40_Opake_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_40_Opake_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_40_Transparent_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_40_Transparent_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_40_Transparent_zul = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_40_Transparent_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_40_Transparent_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_40_Transparent_Prozent = value
        End Set
    End Property

    Public Property U_Durchschnitt_KfW_40_Lichtband_zul() As Single
        Get
            Return m_U_Durchschnitt_KfW_40_Lichtband_zul
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_40_Lichtband_zul = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last Single property. The Boolean properties follow.
    ''' </summary>
    Public Property U_Durchschnitt_KfW_40_Lichtband_Prozent() As Single
        Get
            Return m_U_Durchschnitt_KfW_40_Lichtband_Prozent
        End Get
        Set(ByVal value As Single)
            m_U_Durchschnitt_KfW_40_Lichtband_Prozent = value
        End Set
    End Property

    ''' <summary>
    ''' A plain flag. Setting it does not change which area or volume values the other properties
    ''' return.
    ''' </summary>
    Public Property Flaeche_Volumen_durch_Raum() As Boolean
        Get
            Return m_Flaeche_Volumen_durch_Raum
        End Get
        Set(ByVal value As Boolean)
            m_Flaeche_Volumen_durch_Raum = value
        End Set
    End Property

    ''' <summary>
    ''' A plain flag. The Charakteristische_* values are returned as stored whatever it says.
    ''' </summary>
    Public Property Charakteristisch_ueber_Gebaeude() As Boolean
        Get
            Return m_Charakteristisch_ueber_Gebaeude
        End Get
        Set(ByVal value As Boolean)
            m_Charakteristisch_ueber_Gebaeude = value
        End Set
    End Property

    ''' <summary>
    ''' Lighting uses a single flag, while hot water and heating each offer five flag properties
    ''' backed by arrays.
    ''' </summary>
    Public Property Beleuchtung_Aktiv() As Boolean
        Get
            Return m_Beleuchtung_Aktiv
        End Get
        Set(ByVal value As Boolean)
            m_Beleuchtung_Aktiv = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 0 of m_Warmwasser_Aktiv. The numbered flags follow the same offset as the texts:
    ''' Warmwasser_Aktiv_2 is slot 1 and Warmwasser_Aktiv_5 is slot 4, while the constructor
    ''' parameters are numbered _0 to _4.
    ''' </summary>
    Public Property Warmwasser_Aktiv() As Boolean
        Get
            Return m_Warmwasser_Aktiv(0)
        End Get
        Set(ByVal value As Boolean)
            m_Warmwasser_Aktiv(0) = value
        End Set
    End Property

    Public Property Warmwasser_Aktiv_2() As Boolean
        Get
            ' Reads slot 1, the value passed as Warmwasser_Aktiv_1, which lines up with the text
            ' returned by Warmwasser_Text_2.
            Return m_Warmwasser_Aktiv(1)
        End Get
        Set(ByVal value As Boolean)
            m_Warmwasser_Aktiv(1) = value
        End Set
    End Property

    Public Property Warmwasser_Aktiv_3() As Boolean
        Get
            Return m_Warmwasser_Aktiv(2)
        End Get
        Set(ByVal value As Boolean)
            m_Warmwasser_Aktiv(2) = value
        End Set
    End Property

    Public Property Warmwasser_Aktiv_4() As Boolean
        Get
            Return m_Warmwasser_Aktiv(3)
        End Get
        Set(ByVal value As Boolean)
            m_Warmwasser_Aktiv(3) = value
        End Set
    End Property

    Public Property Warmwasser_Aktiv_5() As Boolean
        Get
            ' The last hot-water flag, index 4. Together with Warmwasser_Text_5 it covers the
            ' fifth slot.
            Return m_Warmwasser_Aktiv(4)
        End Get
        Set(ByVal value As Boolean)
            m_Warmwasser_Aktiv(4) = value
        End Set
    End Property
    ''' <summary>
    ''' Slot 0 of m_Heizung_Aktiv. Heizung_Aktiv_N reads slot N-1, so the constructor argument
    ''' Heizung_Aktiv_1 is read back through Heizung_Aktiv_2.
    ''' </summary>
    Public Property Heizung_Aktiv() As Boolean
        Get
            Return m_Heizung_Aktiv(0)
        End Get
        Set(ByVal value As Boolean)
            m_Heizung_Aktiv(0) = value
        End Set
    End Property

    Public Property Heizung_Aktiv_2() As Boolean
        Get
            ' Reads slot 1, which lines up with Heizung_Text_2 at the same index.
            Return m_Heizung_Aktiv(1)
        End Get
        Set(ByVal value As Boolean)
            m_Heizung_Aktiv(1) = value
        End Set
    End Property

    Public Property Heizung_Aktiv_3() As Boolean
        Get
            Return m_Heizung_Aktiv(2)
        End Get
        Set(ByVal value As Boolean)
            m_Heizung_Aktiv(2) = value
        End Set
    End Property

    Public Property Heizung_Aktiv_4() As Boolean
        Get
            Return m_Heizung_Aktiv(3)
        End Get
        Set(ByVal value As Boolean)
            m_Heizung_Aktiv(3) = value
        End Set
    End Property

    Public Property Heizung_Aktiv_5() As Boolean
        Get
            ' The last heating flag, index 4, paired by position with Heizung_Text_5.
            Return m_Heizung_Aktiv(4)
        End Get
        Set(ByVal value As Boolean)
            m_Heizung_Aktiv(4) = value
        End Set
    End Property

    ''' <summary>
    ''' A single flag for air handling. Its weekend counterpart is the string property
    ''' Luftaufbereitung_WE_Aktiv.
    ''' </summary>
    Public Property Luftaufbereitung_Aktiv() As Boolean
        Get
            Return m_Luftaufbereitung_Aktiv
        End Get
        Set(ByVal value As Boolean)
            m_Luftaufbereitung_Aktiv = value
        End Set
    End Property

    Public Property Klima_Aktiv() As Boolean
        Get
            Return m_Klima_Aktiv
        End Get
        Set(ByVal value As Boolean)
            m_Klima_Aktiv = value
        End Set
    End Property

    ''' <summary>
    ''' A flag kept apart from the texts Windabschirmungsklasse and Fensterlueftung_Art.
    ''' </summary>
    Public Property Fassaden_Wind() As Boolean
        Get
            Return m_Fassaden_Wind
        End Get
        Set(ByVal value As Boolean)
            m_Fassaden_Wind = value
        End Set
    End Property

    ''' <summary>
    ''' A flag stored apart from the Dichtheit text and value. Setting it to False does not reset
    ''' them.
    ''' </summary>
    Public Property Dichtheitspruefung() As Boolean
        Get
            Return m_Dichtheitspruefung
        End Get
        Set(ByVal value As Boolean)
            m_Dichtheitspruefung = value
        End Set
    End Property

    ''' <summary>
    ''' A flag stored beside Richtwerte_WW_Bezug and Nutzungsbezogen_Art. Changing it leaves both
    ''' strings as they are.
    ''' </summary>
    Public Property Richtwerte_WW_Bezug_Nutzungsbezogen() As Boolean
        Get
            Return m_Richtwerte_WW_Bezug_Nutzungsbezogen
        End Get
        Set(ByVal value As Boolean)
            m_Richtwerte_WW_Bezug_Nutzungsbezogen = value
        End Set
    End Property
    ''' <summary>
    ''' The getter hands out the stored list itself, so items added by the caller become part of
    ''' this zone. The setter stores the reference it is given, and that can be Nothing, which ends
    ''' the guarantee that this property returns a list.
    ''' </summary>
    Public Property ListeErgebnisse() As List(Of Class_Druck_Ergebnisse_Zone)
        Get
            ' Hands out the same list object on every call, so two callers that read it and add
            ' items both write into this zone's one list.
            Return m_Liste_Ergebnisse
        End Get
        Set(ByVal value As List(Of Class_Druck_Ergebnisse_Zone))
            ' Assigning another zone's list makes both zones share one list object, and adding an
            ' item through either zone then shows up in both.
            m_Liste_Ergebnisse = value
        End Set
    End Property

End Class
