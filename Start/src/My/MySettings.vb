' Declares per-user string settings on an ApplicationSettingsBase subclass, each holding a German
' text with a built-in default. Every property reads and writes the base class's name-keyed store
' through its indexer, so the quoted key in each accessor must match the property name. Assigned
' values stay in memory until Save is called on the settings object. Reload discards unsaved
' changes, and Reset returns every setting to its attribute default. The numbered families
' (Beschriftung_PV_Technologie_1 to _3, Beschriftung_Korrektur_Waermebedarf_1 to _4,
' Beschriftung_Rechtsgrund_0 to _4 and Beschriftung_Gebaeudetyp_2020_1 to _42) are separate named
' settings, not array slots.
Namespace My
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    ''' <summary>
    ''' This is the only Zelltyp setting in the class, and it carries suffix 4 with no _1 to _3
    ''' beside it, so a name built as "Beschriftung_PV_Zelltyp_" &amp; n resolves only for n = 4.
    ''' UserScopedSettingAttribute makes the value per user and writable at run time. The "(ab
    ''' 2017)" in the default is plain text that the getter returns unchanged.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Polykristallines Silizium (ab 2017)")> _
    Public Property Beschriftung_PV_Zelltyp_4() As String
        Get
            ' The indexer looks the setting up by name and returns Object, which CType narrows to
            ' String. The key must equal the property name exactly, because settings are
            ' registered under their property names. A misspelt key raises
            ' SettingsPropertyNotFoundException at run time rather than a compile error.
            Return CType(Me("Beschriftung_PV_Zelltyp_4"), String)
        End Get
        Set(ByVal value As String)
            ' Writing through the indexer raises SettingChanging, which a handler can cancel, and
            ' then PropertyChanged, so bound controls see the new text. The value lives only in
            ' memory until Save is called on the settings object.
            Me("Beschriftung_PV_Zelltyp_4") = value
        End Set
    End Property

    ''' <summary>
    ''' First of three numbered Technologie settings (_1 to _3). Its default is a comma-separated
    ''' list held as one string. Nothing here splits it, so a caller wanting the single items must
    ''' divide the returned text itself; splitting on ", " gives three parts.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
    Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
    Global.System.Configuration.DefaultSettingValueAttribute("Kristallin, CIS, CdTe")> _
   Public Property Beschriftung_PV_Technologie_1() As String
        Get
            ' Until the user has a stored value, the first read yields the default from the
            ' attribute above. Once a value has been saved, that stored text wins, and later edits
            ' to the attribute's default do not change what this user gets back.
            Return CType(Me("Beschriftung_PV_Technologie_1"), String)
        End Get
        Set(ByVal value As String)
            ' Nothing is accepted here. A later read then returns Nothing, because CType(Nothing,
            ' String) is Nothing, so readers should not assume non-empty text.
            Me("Beschriftung_PV_Technologie_1") = value
        End Set
    End Property

    ''' <summary>
    ''' Like _1, this default is one string despite the comma and parentheses inside it. Commas in a
    ''' default do not split it into several values.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Amorph (triple), HIT")> _
    Public Property Beschriftung_PV_Technologie_2() As String
        Get
            ' DebuggerNonUserCodeAttribute on the property marks these accessors as non-user code.
            ' With Just My Code enabled, the debugger steps over them instead of into them.
            Return CType(Me("Beschriftung_PV_Technologie_2"), String)
        End Get
        Set(ByVal value As String)
            ' Assigning the text that is already stored still goes through the indexer and still
            ' raises the change events, because no equality check is made here.
            Me("Beschriftung_PV_Technologie_2") = value
        End Set
    End Property

    ''' <summary>
    ''' Highest Technologie index. A name built with 0 or 4 has no matching setting, and the indexer
    ''' throws.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Organisch")> _
    Public Property Beschriftung_PV_Technologie_3() As String
        Get
            ' The base class loads stored values from the settings provider on first access and
            ' serves later reads from memory, so repeated reads do not touch the file.
            Return CType(Me("Beschriftung_PV_Technologie_3"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_PV_Technologie_3") = value
        End Set
    End Property

    ''' <summary>
    ''' Unsuffixed member of the Korrektur_Waermebedarf group. Its key has no number, so it is a
    ''' separate setting from _1 to _4 and cannot be reached by appending an index. Stored user
    ''' values are keyed by property name, so renaming this property leaves any saved text behind
    ''' and the user sees the default again.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Korrektur des Trinkwasser Wärmebedarfs")> _
    Public Property Beschriftung_Korrektur_Waermebedarf() As String
        Get
            Return CType(Me("Beschriftung_Korrektur_Waermebedarf"), String)
        End Get
        Set(ByVal value As String)
            ' The setter writes under the same key the getter reads. If the two strings differed,
            ' the property would read one setting and write another.
            Me("Beschriftung_Korrektur_Waermebedarf") = value
        End Set
    End Property

    ''' <summary>
    ''' Numbered entries in this group start at 1, unlike the Rechtsgrund group, which starts at 0,
    ''' so index arithmetic differs per group. For a String setting, the attribute text is used as
    ''' the default verbatim, with no conversion.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
   Global.System.Configuration.DefaultSettingValueAttribute("Keine Korrektur")> _
    Public Property Beschriftung_Korrektur_Waermebedarf_1() As String
        Get
            Return CType(Me("Beschriftung_Korrektur_Waermebedarf_1"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Korrektur_Waermebedarf_1") = value
        End Set
    End Property

    ''' <summary>
    ''' The default is long and contains parentheses. The accessors impose no length limit, and the
    ''' whole text is returned, parentheses included.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Configuration.DefaultSettingValueAttribute("Thermostatarmaturen (manuell einstellbar oder elektronisch gesteuert)")> _
    Public Property Beschriftung_Korrektur_Waermebedarf_2() As String
        Get
            Return CType(Me("Beschriftung_Korrektur_Waermebedarf_2"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Korrektur_Waermebedarf_2") = value
        End Set
    End Property

    ''' <summary>
    ''' The _3 and _4 defaults differ only in the word before "gesteuerter". The key name, not the
    ''' text, tells them apart, so code comparing returned texts must compare whole strings.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
  Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
  Global.System.Configuration.DefaultSettingValueAttribute("Berücksichtigung elektronisch gesteuerter Durchlauferhitzer")> _
    Public Property Beschriftung_Korrektur_Waermebedarf_3() As String
        Get
            Return CType(Me("Beschriftung_Korrektur_Waermebedarf_3"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Korrektur_Waermebedarf_3") = value
        End Set
    End Property
    ''' <summary>
    ''' Last entry of the group, so indices 1 to 4 are valid. A name built with 5 has no setting,
    ''' and the indexer throws SettingsPropertyNotFoundException.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
    Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
    Global.System.Configuration.DefaultSettingValueAttribute("Berücksichtigung hydraulisch gesteuerter Durchlauferhitzer")> _
    Public Property Beschriftung_Korrektur_Waermebedarf_4() As String
        Get
            Return CType(Me("Beschriftung_Korrektur_Waermebedarf_4"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Korrektur_Waermebedarf_4") = value
        End Set
    End Property

    ''' <summary>
    ''' Opak_Bauteile and Transparent_Bauteile form an unnumbered pair. Their key spellings differ
    ''' from the words in their defaults and must be used verbatim in the indexer.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
   Global.System.Configuration.DefaultSettingValueAttribute("Opake Bauteile")> _
    Public Property Beschriftung_Opak_Bauteile() As String
        Get
            Return CType(Me("Beschriftung_Opak_Bauteile"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Opak_Bauteile") = value
        End Set
    End Property

    ''' <summary>
    ''' Reset on the settings object returns this and every other setting to its attribute default
    ''' by removing the user's stored value. Reload instead re-reads the last saved value and drops
    ''' unsaved assignments.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
    Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
    Global.System.Configuration.DefaultSettingValueAttribute("Transparente Bauteile")> _
    Public Property Beschriftung_Transparent_Bauteile() As String
        Get
            Return CType(Me("Beschriftung_Transparent_Bauteile"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Transparent_Bauteile") = value
        End Set
    End Property

    ''' <summary>
    ''' This is a String setting despite the number in its default, and the only WBF one, with
    ''' suffix 5. "0,03 [W/(m²K)]" carries a decimal comma and a unit, so the text is not directly
    ''' numeric. Double.Parse on the whole string fails, and even the "0,03" part alone parses as
    ''' 0.03 only under a culture whose decimal separator is a comma.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0,03 [W/(m²K)]")> _
    Public Property Beschriftung_WBF_5() As String
        Get
            Return CType(Me("Beschriftung_WBF_5"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_WBF_5") = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without the empty parentheses the other properties use. In Visual Basic both forms
    ''' declare the same parameterless property, and the indexer key still has to match the name.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
      Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
      Global.System.Configuration.DefaultSettingValueAttribute("Brennwert")> _
    Public Property Beschriftung_Brennwert As String
        Get
            Return CType(Me("Beschriftung_Brennwert"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Brennwert") = value
        End Set
    End Property

    ''' <summary>
    ''' Rechtsgrund entries are numbered 0 to 4, unlike the other numbered families here, which
    ''' start at 1. For example, "Beschriftung_Rechtsgrund_" &amp; i reaches all five settings for i
    ''' = 0 to 4, and i = 5 throws.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Bauantrag bei genehmigungspflichtigen Vorhaben (Ausstellungsanlässe Neubau und Modernisierung)")> _
    Public Property Beschriftung_Rechtsgrund_0() As String
        Get
            Return CType(Me("Beschriftung_Rechtsgrund_0"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Rechtsgrund_0") = value
        End Set
    End Property

    ''' <summary>
    ''' The _0 and _1 defaults share the closing text "(Ausstellungsanlässe Neubau und
    ''' Modernisierung)", so only the key tells which is which.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Configuration.DefaultSettingValueAttribute("Bauanzeige bei anzeigepflichtigen Vorhaben (Ausstellungsanlässe Neubau und Modernisierung)")> _
    Public Property Beschriftung_Rechtsgrund_1() As String
        Get
            Return CType(Me("Beschriftung_Rechtsgrund_1"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Rechtsgrund_1") = value
        End Set
    End Property

    ''' <summary>
    ''' Save writes every changed user-scoped setting of this object together, with no per-property
    ''' save. Saving after editing this one therefore also persists any other pending edits.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("Baubeginn (Ausstellungsanlass Modernisierung)")> _
    Public Property Beschriftung_Rechtsgrund_2() As String
        Get
            Return CType(Me("Beschriftung_Rechtsgrund_2"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Rechtsgrund_2") = value
        End Set
    End Property

    ''' <summary>
    ''' Non-ASCII letters such as "ü" and "ä" are stored as given. The accessors do no encoding,
    ''' trimming or case change.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
   Global.System.Configuration.DefaultSettingValueAttribute("Fertigstellung (auf Wunsch des Bauherrn in allen vorgenannten Fällen)")> _
    Public Property Beschriftung_Rechtsgrund_3() As String
        Get
            Return CType(Me("Beschriftung_Rechtsgrund_3"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Rechtsgrund_3") = value
        End Set
    End Property

    ''' <summary>
    ''' Last index of the Rechtsgrund group. The default is returned verbatim, and nothing in the
    ''' accessors interprets the references inside it.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
   Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
   Global.System.Configuration.DefaultSettingValueAttribute("Wunsch des Bauherrn neues Recht anzuwenden (gemäß GEG § 111 Absatz 3)")> _
    Public Property Beschriftung_Rechtsgrund_4() As String
        Get
            Return CType(Me("Beschriftung_Rechtsgrund_4"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Rechtsgrund_4") = value
        End Set
    End Property

    ''' <summary>
    ''' First of the Gebaeudetyp_2020 series, which runs from _1 to _42 with no _0. Each default
    ''' begins with the property's own suffix number followed by a colon; _7, for example, holds
    ''' "7:Bürogebäude". The number is part of the stored text, and nothing here keeps it in step
    ''' with the suffix if a user assigns new text.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1:Verwaltungsgebäude (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_1() As String
        Get
            ' The getter returns the whole text including the "1:" prefix and does no splitting.
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_1"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_1") = value
        End Set
    End Property

    ''' <summary>
    ''' Each default in this series contains exactly one colon, the one after the number, so
    ''' splitting at the first colon yields the number and the description. For example,
    ''' "2:Parlaments- und Gerichtsgebäude" gives "2" and "Parlaments- und Gerichtsgebäude".
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
  Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
  Global.System.Configuration.DefaultSettingValueAttribute("2:Parlaments- und Gerichtsgebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_2() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_2"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_2") = value
        End Set
    End Property

    ''' <summary>
    ''' A check on the first character alone cannot tell "1:" from "10:" to "19:". Reading up to the
    ''' colon keeps one-digit and two-digit numbers apart.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
  Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
  Global.System.Configuration.DefaultSettingValueAttribute("3:Ministerien u. Ämter u. Behörden")> _
    Public Property Beschriftung_Gebaeudetyp_2020_3() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_3"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_3") = value
        End Set
    End Property

    ''' <summary>
    ''' Two properties whose accessors used the same key string would share one stored value.
    ''' Keeping each key equal to its own property name keeps the 42 entries independent.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
  Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
  Global.System.Configuration.DefaultSettingValueAttribute("4:Polizeidienstgebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_4() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_4"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_4") = value
        End Set
    End Property

    ''' <summary>
    ''' The PropertyChanged event raised by the setter carries the setting name, which equals this
    ''' key, so one handler can tell which entry changed.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("5:Gebäude für öffentliche Bereitschaftsdienste")> _
    Public Property Beschriftung_Gebaeudetyp_2020_5() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_5"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_5") = value
        End Set
    End Property
    ''' <summary>
    ''' SettingChanging gives handlers the setting name and the new value before it is stored.
    ''' Cancelling it leaves the old text in place.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("6:Feuerwehrdienstgebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_6() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_6"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_6") = value
        End Set
    End Property

    ''' <summary>
    ''' After the prefix, both _7 and _8 start with "Bürogebäude", and _8 adds " - überwiegend
    ''' Großraumbüros". A match on the start of the description alone would therefore select both.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("7:Bürogebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_7() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_7"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_7") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("8:Bürogebäude - überwiegend Großraumbüros")> _
    Public Property Beschriftung_Gebaeudetyp_2020_8() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_8"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_8") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("9:Bankgebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_9() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_9"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_9") = value
        End Set
    End Property

    ''' <summary>
    ''' _10 is the first two-digit entry, so the prefix grows from two characters ("9:") to three
    ''' ("10:"). Slicing the text at a fixed width would cut into the description for one of the two
    ''' ranges.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("10:Hochschule und Forschung (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_10() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_10"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_10") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("11:Gebäude für Lehre")> _
    Public Property Beschriftung_Gebaeudetyp_2020_11() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_11"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_11") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("12:Institute für Lehre und Forschung")> _
    Public Property Beschriftung_Gebaeudetyp_2020_12() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_12"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_12") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("13:Gebäude für Forschung ohne Lehre")> _
    Public Property Beschriftung_Gebaeudetyp_2020_13() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_13"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_13") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("14:Laborgebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_14() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_14"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_14") = value
        End Set
    End Property

    ''' <summary>
    ''' Descriptions ending in "(allgemein)" appear at _1, _10, _15, _20, _23, _29, _34, _35 and
    ''' _40. They are ordinary entries and get no different handling in the accessors.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("15:Gesundheitswesen (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_15() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_15"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_15") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("16:Krankenhäuser (ohne Forschung und Lehre)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_16() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_16"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_16") = value
        End Set
    End Property

    ''' <summary>
    ''' The _16 and _17 defaults share "Krankenhäuser (ohne Forschung und Lehre)", which _17
    ''' extends. A Contains test on the _16 description therefore also matches _17.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("17:Krankenhäuser (ohne Forschung und Lehre) und teilstationäre Versorgung")> _
    Public Property Beschriftung_Gebaeudetyp_2020_17() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_17"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_17") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("18:Medizinische Einrichtungen für nicht stationäre Versorgung")> _
    Public Property Beschriftung_Gebaeudetyp_2020_18() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_18"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_18") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("19:Gebäude für Reha, Kur und Genesung")> _
    Public Property Beschriftung_Gebaeudetyp_2020_19() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_19"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_19") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("20:Bildungseinrichtungen (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_20() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_20"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_20") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("21:Schulen")> _
    Public Property Beschriftung_Gebaeudetyp_2020_21() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_21"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_21") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("22:Kinderbetreuungseinrichtungen")> _
    Public Property Beschriftung_Gebaeudetyp_2020_22() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_22"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_22") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("23:Kultureinrichtungen (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_23() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_23"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_23") = value
        End Set
    End Property

    ''' <summary>
    ''' Descriptions containing " / ", such as _24, _27 and _28, keep the slash and surrounding
    ''' spaces. They are not split into alternatives here.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("24:Bibliotheken / Archive")> _
    Public Property Beschriftung_Gebaeudetyp_2020_24() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_24"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_24") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("25:Ausstellungsgebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_25() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_25"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_25") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("26:Veranstaltungsgebäude")> _
    Public Property Beschriftung_Gebaeudetyp_2020_26() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_26"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_26") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("27:Gemeinschafts- / Gemeindehäuser")> _
    Public Property Beschriftung_Gebaeudetyp_2020_27() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_27"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_27") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("28:Opern / Theater")> _
    Public Property Beschriftung_Gebaeudetyp_2020_28() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_28"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_28") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("29:Sporteinrichtungen (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_29() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_29"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_29") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("30:Sporthallen")> _
    Public Property Beschriftung_Gebaeudetyp_2020_30() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_30"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_30") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("31:Fitnessstudios")> _
    Public Property Beschriftung_Gebaeudetyp_2020_31() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_31"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_31") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("32:Schwimmhallen")> _
    Public Property Beschriftung_Gebaeudetyp_2020_32() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_32"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_32") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("33:Gebäude für Sportaußenanlagen")> _
    Public Property Beschriftung_Gebaeudetyp_2020_33() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_33"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_33") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("34:Verpflegungseinrichtungen (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_34() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_34"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_34") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("35:Beherbergungsstätten (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_35() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_35"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_35") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("36:Hotels / Pensionen")> _
    Public Property Beschriftung_Gebaeudetyp_2020_36() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_36"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_36") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("37:Jugendherbergen u. Ferienhäuser")> _
    Public Property Beschriftung_Gebaeudetyp_2020_37() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_37"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_37") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("38:Gaststätten")> _
    Public Property Beschriftung_Gebaeudetyp_2020_38() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_38"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_38") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("39:Mensen u. Kantinen")> _
    Public Property Beschriftung_Gebaeudetyp_2020_39() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_39"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_39") = value
        End Set
    End Property

    ''' <summary>
    ''' _40 to _42 share the lead text "Gewerbliche und industrielle Gebäude", so only the rest of
    ''' the description and the number separate them.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("40:Gewerbliche und industrielle Gebäude (allgemein)")> _
    Public Property Beschriftung_Gebaeudetyp_2020_40() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_40"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_40") = value
        End Set
    End Property

    ''' <summary>
    ''' This default contains a comma inside the description. Splitting on commas would break this
    ''' entry, which is why the first colon is the only usable separator.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("41:Gewerbliche und industrielle Gebäude - schwere Arbeit, stehende Tätigkeit")> _
    Public Property Beschriftung_Gebaeudetyp_2020_41() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_41"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_41") = value
        End Set
    End Property

    ''' <summary>
    ''' Last entry of the series. With no _43, a name built from 43 has no matching setting, and the
    ''' indexer throws SettingsPropertyNotFoundException.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.Configuration.DefaultSettingValueAttribute("42:Gewerbliche und industrielle Gebäude - Mischung aus leichter u. schwerer Arbeit")> _
    Public Property Beschriftung_Gebaeudetyp_2020_42() As String
        Get
            Return CType(Me("Beschriftung_Gebaeudetyp_2020_42"), String)
        End Get
        Set(ByVal value As String)
            Me("Beschriftung_Gebaeudetyp_2020_42") = value
        End Set
    End Property

End Class
End Namespace
