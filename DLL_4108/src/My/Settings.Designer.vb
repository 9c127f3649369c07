Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Funktion zum automatischen Speichern von My.Settings"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Abseitenwand")>  _
        Public Property Beschriftung_Abseite_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Abseite_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Abseite_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachfläche")>  _
        Public Property Beschriftung_Dach_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Dach_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Dach_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke gegen Außenluft")>  _
        Public Property Beschriftung_Decke_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decken zu unbeheizten Räumen")>  _
        Public Property Beschriftung_Decke_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decken zu niedrig beheizten Räumen")>  _
        Public Property Beschriftung_Decke_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachgeschossdecke (Dachraum nicht ausgebaut)")>  _
        Public Property Beschriftung_Decke_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster über Außenluft")>  _
        Public Property Beschriftung_Fenster_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Einfachverglasung)")>  _
        Public Property Beschriftung_Fenster_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Zweifachverglasung)")>  _
        Public Property Beschriftung_Fenster_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fenster zu Glasvorbau (Wärmeschutzverglasung)")>  _
        Public Property Beschriftung_Fenster_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wintergartenfenster gegen Außenluft")>  _
        Public Property Beschriftung_Fenster_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außentür")>  _
        Public Property Beschriftung_Fenster_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Nutzung_6"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Nutzung_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ohne Sonnenschutz")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_0() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_0"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_0") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (10° - weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (45° - hellgrau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_10() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_10"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Textil-Rollo (weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_11() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_11"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Textil-Rollo (grau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_12() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_12"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Folie (weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_13() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_13"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_13") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (10° - dunkelgrau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (45° - weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenjalousie (45° - dunkelgrau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vertikale Markise (weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_5"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vertikale Markise (grau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_6"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (10° - weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_7() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_7"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (10° - hellgrau)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_8() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_8"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenl. Jalousie (45° - weiß)")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_9() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_9"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wand des beheizten Kellers")>  _
        Public Property Beschriftung_Keller_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke zum unbeheizten Keller (ohne Perimeterdämmung)")>  _
        Public Property Beschriftung_Keller_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Decke zum unbeheizten Keller (mit Perimeterdämmung)")>  _
        Public Property Beschriftung_Keller_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne berücksichtigen")>  _
        Public Property Beschriftung_Opak_Ja() As String
            Get
                Return CType(Me("Beschriftung_Opak_Ja"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Ja") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Opake Gewinne nicht berücksichtigen")>  _
        Public Property Beschriftung_Opak_Nein() As String
            Get
                Return CType(Me("Beschriftung_Opak_Nein"),String)
            End Get
            Set
                Me("Beschriftung_Opak_Nein") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich ohne Randdämmung")>  _
        Public Property Beschriftung_Sohle_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich m. Rand. (5m breit, waagr.)")>  _
        Public Property Beschriftung_Sohle_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fußboden auf Erdreich m. Rand. (2m tief, senkr.)")>  _
        Public Property Beschriftung_Sohle_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fußboden des beheizten Kellers")>  _
        Public Property Beschriftung_Sohle_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aufgeständerter Fußboden")>  _
        Public Property Beschriftung_Sohle_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Bodenplatte (Niedrig beheizte Räume)")>  _
        Public Property Beschriftung_Sohle_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_6"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wintergartensohle gegen Erdreich")>  _
        Public Property Beschriftung_Sohle_Nutzung_7() As String
            Get
                Return CType(Me("Beschriftung_Sohle_Nutzung_7"),String)
            End Get
            Set
                Me("Beschriftung_Sohle_Nutzung_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenwand über Außenluft")>  _
        Public Property Beschriftung_Wand_Nutzung_1() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_1"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu unbeheizten Räumen (außer Kellerräumen)")>  _
        Public Property Beschriftung_Wand_Nutzung_2() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_2"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Abseiten (Drempel)")>  _
        Public Property Beschriftung_Wand_Nutzung_3() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_3"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Einfachverglasung)")>  _
        Public Property Beschriftung_Wand_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Zweifachverglasung)")>  _
        Public Property Beschriftung_Wand_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu Glasvorbau (Wärmeschutzverglasung)")>  _
        Public Property Beschriftung_Wand_Nutzung_6() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_6"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nord")>  _
        Public Property HR_Nord() As String
            Get
                Return CType(Me("HR_Nord"),String)
            End Get
            Set
                Me("HR_Nord") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nord/Ost")>  _
        Public Property HR_Nord_Ost() As String
            Get
                Return CType(Me("HR_Nord_Ost"),String)
            End Get
            Set
                Me("HR_Nord_Ost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nord/West")>  _
        Public Property HR_Nord_West() As String
            Get
                Return CType(Me("HR_Nord_West"),String)
            End Get
            Set
                Me("HR_Nord_West") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ost")>  _
        Public Property HR_Ost() As String
            Get
                Return CType(Me("HR_Ost"),String)
            End Get
            Set
                Me("HR_Ost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Süd")>  _
        Public Property HR_Sued() As String
            Get
                Return CType(Me("HR_Sued"),String)
            End Get
            Set
                Me("HR_Sued") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Süd/Ost")>  _
        Public Property HR_Sued_Ost() As String
            Get
                Return CType(Me("HR_Sued_Ost"),String)
            End Get
            Set
                Me("HR_Sued_Ost") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Süd/West")>  _
        Public Property HR_Sued_West() As String
            Get
                Return CType(Me("HR_Sued_West"),String)
            End Get
            Set
                Me("HR_Sued_West") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("West")>  _
        Public Property HR_West() As String
            Get
                Return CType(Me("HR_West"),String)
            End Get
            Set
                Me("HR_West") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenwand")>  _
        Public Property Beschriftung_Wand_Nutzung_7() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_7"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Horizontal")>  _
        Public Property HR_Horizontal() As String
            Get
                Return CType(Me("HR_Horizontal"),String)
            End Get
            Set
                Me("HR_Horizontal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu unbeheizten Räumen")>  _
        Public Property Beschriftung_Wand_Nutzung_8() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_8"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wände zu niedrig beheizten Räumen")>  _
        Public Property Beschriftung_Wand_Nutzung_9() As String
            Get
                Return CType(Me("Beschriftung_Wand_Nutzung_9"),String)
            End Get
            Set
                Me("Beschriftung_Wand_Nutzung_9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend/weiß od. reflektierende Oberfläche,geringe Tranzparenz")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_1() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_1"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend/helle Farben,geringe Tranzparenz")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_2() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_2"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenliegend/dunkle Farben,höhere Tranzparenz")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_3() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_3"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend,Jalousien,drehbare Lamellen,hinterlüftet")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_4() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_4"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenliegend,Jalousien,Rolläden,Fensterläden")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_5() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_5"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vordächer,Loggien")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_6() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_6"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Markisen,oben und seitlich ventiliert")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_7() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_7"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_7") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Markisen,allgemein")>  _
        Public Property Beschriftung_Fenster_Sonnenschutz_4108_8() As String
            Get
                Return CType(Me("Beschriftung_Fenster_Sonnenschutz_4108_8"),String)
            End Get
            Set
                Me("Beschriftung_Fenster_Sonnenschutz_4108_8") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit hellem Anstrich")>  _
        Public Property Beschriftung_TWD_Oberflaeche_1() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_1"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit gedecktem Anstrich")>  _
        Public Property Beschriftung_TWD_Oberflaeche_2() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_2"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit dunklem Anstrich")>  _
        Public Property Beschriftung_TWD_Oberflaeche_3() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_3"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit Klnkermauerwerk")>  _
        Public Property Beschriftung_TWD_Oberflaeche_4() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_4"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wandoberfläche mit hellem Sichtmauerwerk")>  _
        Public Property Beschriftung_TWD_Oberflaeche_5() As String
            Get
                Return CType(Me("Beschriftung_TWD_Oberflaeche_5"),String)
            End Get
            Set
                Me("Beschriftung_TWD_Oberflaeche_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tür zum unbeheizten Keller (ohne Perimeterdämmung)")>  _
        Public Property Beschriftung_Keller_Nutzung_4() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_4"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tür zum unbeheizten Keller (mit Perimeterdämmung)")>  _
        Public Property Beschriftung_Keller_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Keller_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Keller_Nutzung_5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Flachdach")>  _
        Public Property Beschriftung_Decke_Nutzung_5() As String
            Get
                Return CType(Me("Beschriftung_Decke_Nutzung_5"),String)
            End Get
            Set
                Me("Beschriftung_Decke_Nutzung_5") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DLL_4108.My.MySettings
            Get
                Return Global.DLL_4108.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
