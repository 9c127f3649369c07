Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Every label here is user-scoped, so each Windows user keeps their own text. The
        ''' DefaultSettingValue applies only while no saved value exists for that key, so editing a
        ''' default text here does not reach users who have already saved that label.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Großraumbüro")> _
        Public Property Beschriftung_Flaeche_Art_2023_2() As String
            Get
                ' The string key must match the property name exactly. ApplicationSettingsBase
                ' finds the setting by that name and throws SettingsPropertyNotFoundException for
                ' an unknown key, so a rename must change the property name and both key strings
                ' together.
                Return CType(Me("Beschriftung_Flaeche_Art_2023_2"), String)
            End Get
            Set(ByVal value As String)
                ' Assignment changes only the in-memory value and raises SettingChanging, which a
                ' handler can cancel, and then PropertyChanged. The new text is kept for the next
                ' session only once Save is called on the settings instance.
                Me("Beschriftung_Flaeche_Art_2023_2") = value
            End Set
        End Property

        ''' <summary>
        ''' The numeric suffix is part of the stored key. Renumbering an entry drops every user's
        ''' saved text for it, and the label falls back to the default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Laborfläche")> _
        Public Property Beschriftung_Flaeche_Art_2023_3() As String
            Get
                ' Me(...) is the ApplicationSettingsBase indexer and returns Object. The first
                ' read of any setting in this class makes the base class ask its provider for the
                ' stored values. That first access may therefore read the user's settings file,
                ' while later reads are in-memory lookups.
                Return CType(Me("Beschriftung_Flaeche_Art_2023_3"), String)
            End Get
            Set(ByVal value As String)
                ' Nothing is accepted here. After Nothing is assigned, a Get in the same session
                ' returns Nothing and not the default text, so code that shows these labels must
                ' cope with a missing text as well as an empty one.
                Me("Beschriftung_Flaeche_Art_2023_3") = value
            End Set
        End Property


        ''' <summary>
        ''' Several default texts in this set contain spaces and slashes. The key stays a plain
        ''' identifier, so the display text can be changed freely without touching the key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Klassenzimmer oder Betreuungsfläche")> _
        Public Property Beschriftung_Flaeche_Art_2023_4() As String
            Get
                ' For a String-typed setting the stored object is a String, and CType from Object
                ' to String is then a plain cast. If another type were stored, the Visual Basic
                ' conversion would turn it into text instead of failing, so an Integer 4 would
                ' read back as "4".
                Return CType(Me("Beschriftung_Flaeche_Art_2023_4"), String)
            End Get
            Set(ByVal value As String)
                ' Worked example: setting this property to "Unterricht" and calling Save makes the
                ' next session read "Unterricht". If Reset is called on the settings instance
                ' instead, the stored value is cleared and this getter again returns
                ' "Klassenzimmer oder Betreuungsfläche".
                Me("Beschriftung_Flaeche_Art_2023_4") = value
            End Set
        End Property

        ''' <summary>
        ''' UserScopedSettingAttribute is what lets the setter's value carry over to later sessions.
        ''' With ApplicationScopedSettingAttribute, one value would be shared by all users of the
        ''' machine, and the default local settings provider would not write it back on Save.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Hörsaal")> _
        Public Property Beschriftung_Flaeche_Art_2023_5() As String
            Get
                ' The returned String is immutable. A caller that builds new text from the label
                ' cannot alter the stored value that way; only the setter changes it.
                Return CType(Me("Beschriftung_Flaeche_Art_2023_5"), String)
            End Get
            Set(ByVal value As String)
                ' PropertyChanged is raised with the key as the property name. Because the key
                ' equals this property's name, a control bound to Beschriftung_Flaeche_Art_2023_5
                ' refreshes when the label is set, whereas a mismatched key would leave such a
                ' binding showing the old text.
                Me("Beschriftung_Flaeche_Art_2023_5") = value
            End Set
        End Property

        ''' <summary>
        ''' DebuggerNonUserCodeAttribute marks these accessors as non-user code. With Just My Code
        ''' enabled, the debugger steps over them, so stepping into a label read returns straight to
        ''' the caller.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Turnhalle")> _
        Public Property Beschriftung_Flaeche_Art_2023_6() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_6"), String)
            End Get
            Set(ByVal value As String)
                ' If a SettingChanging handler cancels, this assignment leaves the held text
                ' alone. For example, after an attempt to assign "Sporthalle" is cancelled, the
                ' getter still returns "Turnhalle" or whatever text was held before.
                Me("Beschriftung_Flaeche_Art_2023_6") = value
            End Set
        End Property

        ''' <summary>
        ''' The default is a constant string. Because the setting type is String, it is taken as the
        ''' text itself without any parsing, so umlauts and any other characters are valid here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Fitnessbereich")> _
        Public Property Beschriftung_Flaeche_Art_2023_7() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_7"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_7") = value
            End Set
        End Property

        ''' <summary>
        ''' The number in the property name has no arithmetic meaning inside this class. Nothing
        ''' here maps an integer to a property, so a caller that needs the label for a given number
        ''' has to choose the property by name.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Zuschauerbereich")> _
        Public Property Beschriftung_Flaeche_Art_2023_8() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_8"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_8") = value
            End Set
        End Property

        ''' <summary>
        ''' An empty string is a stored value in its own right. If "" is assigned and saved, the
        ''' label stays blank in later sessions instead of falling back to "Verkaufsfläche"; only
        ''' Reset, or the absence of a stored entry, brings the default back.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Verkaufsfläche")> _
        Public Property Beschriftung_Flaeche_Art_2023_9() As String
            Get
                ' Each settings instance holds its own in-memory values. A second instance does
                ' not see text assigned here until that text has been saved and the second
                ' instance loads or reloads.
                Return CType(Me("Beschriftung_Flaeche_Art_2023_9"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_9") = value
            End Set
        End Property

        ''' <summary>
        ''' A two-digit suffix simply makes a longer name. Beschriftung_Flaeche_Art_2023_1 and
        ''' Beschriftung_Flaeche_Art_2023_10 are different keys, and the lookup uses the whole name,
        ''' so neither key can return the other's text.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Gewerbefläche")> _
        Public Property Beschriftung_Flaeche_Art_2023_10() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_10"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_10") = value
            End Set
        End Property

        ''' <summary>
        ''' Save writes every changed setting of the instance at once. Saving after editing this
        ''' label therefore also stores any other label that was changed earlier in the session.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Saunabereich")> _
        Public Property Beschriftung_Flaeche_Art_2023_11() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_11"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_11") = value
            End Set
        End Property

        ''' <summary>
        ''' The default of suffix 17 starts with the same word as this one. The two are still
        ''' separate settings, and a user's change to one leaves the other unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Bettenzimmer")> _
        Public Property Beschriftung_Flaeche_Art_2023_12() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_12"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_12") = value
            End Set
        End Property

        ''' <summary>
        ''' Reload discards unsaved in-memory changes. If Reload runs after this setter but before
        ''' Save, the getter returns the last saved text again, or the default if nothing was ever
        ''' saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Hotelzimmer")> _
        Public Property Beschriftung_Flaeche_Art_2023_13() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_13"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_13") = value
            End Set
        End Property

        ''' <summary>
        ''' The getter needs no caching of its own. After the first load, the base class keeps the
        ''' values in memory, and each read is a lookup by key followed by a cast.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Restaurantfläche")> _
        Public Property Beschriftung_Flaeche_Art_2023_14() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_14"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_14") = value
            End Set
        End Property

        ''' <summary>
        ''' The class imposes no length limit. Short and long texts are handled alike, whether they
        ''' come from the default or from a user's replacement text.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Praxis")> _
        Public Property Beschriftung_Flaeche_Art_2023_15() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_15"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_15") = value
            End Set
        End Property

        ''' <summary>
        ''' The class never validates the text. Any string a caller assigns is kept and returned as
        ''' assigned within the session, including one with line breaks.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Behandlungsräume")> _
        Public Property Beschriftung_Flaeche_Art_2023_16() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_16"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_16") = value
            End Set
        End Property

        ''' <summary>
        ''' The word "oder" in this default is only part of the display text. No code here splits
        ''' the label or treats it as two separate choices.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Bettenzimmer oder Spezialpflegezimmer")> _
        Public Property Beschriftung_Flaeche_Art_2023_17() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_17"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_17") = value
            End Set
        End Property

        ''' <summary>
        ''' Property names must be unique across every declaration of the partial class MySettings.
        ''' A second property with the same name does not compile, so a new label needs a new name
        ''' and matching key strings.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Küchenfläche")> _
        Public Property Beschriftung_Flaeche_Art_2023_18() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_18"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_18") = value
            End Set
        End Property

        ''' <summary>
        ''' The default text is compiled into the attribute, so changing it needs a rebuild. Users'
        ''' saved texts are read from their settings store at run time and need no rebuild.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Kantinefläche")> _
        Public Property Beschriftung_Flaeche_Art_2023_19() As String
            Get
                Return CType(Me("Beschriftung_Flaeche_Art_2023_19"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Flaeche_Art_2023_19") = value
            End Set
        End Property

        ''' <summary>
        ''' The occupancy labels use the same per-property pattern as the area labels. Each getter
        ''' and setter pair must use the key of its own property, because copying a block and
        ''' forgetting to change one key makes two properties share one stored value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Personal")> _
        Public Property Beschriftung_Nutzung_Art_2023_1() As String
            Get
                ' The occupancy labels start at suffix 1, while the area labels above start at
                ' suffix 2. Callers cannot derive one group's numbering from the other's.
                Return CType(Me("Beschriftung_Nutzung_Art_2023_1"), String)
            End Get
            Set(ByVal value As String)
                ' A PropertyChanged handler that assigns this same property again starts another
                ' round of change events. Handlers should therefore write only when the text
                ' actually differs.
                Me("Beschriftung_Nutzung_Art_2023_1") = value
            End Set
        End Property


        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Besucher")> _
        Public Property Beschriftung_Nutzung_Art_2023_2() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_2"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Nutzer")> _
        Public Property Beschriftung_Nutzung_Art_2023_3() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_3"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_3") = value
            End Set
        End Property


        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Personal und Schüler/Kinder")> _
        Public Property Beschriftung_Nutzung_Art_2023_4() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_4"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_4") = value
            End Set
        End Property

        ''' <summary>
        ''' The property has a public setter, and the base class raises PropertyChanged, so it can
        ''' be bound two-way. An edit in a bound control reaches the settings through this setter
        ''' and is kept beyond the session only after Save.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Personal und Studenten")> _
        Public Property Beschriftung_Nutzung_Art_2023_5() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_5"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Personal und Besucher")> _
        Public Property Beschriftung_Nutzung_Art_2023_6() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_6"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_6") = value
            End Set
        End Property

        ''' <summary>
        ''' After the first load, reading this label costs only a lookup by key and a cast, so
        ''' callers need not copy it into a field. A copied value would not see later changes made
        ''' through the setter.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Personal und Patienten")> _
        Public Property Beschriftung_Nutzung_Art_2023_7() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_7"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_7") = value
            End Set
        End Property

        ''' <summary>
        ''' The accessors pass the text through unchanged. Whatever grammatical form the default or
        ''' a user's text has, no formatting is applied here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Betten")> _
        Public Property Beschriftung_Nutzung_Art_2023_8() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_8"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_8") = value
            End Set
        End Property

        ''' <summary>
        ''' Every label in this class has a single fixed German default and no culture-specific
        ''' variants. The same text is returned whatever the current UI culture is.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
             Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.Configuration.DefaultSettingValueAttribute("Essen")> _
        Public Property Beschriftung_Nutzung_Art_2023_9() As String
            Get
                Return CType(Me("Beschriftung_Nutzung_Art_2023_9"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Nutzung_Art_2023_9") = value
            End Set
        End Property


        ''' <summary>
        ''' The radiant heater labels use suffixes 11 and 12 rather than 1 and 2. The suffix is kept
        ''' as written because it is the stored key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Deckenstralungsheizung - Standardausführung")> _
        Public Property Beschriftung_Waermestrahlers_Art_11() As String
            Get
                ' The getter neither trims the text nor splits it at the spaced hyphen in the
                ' default. The label reads back exactly as it was stored, or exactly as written in
                ' the attribute when nothing is stored.
                Return CType(Me("Beschriftung_Waermestrahlers_Art_11"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermestrahlers_Art_11") = value
            End Set
        End Property

        ''' <summary>
        ''' The trailing underscores continue the attribute list onto the property declaration, so
        ''' the attributes and the property form a single statement. Each attribute block applies
        ''' only to the property directly below it.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Deckenstralungsheizung - Standardausführung und Abstände Wand eingehalten")> _
        Public Property Beschriftung_Waermestrahlers_Art_12() As String
            Get
                Return CType(Me("Beschriftung_Waermestrahlers_Art_12"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermestrahlers_Art_12") = value
            End Set
        End Property

        ''' <summary>
        ''' This operating-mode label uses its own "WLA_1" key prefix. It is independent of the heat
        ''' pump labels below even though the two may appear together on screen.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Heizmonatsverfahren")> _
        Public Property Beschriftung_WLA_1_Betriebsart_3() As String
            Get
                ' This property holds caption text only. Changing the label does not change which
                ' operating mode a calculation uses, because no such choice is stored under this
                ' key.
                Return CType(Me("Beschriftung_WLA_1_Betriebsart_3"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_WLA_1_Betriebsart_3") = value
            End Set
        End Property


        ''' <summary>
        ''' The construction-year labels are read as a pair; suffix 5 and suffix 6 together cover
        ''' the years before and from the year given in their defaults. Changing one user text
        ''' without the other can leave the two labels contradicting each other.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("vor 2014")> _
        Public Property Beschriftung_Waermepumpe_Baujahr_5() As String
            Get
                ' Reset acts on every setting of the instance, not on a single key. Calling it
                ' restores both construction-year labels together, along with all other labels in
                ' this class.
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_5"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermepumpe_Baujahr_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("ab 2014")> _
        Public Property Beschriftung_Waermepumpe_Baujahr_6() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Baujahr_6"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermepumpe_Baujahr_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Konvektoren/Radiatoren mit Pufferspeicher")> _
        Public Property Beschriftung_Waermepumpe_Warmeverteilsystem_3() As String
            Get
                ' PropertyChanged for this label is raised on the thread that calls the setter. A
                ' handler that updates controls must run on the UI thread or marshal its work to
                ' it.
                Return CType(Me("Beschriftung_Waermepumpe_Warmeverteilsystem_3"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermepumpe_Warmeverteilsystem_3") = value
            End Set
        End Property

        ''' <summary>
        ''' The control-type labels 1 and 2 distinguish single-stage from modulating heat pumps.
        ''' Only the display text is configurable here; the meaning stays tied to the suffix.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("einstufige Wärmepumpe")> _
        Public Property Beschriftung_Waermepumpe_Regelung_1() As String
            Get
                ' A text assigned here reads back unchanged through this getter, both before Save
                ' and after a later load, provided the provider stores the string as given.
                Return CType(Me("Beschriftung_Waermepumpe_Regelung_1"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermepumpe_Regelung_1") = value
            End Set
        End Property


        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("regelbare Wärmepumpe")> _
        Public Property Beschriftung_Waermepumpe_Regelung_2() As String
            Get
                Return CType(Me("Beschriftung_Waermepumpe_Regelung_2"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermepumpe_Regelung_2") = value
            End Set
        End Property

        ''' <summary>
        ''' The generator-type label uses suffix 134 as its key. The suffix is kept exactly as
        ''' written, since any other number names a different stored setting.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("El. Wärmepumpe Wasser/Wasser (Kaltes Wärmenetz)")> _
        Public Property Beschriftung_Erzeugertyp_134() As String
            Get
                ' The key string appears in both accessors. Both copies must stay identical to
                ' each other and to the property name, or saved values for this label can no
                ' longer be reached.
                Return CType(Me("Beschriftung_Erzeugertyp_134"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeugertyp_134") = value
            End Set
        End Property


        ''' <summary>
        ''' The calculation-mode labels start at suffix 0, unlike the area and occupancy sets. The
        ''' suffix therefore cannot be assumed to be one-based across groups.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standardwerte")> _
        Public Property Beschriftung_Erzeuger_WP_Berechnungsart_0() As String
            Get
                ' Suffix 0 is an ordinary key, not a marker for "unset". It is stored, read and
                ' reset exactly like every other label.
                Return CType(Me("Beschriftung_Erzeuger_WP_Berechnungsart_0"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_WP_Berechnungsart_0") = value
            End Set
        End Property

        ''' <summary>
        ''' The two calculation-mode labels are independent settings. A caller that offers them as
        ''' choices has to read both properties, because nothing in this class returns them together
        ''' as a list.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Produktwerte")> _
        Public Property Beschriftung_Erzeuger_WP_Berechnungsart_1() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_WP_Berechnungsart_1"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_WP_Berechnungsart_1") = value
            End Set
        End Property

        ''' <summary>
        ''' This label and the next one share the "berücksichtigen" wording only in their default
        ''' text. They are separate keys, and a user can rename one without affecting the other.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Solaranlage berücksichtigen")> _
        Public Property Beschriftung_Solaranlage_beruecksichtigen() As String
            Get
                ' The setting stores a caption, not a yes/no choice. Its String type means a saved
                ' value is whatever text was assigned, and no Boolean can be read from it.
                Return CType(Me("Beschriftung_Solaranlage_beruecksichtigen"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Solaranlage_beruecksichtigen") = value
            End Set
        End Property


        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger berücksichtigen")> _
        Public Property Beschriftung_Waermeerzeuger_beruecksichtigen() As String
            Get
                Return CType(Me("Beschriftung_Waermeerzeuger_beruecksichtigen"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermeerzeuger_beruecksichtigen") = value
            End Set
        End Property

        ''' <summary>
        ''' This key has no suffix and is distinct from Beschriftung_Waermeerzeuger_beruecksichtigen
        ''' above. Both are read and saved independently.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Wärmeerzeuger")> _
        Public Property Beschriftung_Waermeerzeuger() As String
            Get
                Return CType(Me("Beschriftung_Waermeerzeuger"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Waermeerzeuger") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("EE-Anteil am Energieträger")> _
        Public Property Beschriftung_EE_Anteil() As String
            Get
                ' A caller that appends a number or unit to this caption should build a new
                ' string. If the combined text were assigned back here, it would become the user's
                ' label and, once saved, replace the default in later sessions.
                Return CType(Me("Beschriftung_EE_Anteil"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_EE_Anteil") = value
            End Set
        End Property

        ''' <summary>
        ''' Suffix 0 of the EE2024 generator labels holds the "no selection made" text. It is an
        ''' ordinary editable label, so a user may overwrite it like any other entry.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("keine Auswahl getroffen")> _
        Public Property Beschriftung_Erzeuger_EE2024_0() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_0"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_0") = value
            End Set
        End Property

        ''' <summary>
        ''' The EE2024 labels 1 to 18 are stored one key per suffix. Adding an entry means adding a
        ''' new property with a new suffix and matching key strings, not reusing an existing one.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standard-Heizkessel als Umstell-/Wechselbrandkessel")> _
        Public Property Beschriftung_Erzeuger_EE2024_1() As String
            Get
                ' Worked example: a user who sets this label to "Wechselbrandkessel" and saves
                ' sees that text here on every later start. Beschriftung_Erzeuger_EE2024_2 still
                ' shows its own default, because each suffix is a separate key.
                Return CType(Me("Beschriftung_Erzeuger_EE2024_1"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standard-Heizkessel als Feststoffkessel (fossiler und biogener Brennstoff)")> _
        Public Property Beschriftung_Erzeuger_EE2024_2() As String
            Get
                ' The base class finds these properties by reflection, so their order in the class
                ' does not matter. A new entry inserted between existing ones shifts no key and
                ' leaves every saved text attached to its own property.
                Return CType(Me("Beschriftung_Erzeuger_EE2024_2"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standard-Heizkessel als Gas-Spezial-Heizkessel")> _
        Public Property Beschriftung_Erzeuger_EE2024_3() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_3"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standard-Heizkessel als Gebläsekessel (fossiler und biogener Brennstoff)")> _
        Public Property Beschriftung_Erzeuger_EE2024_4() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_4"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_4") = value
            End Set
        End Property

        ''' <summary>
        ''' Suffixes need not be contiguous. A gap in the numbering or a new higher number is just
        ''' another key name, and no code here loops over the suffixes.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standard-Heizkessel als Gebläsekessel mit Brennertausch")> _
        Public Property Beschriftung_Erzeuger_EE2024_5() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_5"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standard-Heizkessel als Pelletkessel")> _
        Public Property Beschriftung_Erzeuger_EE2024_6() As String
            Get
                ' Saving a text that equals the default still stores it. For example, if a user
                ' saves "Standard-Heizkessel als Pelletkessel" unchanged and the attribute text is
                ' edited later, that user keeps seeing the saved copy because a stored value
                ' exists.
                Return CType(Me("Beschriftung_Erzeuger_EE2024_6"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Standard-Heizkessel als Hackschnitzelkessel")> _
        Public Property Beschriftung_Erzeuger_EE2024_7() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_7"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_7") = value
            End Set
        End Property

        ''' <summary>
        ''' If one of these properties is removed, its key is no longer read and the saved text for
        ''' it is ignored. The other labels keep their values, since each one has its own key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperatur-Heizkessel als Gas-Spezial-Heizkessel")> _
        Public Property Beschriftung_Erzeuger_EE2024_8() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_8"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperatur-Heizkessel als Umlaufwasserheizer")> _
        Public Property Beschriftung_Erzeuger_EE2024_9() As String
            Get
                ' The compiler does not catch a typo in a key string. The error appears only at
                ' run time, on the first use of the getter or setter that holds the typo, not when
                ' the other settings load.
                Return CType(Me("Beschriftung_Erzeuger_EE2024_9"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperatur-Heizkessel als Kombikessel KSp")> _
        Public Property Beschriftung_Erzeuger_EE2024_10() As String
            Get
                ' To return just this label to its default without a full Reset, a caller can
                ' assign CType(Me.Properties("Beschriftung_Erzeuger_EE2024_10").DefaultValue,
                ' String), which holds the attribute text. After Save, that text is stored like
                ' any user text.
                Return CType(Me("Beschriftung_Erzeuger_EE2024_10"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperatur-Heizkessel als Kombikessel DL")> _
        Public Property Beschriftung_Erzeuger_EE2024_11() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_11"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperatur-Heizkessel als Gebläsekessel")> _
        Public Property Beschriftung_Erzeuger_EE2024_12() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_12"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_12") = value
            End Set
        End Property

        ''' <summary>
        ''' The base class reads these attributes when it builds its property list on first use.
        ''' They are fixed at compile time, so no default or scope can be changed while the program
        ''' runs.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Niedertemperatur-Heizkessel als Gebläsekessel mit Brennertausch")> _
        Public Property Beschriftung_Erzeuger_EE2024_13() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_13"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_13") = value
            End Set
        End Property

        ''' <summary>
        ''' From this suffix on, the default texts switch from the boiler-type-with-variant pattern
        ''' to condensing boilers and CHP systems. The key pattern itself stays unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel (Pellet)")> _
        Public Property Beschriftung_Erzeuger_EE2024_14() As String
            Get
                ' The parentheses and commas in these defaults are plain text. The accessors never
                ' parse the label, so a user may rewrite it in any form without affecting the key.
                Return CType(Me("Beschriftung_Erzeuger_EE2024_14"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel (Öl/Gas)")> _
        Public Property Beschriftung_Erzeuger_EE2024_15() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_15"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_15") = value
            End Set
        End Property

        ''' <summary>
        ''' The defaults of suffixes 15 and 16 begin with the same words. Reading one never falls
        ''' back to the other; each getter returns only its own stored or default text.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Brennwertkessel (Öl, Gas), verbessert")> _
        Public Property Beschriftung_Erzeuger_EE2024_16() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_16"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_16") = value
            End Set
        End Property

        ''' <summary>
        ''' The getter neither trims the text nor changes its case. Leading or trailing spaces that
        ''' a user saves appear in the label exactly as entered.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Dezentrale KWK-Systeme, motorische Systeme")> _
        Public Property Beschriftung_Erzeuger_EE2024_17() As String
            Get
                Return CType(Me("Beschriftung_Erzeuger_EE2024_17"), String)
            End Get
            Set(ByVal value As String)
                Me("Beschriftung_Erzeuger_EE2024_17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
        Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        Global.System.Configuration.DefaultSettingValueAttribute("Dezentrale KWK-Systeme, Systeme mit Brennstoffzellen")> _
        Public Property Beschriftung_Erzeuger_EE2024_18() As String
            Get
                ' Like every accessor here, this getter is a single indexed read with a cast and
                ' keeps no state of its own. All state lives in the base class's property values
                ' for this instance.
                Return CType(Me("Beschriftung_Erzeuger_EE2024_18"), String)
            End Get
            Set(ByVal value As String)
                ' The setter returns nothing and reports no failure. Whether the new text is kept
                ' depends on any SettingChanging handlers, and whether it lasts beyond a restart
                ' depends on a later Save.
                Me("Beschriftung_Erzeuger_EE2024_18") = value
            End Set
        End Property

    End Class
End Namespace
