Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Automatische My.Settings-Speicherfunktion"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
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
         Global.System.Configuration.DefaultSettingValueAttribute("Schicht")>  _
        Public Property Beschriftung_Schicht() As String
            Get
                Return CType(Me("Beschriftung_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Material")>  _
        Public Property Beschriftung_Material() As String
            Get
                Return CType(Me("Beschriftung_Material"),String)
            End Get
            Set
                Me("Beschriftung_Material") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dicke")>  _
        Public Property Beschriftung_Dicke() As String
            Get
                Return CType(Me("Beschriftung_Dicke"),String)
            End Get
            Set
                Me("Beschriftung_Dicke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lambda")>  _
        Public Property Beschriftung_Lambda() As String
            Get
                Return CType(Me("Beschriftung_Lambda"),String)
            End Get
            Set
                Me("Beschriftung_Lambda") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nr")>  _
        Public Property Beschriftung_Nr() As String
            Get
                Return CType(Me("Beschriftung_Nr"),String)
            End Get
            Set
                Me("Beschriftung_Nr") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeübergang innen")>  _
        Public Property Beschriftung_Waermeuebergang_innen() As String
            Get
                Return CType(Me("Beschriftung_Waermeuebergang_innen"),String)
            End Get
            Set
                Me("Beschriftung_Waermeuebergang_innen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Wärmeübergang außen")>  _
        Public Property Beschriftung_Waermeuebergang_aussen() As String
            Get
                Return CType(Me("Beschriftung_Waermeuebergang_aussen"),String)
            End Get
            Set
                Me("Beschriftung_Waermeuebergang_aussen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temp")>  _
        Public Property Beschriftung_Temp() As String
            Get
                Return CType(Me("Beschriftung_Temp"),String)
            End Get
            Set
                Me("Beschriftung_Temp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Diffusionsdiagramm Verdunstungsperiode")>  _
        Public Property Beschriftung_Diffusionsdiagramm_Verdunstungsperiode() As String
            Get
                Return CType(Me("Beschriftung_Diffusionsdiagramm_Verdunstungsperiode"),String)
            End Get
            Set
                Me("Beschriftung_Diffusionsdiagramm_Verdunstungsperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("U-Wert")>  _
        Public Property Beschriftung_U_Wert() As String
            Get
                Return CType(Me("Beschriftung_U_Wert"),String)
            End Get
            Set
                Me("Beschriftung_U_Wert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sättigungskurve")>  _
        Public Property Beschriftung_Saettigungskurve() As String
            Get
                Return CType(Me("Beschriftung_Saettigungskurve"),String)
            End Get
            Set
                Me("Beschriftung_Saettigungskurve") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dampfteildruckkurve")>  _
        Public Property Beschriftung_Dampfteildruckkurve() As String
            Get
                Return CType(Me("Beschriftung_Dampfteildruckkurve"),String)
            End Get
            Set
                Me("Beschriftung_Dampfteildruckkurve") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("äquiv. Luftschichtdicke")>  _
        Public Property Beschriftung_aequiv_Luftschichtdicke() As String
            Get
                Return CType(Me("Beschriftung_aequiv_Luftschichtdicke"),String)
            End Get
            Set
                Me("Beschriftung_aequiv_Luftschichtdicke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Innenseite")>  _
        Public Property Beschriftung_Innenseite() As String
            Get
                Return CType(Me("Beschriftung_Innenseite"),String)
            End Get
            Set
                Me("Beschriftung_Innenseite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Außenseite")>  _
        Public Property Beschriftung_Aussenseite() As String
            Get
                Return CType(Me("Beschriftung_Aussenseite"),String)
            End Get
            Set
                Me("Beschriftung_Aussenseite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall a - Wasserdampfdiffusion ohne Tauwasserausfall im Bauteilquerschnitt")>  _
        Public Property Beschriftung_Fall_a() As String
            Get
                Return CType(Me("Beschriftung_Fall_a"),String)
            End Get
            Set
                Me("Beschriftung_Fall_a") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall b - Wasserdampfdiffusion mit Tauwasserausfall in einer Ebene des Bauteil" &  _
            "querschnitts")>  _
        Public Property Beschriftung_Fall_b() As String
            Get
                Return CType(Me("Beschriftung_Fall_b"),String)
            End Get
            Set
                Me("Beschriftung_Fall_b") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall c - Wasserdampfdiffusion mit Tauwasserausfall in zwei Ebenen des Bauteilq" &  _
            "uerschnitts")>  _
        Public Property Beschriftung_Fall_c() As String
            Get
                Return CType(Me("Beschriftung_Fall_c"),String)
            End Get
            Set
                Me("Beschriftung_Fall_c") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fall d - Wasserdampfdiffusion mit Tauwasserausfall in einem Bereich des Bauteil" &  _
            "querschnitts")>  _
        Public Property Beschriftung_Fall_d() As String
            Get
                Return CType(Me("Beschriftung_Fall_d"),String)
            End Get
            Set
                Me("Beschriftung_Fall_d") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung nach DIN 4108-3 sind erfüllt.")>  _
        Public Property Beschriftung_Erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anforderung nach DIN 4108-3 sind nicht erfüllt.")>  _
        Public Property Beschriftung_Nicht_Erfuellt() As String
            Get
                Return CType(Me("Beschriftung_Nicht_Erfuellt"),String)
            End Get
            Set
                Me("Beschriftung_Nicht_Erfuellt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsperiode")>  _
        Public Property Beschriftung_Verdunstungsperiode() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsperiode"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tauperiode")>  _
        Public Property Beschriftung_Tauperiode() As String
            Get
                Return CType(Me("Beschriftung_Tauperiode"),String)
            End Get
            Set
                Me("Beschriftung_Tauperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Sättigungsdampfdruck")>  _
        Public Property Beschriftung_Saettigungsdampfdruck() As String
            Get
                Return CType(Me("Beschriftung_Saettigungsdampfdruck"),String)
            End Get
            Set
                Me("Beschriftung_Saettigungsdampfdruck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dampfdruck")>  _
        Public Property Beschriftung_Dampfdruck() As String
            Get
                Return CType(Me("Beschriftung_Dampfdruck"),String)
            End Get
            Set
                Me("Beschriftung_Dampfdruck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Diffusionsdiagramm Tauperiode")>  _
        Public Property Beschriftung_Diffusionsdiagramm_Tauperiode() As String
            Get
                Return CType(Me("Beschriftung_Diffusionsdiagramm_Tauperiode"),String)
            End Get
            Set
                Me("Beschriftung_Diffusionsdiagramm_Tauperiode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Übergang von Schicht")>  _
        Public Property Beschriftung_Uebergang_von_Schicht() As String
            Get
                Return CType(Me("Beschriftung_Uebergang_von_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_Uebergang_von_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("zu Schicht")>  _
        Public Property Beschriftung_zu_Schicht() As String
            Get
                Return CType(Me("Beschriftung_zu_Schicht"),String)
            End Get
            Set
                Me("Beschriftung_zu_Schicht") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("An der Wandinnenseite")>  _
        Public Property Beschriftung_An_der_Wandinnenseite() As String
            Get
                Return CType(Me("Beschriftung_An_der_Wandinnenseite"),String)
            End Get
            Set
                Me("Beschriftung_An_der_Wandinnenseite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturverlauf im Schichtaufbau")>  _
        Public Property Beschriftung_Temperaturverlauf_im_Schichtaufbau() As String
            Get
                Return CType(Me("Beschriftung_Temperaturverlauf_im_Schichtaufbau"),String)
            End Get
            Set
                Me("Beschriftung_Temperaturverlauf_im_Schichtaufbau") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Temperaturverlauf")>  _
        Public Property Beschriftung_Temperaturverlauf() As String
            Get
                Return CType(Me("Beschriftung_Temperaturverlauf"),String)
            End Get
            Set
                Me("Beschriftung_Temperaturverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Schichtbereich")>  _
        Public Property Beschriftung_Schichtbereich() As String
            Get
                Return CType(Me("Beschriftung_Schichtbereich"),String)
            End Get
            Set
                Me("Beschriftung_Schichtbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Anteil")>  _
        Public Property Beschriftung_Anteil() As String
            Get
                Return CType(Me("Beschriftung_Anteil"),String)
            End Get
            Set
                Me("Beschriftung_Anteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Berechnungstabelle")>  _
        Public Property Beschriftung_Berechnungstabelle() As String
            Get
                Return CType(Me("Beschriftung_Berechnungstabelle"),String)
            End Get
            Set
                Me("Beschriftung_Berechnungstabelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auswertung")>  _
        Public Property Beschriftung_Auswertung() As String
            Get
                Return CType(Me("Beschriftung_Auswertung"),String)
            End Get
            Set
                Me("Beschriftung_Auswertung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Randbedingungen")>  _
        Public Property Beschriftung_Randbedingungen() As String
            Get
                Return CType(Me("Beschriftung_Randbedingungen"),String)
            End Get
            Set
                Me("Beschriftung_Randbedingungen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Die max. Anzahl von Bauteilschichten ist überschritten! (max. 15)")>  _
        Public Property Meldung_max_Anzahl() As String
            Get
                Return CType(Me("Meldung_max_Anzahl"),String)
            End Get
            Set
                Me("Meldung_max_Anzahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Feuchtigkeit am")>  _
        Public Property Beschriftung_Feuchtigkeit_am() As String
            Get
                Return CType(Me("Beschriftung_Feuchtigkeit_am"),String)
            End Get
            Set
                Me("Beschriftung_Feuchtigkeit_am") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Lufttemperatur")>  _
        Public Property Beschriftung_Lufttemperatur() As String
            Get
                Return CType(Me("Beschriftung_Lufttemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Lufttemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("relative Feuchte")>  _
        Public Property Beschriftung_relative_Feuchte() As String
            Get
                Return CType(Me("Beschriftung_relative_Feuchte"),String)
            End Get
            Set
                Me("Beschriftung_relative_Feuchte") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dauer der Periode")>  _
        Public Property Beschriftung_Dauer() As String
            Get
                Return CType(Me("Beschriftung_Dauer"),String)
            End Get
            Set
                Me("Beschriftung_Dauer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Stunden")>  _
        Public Property Beschriftung_Stunden() As String
            Get
                Return CType(Me("Beschriftung_Stunden"),String)
            End Get
            Set
                Me("Beschriftung_Stunden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Oberflächentemperatur")>  _
        Public Property Beschriftung_Oberflaechentemperatur() As String
            Get
                Return CType(Me("Beschriftung_Oberflaechentemperatur"),String)
            End Get
            Set
                Me("Beschriftung_Oberflaechentemperatur") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Dachbauteil")>  _
        Public Property Beschriftung_Dachbauteil() As String
            Get
                Return CType(Me("Beschriftung_Dachbauteil"),String)
            End Get
            Set
                Me("Beschriftung_Dachbauteil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Taubereich")>  _
        Public Property Beschriftung_Taubereich() As String
            Get
                Return CType(Me("Beschriftung_Taubereich"),String)
            End Get
            Set
                Me("Beschriftung_Taubereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tauwassermenge")>  _
        Public Property Beschriftung_Tauwassermenge() As String
            Get
                Return CType(Me("Beschriftung_Tauwassermenge"),String)
            End Get
            Set
                Me("Beschriftung_Tauwassermenge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsbereich")>  _
        Public Property Beschriftung_Verdunstungsbereich() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsbereich"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsbereich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdunstungsmenge")>  _
        Public Property Beschriftung_Verdunstungsmenge() As String
            Get
                Return CType(Me("Beschriftung_Verdunstungsmenge"),String)
            End Get
            Set
                Me("Beschriftung_Verdunstungsmenge") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Glaserdiagramm.My.MySettings
            Get
                Return Global.Glaserdiagramm.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
