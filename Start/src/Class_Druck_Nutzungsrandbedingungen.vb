''' <summary>
''' Print-side holder for one zone's usage profile. Every value is kept as text exactly as passed
''' in, with no parsing, unit conversion or range check. Any formatting or numeric handling is left
''' to the code that reads these properties.
''' </summary>
Public Class Class_Druck_Nutzungsrandbedingungen
    ''' <summary>
    ''' Designation and number are the only values both constructors set. The short constructor
    ''' relies on them alone to identify the entry.
    ''' </summary>
    Private m_Bezeichnung As String
    ''' <summary>
    ''' Nummer is kept as text, so a value such as 007 keeps its leading zeros, and a plain string
    ''' comparison of two numbers would place "10" before "9".
    ''' </summary>
    Private m_Nummer As String
    ''' <summary>
    ''' Daily usage is one of three time-of-day von and bis pairs. The RLT and heating windows
    ''' further down are separate pairs, so changing one window never updates another.
    ''' </summary>
    Private m_Taegliche_Nutzungszeit_von As String
    Private m_Taegliche_Nutzungszeit_bis As String
    Private m_Jaehrliche_Nutzungstage As String
    ''' <summary>
    ''' The daytime and nighttime annual hours are independent fields. Nothing here adds them or
    ''' compares them with the annual usage days, so any total must come from the code reading them.
    ''' </summary>
    Private m_Jaehrliche_Nutzungsstunden_Tag As String
    Private m_Jaehrliche_Nutzungsstunden_Nacht As String
    ''' <summary>
    ''' This RLT window starts a block of operating-time fields. Their declaration order matches the
    ''' constructor parameter order, which is the order callers must follow when passing arguments.
    ''' </summary>
    Private m_Taegliche_Betriebszeit_RLT_von As String
    Private m_Taegliche_Betriebszeit_RLT_bis As String
    ''' <summary>
    ''' A single field covers the yearly operating days for both cooling and heating, unlike the
    ''' daily times, which split RLT and heating into separate pairs.
    ''' </summary>
    Private m_Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung As String
    Private m_Taegliche_Betriebszeit_Heizung_von As String
    Private m_Taegliche_Betriebszeit_Heizung_bis As String
    ''' <summary>
    ''' Each of the four temperature values, the set points and the design limits, is its own
    ''' string. The heating and cooling values are not compared, so any combination is stored as
    ''' given.
    ''' </summary>
    Private m_Raum_Solltemperatur_Heizung As String
    Private m_Raum_Solltemperatur_Kuehlung As String
    Private m_Minimaltemperatur_Auslegung_Heizung As String
    Private m_Maximaltemperatur_Auslegung_Kuehlung As String
    ''' <summary>
    ''' A single value with no von or bis partner, stored as passed in.
    ''' </summary>
    Private m_Temperaturabsenkung_reduzierter_Betrieb As String
    ''' <summary>
    ''' This is kept as a string like every other profile value, so whatever form the caller uses
    ''' reaches the print code unchanged.
    ''' </summary>
    Private m_Feuchteanforderung As String
    ''' <summary>
    ''' The per-person and per-area airflow values sit beside the air change pairs. Each is set and
    ''' read on its own, and none is derived from another.
    ''' </summary>
    Private m_Luftvolumenstrom_personenbezogen As String
    Private m_Luftvolumenstrom_flaechenbezogen As String
    ''' <summary>
    ''' Air change rate is held as a von and bis pair. A second pair follows under the Luft names,
    ''' and the two pairs are stored independently of each other.
    ''' </summary>
    Private m_Luftvolumenstrom_Luftwechsel_von As String
    ''' <summary>
    ''' Closes the first air change pair. Its von partner is declared just above and is assigned in
    ''' the constructor right before it.
    ''' </summary>
    Private m_Luftvolumenstrom_Luftwechsel_bis As String
    Private m_Luftvolumenstrom_Luftwechsel_Luft_von As String
    Private m_Luftvolumenstrom_Luftwechsel_Luft_bis As String
    ''' <summary>
    ''' Both lighting values are held as text, and no culture-aware parsing happens here. A decimal
    ''' comma or point in the caller's string is therefore preserved exactly.
    ''' </summary>
    Private m_Wartungswert_der_Beleuchtung As String
    Private m_Hoehe_der_Nutzebene As String
    ''' <summary>
    ''' Two fields share the Minderungsfaktor prefix. The plain one comes before
    ''' relative_Abwesenheit and Raumindex in both field and parameter order, and the Betriebszeit
    ''' one comes after them.
    ''' </summary>
    Private m_Minderungsfaktor As String
    Private m_relative_Abwesenheit As String
    ''' <summary>
    ''' Sits between the two reduction factors in the parameter list, so a caller that shifts one
    ''' argument by one position would move a factor into this field.
    ''' </summary>
    Private m_Raumindex As String
    Private m_Minderungsfaktor_Betriebszeit As String
    ''' <summary>
    ''' Occupancy density has three tiers named gering, mittel and hoch. The internal gain fields
    ''' below name their tiers tief, mittel and hoch instead, so match on the exact property name
    ''' when mapping between them.
    ''' </summary>
    Private m_Belegungsdichte_gering As String
    ''' <summary>
    ''' The tiers are declared in the order gering, mittel, hoch, and the constructor takes and
    ''' assigns them in that same order.
    ''' </summary>
    Private m_Belegungsdichte_mittel As String
    Private m_Belegungsdichte_hoch As String
    ''' <summary>
    ''' Each internal gain group, for persons and for work aids, holds one Vollnutzung value plus
    ''' three tier values. The heat input fields further down have only the three tiers and no
    ''' Vollnutzung entry.
    ''' </summary>
    Private m_Intern_Personen_Vollnutzung As String
    ''' <summary>
    ''' Within each internal gain group the Vollnutzung value comes first, then tief, mittel and
    ''' hoch. The positional arguments for the group must follow that order.
    ''' </summary>
    Private m_Intern_Personen_tief As String
    Private m_Intern_Personen_mittel As String
    Private m_Intern_Personen_hoch As String
    ''' <summary>
    ''' The persons heat input tiers come directly after the persons group and are stored separately
    ''' from it. No value here is computed from the persons tiers.
    ''' </summary>
    Private m_Intern_Waermezufuhr_Personen_tief As String
    Private m_Intern_Waermezufuhr_Personen_mittel As String
    Private m_Intern_Waermezufuhr_Personen_hoch As String
    ''' <summary>
    ''' The work aids group repeats the persons layout field for field, so each work aids value
    ''' lines up with the persons value of the same tier.
    ''' </summary>
    Private m_Intern_Arbeitshilfen_Vollnutzung As String
    Private m_Intern_Arbeitshilfen_tief As String
    Private m_Intern_Arbeitshilfen_mittel As String
    Private m_Intern_Arbeitshilfen_hoch As String
    ''' <summary>
    ''' These are the last string fields. In the parameter list they come just before the two
    ''' Boolean flags.
    ''' </summary>
    Private m_Intern_Waermezufuhr_Arbeitshilfen_tief As String
    Private m_Intern_Waermezufuhr_Arbeitshilfen_mittel As String
    Private m_Intern_Waermezufuhr_Arbeitshilfen_hoch As String
    ''' <summary>
    ''' Both flags are plain Booleans, so an object built with the short constructor reports False
    ''' for each until it is set explicitly.
    ''' </summary>
    Private m_DIN As Boolean
    ''' <summary>
    ''' The two flags are independent of each other. Setting the no-cooling flag does not clear or
    ''' alter any of the cooling temperature strings.
    ''' </summary>
    Private m_keine_Kuehlfunktion_Referenzgebaeude As Boolean
    ''' <summary>
    ''' Created by the field initializer, so both constructors start with an empty list rather than
    ''' Nothing. Callers can add rows straight away without creating a list first.
    ''' </summary>
    Private m_Nutzungsrandbedingungen As New List(Of Class_Druck_Eingaben_Nutzungsrandbedingungen)

    ''' <summary>
    ''' All 47 profile values are positional String parameters, so arguments passed in the wrong
    ''' order still compile and are simply stored under the wrong names. Callers must follow this
    ''' exact sequence. The DIN flag and the no-cooling flag come last, after every string.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal Nummer As String, ByVal Taegliche_Nutzungszeit_von As String, ByVal Taegliche_Nutzungszeit_bis As String, ByVal Jaehrliche_Nutzungstage As String, ByVal Jaehrliche_Nutzungsstunden_Tag As String, ByVal Jaehrliche_Nutzungsstunden_Nacht As String, ByVal Taegliche_Betriebszeit_RLT_von As String, ByVal Taegliche_Betriebszeit_RLT_bis As String, ByVal Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung As String, ByVal Taegliche_Betriebszeit_Heizung_von As String, ByVal Taegliche_Betriebszeit_Heizung_bis As String, ByVal Raum_Solltemperatur_Heizung As String, ByVal Raum_Solltemperatur_Kuehlung As String, ByVal Minimaltemperatur_Auslegung_Heizung As String, ByVal Maximaltemperatur_Auslegung_Kuehlung As String, ByVal Temperaturabsenkung_reduzierter_Betrieb As String, ByVal Feuchteanforderung As String, ByVal Luftvolumenstrom_personenbezogen As String, ByVal Luftvolumenstrom_flaechenbezogen As String, ByVal Luftvolumenstrom_Luftwechsel_von As String, ByVal Luftvolumenstrom_Luftwechsel_bis As String, ByVal Luftvolumenstrom_Luftwechsel_Luft_von As String, ByVal Luftvolumenstrom_Luftwechsel_Luft_bis As String, ByVal Wartungswert_der_Beleuchtung As String, ByVal Hoehe_der_Nutzebene As String, ByVal Minderungsfaktor As String, ByVal relative_Abwesenheit As String, ByVal Raumindex As String, ByVal Minderungsfaktor_Betriebszeit As String, ByVal Belegungsdichte_gering As String, ByVal Belegungsdichte_mittel As String, ByVal Belegungsdichte_hoch As String, ByVal Intern_Personen_Vollnutzung As String, ByVal Intern_Personen_tief As String, ByVal Intern_Personen_mittel As String, ByVal Intern_Personen_hoch As String, ByVal Intern_Waermezufuhr_Personen_tief As String, ByVal Intern_Waermezufuhr_Personen_mittel As String, ByVal Intern_Waermezufuhr_Personen_hoch As String, ByVal Intern_Arbeitshilfen_Vollnutzung As String, ByVal Intern_Arbeitshilfen_tief As String, ByVal Intern_Arbeitshilfen_mittel As String, ByVal Intern_Arbeitshilfen_hoch As String, ByVal Intern_Waermezufuhr_Arbeitshilfen_tief As String, ByVal Intern_Waermezufuhr_Arbeitshilfen_mittel As String, ByVal Intern_Waermezufuhr_Arbeitshilfen_hoch As String, ByVal DIN As Boolean, ByVal keine_Kuehlfunktion_Referenzgebaeude As Boolean)
        ' The m_ fields are named directly here. The Me prefix used below changes nothing, because
        ' the parameter names lack the m_ prefix and cannot hide the fields.
        m_Bezeichnung = Bezeichnung
        m_Nummer = Nummer
        ' Strings are immutable in .NET, so keeping the passed reference means a caller
        ' reassigning its own variable later does not change this object.
        Me.m_Taegliche_Nutzungszeit_von = Taegliche_Nutzungszeit_von
        Me.m_Taegliche_Nutzungszeit_bis = Taegliche_Nutzungszeit_bis
        Me.m_Jaehrliche_Nutzungstage = Jaehrliche_Nutzungstage
        Me.m_Jaehrliche_Nutzungsstunden_Tag = Jaehrliche_Nutzungsstunden_Tag
        Me.m_Jaehrliche_Nutzungsstunden_Nacht = Jaehrliche_Nutzungsstunden_Nacht
        Me.m_Taegliche_Betriebszeit_RLT_von = Taegliche_Betriebszeit_RLT_von
        Me.m_Taegliche_Betriebszeit_RLT_bis = Taegliche_Betriebszeit_RLT_bis
        ' A single argument fills the combined cooling and heating days. It sits between the RLT
        ' pair and the heating pair in the parameter list.
        Me.m_Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        Me.m_Taegliche_Betriebszeit_Heizung_von = Taegliche_Betriebszeit_Heizung_von
        Me.m_Taegliche_Betriebszeit_Heizung_bis = Taegliche_Betriebszeit_Heizung_bis
        Me.m_Raum_Solltemperatur_Heizung = Raum_Solltemperatur_Heizung
        Me.m_Raum_Solltemperatur_Kuehlung = Raum_Solltemperatur_Kuehlung
        Me.m_Minimaltemperatur_Auslegung_Heizung = Minimaltemperatur_Auslegung_Heizung
        Me.m_Maximaltemperatur_Auslegung_Kuehlung = Maximaltemperatur_Auslegung_Kuehlung
        Me.m_Temperaturabsenkung_reduzierter_Betrieb = Temperaturabsenkung_reduzierter_Betrieb
        Me.m_Feuchteanforderung = Feuchteanforderung
        Me.m_Luftvolumenstrom_personenbezogen = Luftvolumenstrom_personenbezogen
        Me.m_Luftvolumenstrom_flaechenbezogen = Luftvolumenstrom_flaechenbezogen
        ' Four consecutive String parameters fill the two air change pairs. Within each pair, von
        ' comes before bis, and the plain pair comes before the Luft pair.
        Me.m_Luftvolumenstrom_Luftwechsel_von = Luftvolumenstrom_Luftwechsel_von
        Me.m_Luftvolumenstrom_Luftwechsel_bis = Luftvolumenstrom_Luftwechsel_bis
        Me.m_Luftvolumenstrom_Luftwechsel_Luft_von = Luftvolumenstrom_Luftwechsel_Luft_von
        Me.m_Luftvolumenstrom_Luftwechsel_Luft_bis = Luftvolumenstrom_Luftwechsel_Luft_bis
        Me.m_Wartungswert_der_Beleuchtung = Wartungswert_der_Beleuchtung
        Me.m_Hoehe_der_Nutzebene = Hoehe_der_Nutzebene
        Me.m_Minderungsfaktor = Minderungsfaktor
        Me.m_relative_Abwesenheit = relative_Abwesenheit
        Me.m_Raumindex = Raumindex
        Me.m_Minderungsfaktor_Betriebszeit = Minderungsfaktor_Betriebszeit
        ' The occupancy tiers are taken in the order gering, mittel, hoch, the same order in which
        ' the fields are declared.
        Me.m_Belegungsdichte_gering = Belegungsdichte_gering
        Me.m_Belegungsdichte_mittel = Belegungsdichte_mittel
        Me.m_Belegungsdichte_hoch = Belegungsdichte_hoch
        ' Vollnutzung is passed and assigned before the tief value of its group. The work aids
        ' group below follows the same pattern.
        Me.m_Intern_Personen_Vollnutzung = Intern_Personen_Vollnutzung
        Me.m_Intern_Personen_tief = Intern_Personen_tief
        Me.m_Intern_Personen_mittel = Intern_Personen_mittel
        Me.m_Intern_Personen_hoch = Intern_Personen_hoch
        Me.m_Intern_Waermezufuhr_Personen_tief = Intern_Waermezufuhr_Personen_tief
        Me.m_Intern_Waermezufuhr_Personen_mittel = Intern_Waermezufuhr_Personen_mittel
        Me.m_Intern_Waermezufuhr_Personen_hoch = Intern_Waermezufuhr_Personen_hoch
        ' The work aids assignments mirror the persons block above. A line added to one block
        ' usually has a counterpart in the other.
        Me.m_Intern_Arbeitshilfen_Vollnutzung = Intern_Arbeitshilfen_Vollnutzung
        Me.m_Intern_Arbeitshilfen_tief = Intern_Arbeitshilfen_tief
        Me.m_Intern_Arbeitshilfen_mittel = Intern_Arbeitshilfen_mittel
        Me.m_Intern_Arbeitshilfen_hoch = Intern_Arbeitshilfen_hoch
        Me.m_Intern_Waermezufuhr_Arbeitshilfen_tief = Intern_Waermezufuhr_Arbeitshilfen_tief
        Me.m_Intern_Waermezufuhr_Arbeitshilfen_mittel = Intern_Waermezufuhr_Arbeitshilfen_mittel
        Me.m_Intern_Waermezufuhr_Arbeitshilfen_hoch = Intern_Waermezufuhr_Arbeitshilfen_hoch
        ' The two flags are assigned last, matching their position at the end of the parameter
        ' list.
        Me.m_DIN = DIN
        Me.m_keine_Kuehlfunktion_Referenzgebaeude = keine_Kuehlfunktion_Referenzgebaeude

    End Sub

    ''' <summary>
    ''' Sets only the designation and number. Every other string field stays Nothing and both flags
    ''' stay False until the properties are assigned. Print code reading an unset field gets
    ''' Nothing, not an empty string.
    ''' </summary>
    Public Sub New(ByVal Bezeichnung As String, ByVal Nummer As String)
        ' Calling this constructor and then assigning every property, both flags included, leaves
        ' the object in the same state the long constructor would produce.
        m_Bezeichnung = Bezeichnung
        m_Nummer = Nummer
    End Sub
    ''' <summary>
    ''' The setter can later replace the name given at construction. It does not check for Nothing,
    ''' and it does not check for duplicates among other entries.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(value As String)
            m_Bezeichnung = value
        End Set
    End Property
    ''' <summary>
    ''' Nummer can also be reassigned after construction. Nothing links it to Bezeichnung, so either
    ''' one can change without the other.
    ''' </summary>
    Public Property Nummer() As String
        Get
            Return m_Nummer
        End Get
        Set(value As String)
            m_Nummer = value
        End Set
    End Property
#Region "Eigenschaften"
    ''' <summary>
    ''' The setters store whatever they are given. A von value is not checked against its bis
    ''' partner, and numbers are not validated, so a later end time or a non-numeric entry passes
    ''' through unchanged.
    ''' </summary>
    Public Property Taegliche_Nutzungszeit_von() As String
        Get
            Return m_Taegliche_Nutzungszeit_von
        End Get
        Set(value As String)
            m_Taegliche_Nutzungszeit_von = value
        End Set
    End Property
    ''' <summary>
    ''' Pairs with Taegliche_Nutzungszeit_von. Only the raw text is kept, so a reader that needs a
    ''' time span must parse both strings itself.
    ''' </summary>
    Public Property Taegliche_Nutzungszeit_bis() As String
        Get
            Return m_Taegliche_Nutzungszeit_bis
        End Get
        Set(value As String)
            m_Taegliche_Nutzungszeit_bis = value
        End Set
    End Property
    ''' <summary>
    ''' An empty string and Nothing are both accepted and stored as given, so print code that needs
    ''' a number has to handle both cases.
    ''' </summary>
    Public Property Jaehrliche_Nutzungstage() As String
        Get
            Return m_Jaehrliche_Nutzungstage
        End Get
        Set(value As String)
            m_Jaehrliche_Nutzungstage = value
        End Set
    End Property
    ''' <summary>
    ''' Set independently of the Nacht value below. Assigning one never changes the other.
    ''' </summary>
    Public Property Jaehrliche_Nutzungsstunden_Tag() As String
        Get
            Return m_Jaehrliche_Nutzungsstunden_Tag
        End Get
        Set(value As String)
            m_Jaehrliche_Nutzungsstunden_Tag = value
        End Set
    End Property
    Public Property Jaehrliche_Nutzungsstunden_Nacht() As String
        Get
            Return m_Jaehrliche_Nutzungsstunden_Nacht
        End Get
        Set(value As String)
            m_Jaehrliche_Nutzungsstunden_Nacht = value
        End Set
    End Property
    ''' <summary>
    ''' Start of the RLT daily window. It is separate from Taegliche_Betriebszeit_Heizung_von, even
    ''' when a caller passes the same time to both.
    ''' </summary>
    Public Property Taegliche_Betriebszeit_RLT_von() As String
        Get
            Return m_Taegliche_Betriebszeit_RLT_von
        End Get
        Set(value As String)
            m_Taegliche_Betriebszeit_RLT_von = value
        End Set
    End Property
    Public Property Taegliche_Betriebszeit_RLT_bis() As String
        Get
            Return m_Taegliche_Betriebszeit_RLT_bis
        End Get
        Set(value As String)
            m_Taegliche_Betriebszeit_RLT_bis = value
        End Set
    End Property
    ''' <summary>
    ''' One combined count rather than separate cooling and heating values. A layout that shows the
    ''' two apart would print this same string twice.
    ''' </summary>
    Public Property Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung() As String
        Get
            Return m_Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung
        End Get
        Set(value As String)
            m_Jaehrliche_Betriebstage_RLT_Kuehlung_Heizung = value
        End Set
    End Property
    Public Property Taegliche_Betriebszeit_Heizung_von() As String
        Get
            Return m_Taegliche_Betriebszeit_Heizung_von
        End Get
        Set(value As String)
            m_Taegliche_Betriebszeit_Heizung_von = value
        End Set
    End Property
    Public Property Taegliche_Betriebszeit_Heizung_bis() As String
        Get
            Return m_Taegliche_Betriebszeit_Heizung_bis
        End Get
        Set(value As String)
            m_Taegliche_Betriebszeit_Heizung_bis = value
        End Set
    End Property
    ''' <summary>
    ''' The heating set point is never compared with the cooling set point, so the two strings can
    ''' hold any pair of values.
    ''' </summary>
    Public Property Raum_Solltemperatur_Heizung() As String
        Get
            Return m_Raum_Solltemperatur_Heizung
        End Get
        Set(value As String)
            m_Raum_Solltemperatur_Heizung = value
        End Set
    End Property
    Public Property Raum_Solltemperatur_Kuehlung() As String
        Get
            Return m_Raum_Solltemperatur_Kuehlung
        End Get
        Set(value As String)
            m_Raum_Solltemperatur_Kuehlung = value
        End Set
    End Property
    ''' <summary>
    ''' The design minimum is separate from the heating set point above and is not derived from it.
    ''' </summary>
    Public Property Minimaltemperatur_Auslegung_Heizung() As String
        Get
            Return m_Minimaltemperatur_Auslegung_Heizung
        End Get
        Set(value As String)
            m_Minimaltemperatur_Auslegung_Heizung = value
        End Set
    End Property
    Public Property Maximaltemperatur_Auslegung_Kuehlung() As String
        Get
            Return m_Maximaltemperatur_Auslegung_Kuehlung
        End Get
        Set(value As String)
            m_Maximaltemperatur_Auslegung_Kuehlung = value
        End Set
    End Property
    Public Property Temperaturabsenkung_reduzierter_Betrieb() As String
        Get
            Return m_Temperaturabsenkung_reduzierter_Betrieb
        End Get
        Set(value As String)
            m_Temperaturabsenkung_reduzierter_Betrieb = value
        End Set
    End Property
    Public Property Feuchteanforderung() As String
        Get
            Return m_Feuchteanforderung
        End Get
        Set(value As String)
            m_Feuchteanforderung = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here multiplies the per-person value by an occupancy value, so any combined airflow
    ''' figure comes from the reader.
    ''' </summary>
    Public Property Luftvolumenstrom_personenbezogen() As String
        Get
            Return m_Luftvolumenstrom_personenbezogen
        End Get
        Set(value As String)
            m_Luftvolumenstrom_personenbezogen = value
        End Set
    End Property
    Public Property Luftvolumenstrom_flaechenbezogen() As String
        Get
            Return m_Luftvolumenstrom_flaechenbezogen
        End Get
        Set(value As String)
            m_Luftvolumenstrom_flaechenbezogen = value
        End Set
    End Property
    ''' <summary>
    ''' First air change pair. The Luft pair further down uses separate fields and has its own
    ''' properties.
    ''' </summary>
    Public Property Luftvolumenstrom_Luftwechsel_von() As String
        Get
            Return m_Luftvolumenstrom_Luftwechsel_von
        End Get
        Set(value As String)
            m_Luftvolumenstrom_Luftwechsel_von = value
        End Set
    End Property
    Public Property Luftvolumenstrom_Luftwechsel_bis() As String
        Get
            Return m_Luftvolumenstrom_Luftwechsel_bis
        End Get
        Set(value As String)
            m_Luftvolumenstrom_Luftwechsel_bis = value
        End Set
    End Property
    Public Property Luftvolumenstrom_Luftwechsel_Luft_von() As String
        Get
            Return m_Luftvolumenstrom_Luftwechsel_Luft_von
        End Get
        Set(value As String)
            m_Luftvolumenstrom_Luftwechsel_Luft_von = value
        End Set
    End Property
    Public Property Luftvolumenstrom_Luftwechsel_Luft_bis() As String
        Get
            Return m_Luftvolumenstrom_Luftwechsel_Luft_bis
        End Get
        Set(value As String)
            m_Luftvolumenstrom_Luftwechsel_Luft_bis = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the caller's text unchanged, so any separator or unit text in the original string
    ''' appears in print exactly as entered.
    ''' </summary>
    Public Property Wartungswert_der_Beleuchtung() As String
        Get
            Return m_Wartungswert_der_Beleuchtung
        End Get
        Set(value As String)
            m_Wartungswert_der_Beleuchtung = value
        End Set
    End Property
    Public Property Hoehe_der_Nutzebene() As String
        Get
            Return m_Hoehe_der_Nutzebene
        End Get
        Set(value As String)
            m_Hoehe_der_Nutzebene = value
        End Set
    End Property
    ''' <summary>
    ''' Declared without the empty parentheses used by the neighbouring properties. Visual Basic
    ''' treats both forms the same, so callers access it the same way.
    ''' </summary>
    Public Property Minderungsfaktor As String
        Get
            Return m_Minderungsfaktor
        End Get
        Set(value As String)
            m_Minderungsfaktor = value
        End Set
    End Property
    Public Property relative_Abwesenheit() As String
        Get
            Return m_relative_Abwesenheit
        End Get
        Set(value As String)
            m_relative_Abwesenheit = value
        End Set
    End Property
    Public Property Raumindex() As String
        Get
            Return m_Raumindex
        End Get
        Set(value As String)
            m_Raumindex = value
        End Set
    End Property
    ''' <summary>
    ''' This is a different field from the plain Minderungsfaktor above. Writing to one leaves the
    ''' other untouched.
    ''' </summary>
    Public Property Minderungsfaktor_Betriebszeit() As String
        Get
            Return m_Minderungsfaktor_Betriebszeit
        End Get
        Set(value As String)
            m_Minderungsfaktor_Betriebszeit = value
        End Set
    End Property
    Public Property Belegungsdichte_gering() As String
        Get
            Return m_Belegungsdichte_gering
        End Get
        Set(value As String)
            m_Belegungsdichte_gering = value
        End Set
    End Property
    Public Property Belegungsdichte_mittel() As String
        Get
            Return m_Belegungsdichte_mittel
        End Get
        Set(value As String)
            m_Belegungsdichte_mittel = value
        End Set
    End Property
    Public Property Belegungsdichte_hoch() As String
        Get
            Return m_Belegungsdichte_hoch
        End Get
        Set(value As String)
            m_Belegungsdichte_hoch = value
        End Set
    End Property
    ''' <summary>
    ''' The persons Vollnutzung value is stored apart from the three persons tiers that follow it.
    ''' </summary>
    Public Property Intern_Personen_Vollnutzung() As String
        Get
            Return m_Intern_Personen_Vollnutzung
        End Get
        Set(value As String)
            m_Intern_Personen_Vollnutzung = value
        End Set
    End Property
    Public Property Intern_Personen_tief() As String
        Get
            Return m_Intern_Personen_tief
        End Get
        Set(value As String)
            m_Intern_Personen_tief = value
        End Set
    End Property
    Public Property Intern_Personen_mittel() As String
        Get
            Return m_Intern_Personen_mittel
        End Get
        Set(value As String)
            m_Intern_Personen_mittel = value
        End Set
    End Property
    Public Property Intern_Personen_hoch() As String
        Get
            Return m_Intern_Personen_hoch
        End Get
        Set(value As String)
            m_Intern_Personen_hoch = value
        End Set
    End Property
    ''' <summary>
    ''' This property does not read from Intern_Personen_tief, so the two properties can hold
    ''' different text for the same tier.
    ''' </summary>
    Public Property Intern_Waermezufuhr_Personen_tief() As String
        Get
            Return m_Intern_Waermezufuhr_Personen_tief
        End Get
        Set(value As String)
            m_Intern_Waermezufuhr_Personen_tief = value
        End Set
    End Property
    Public Property Intern_Waermezufuhr_Personen_mittel() As String
        Get
            Return m_Intern_Waermezufuhr_Personen_mittel
        End Get
        Set(value As String)
            m_Intern_Waermezufuhr_Personen_mittel = value
        End Set
    End Property
    Public Property Intern_Waermezufuhr_Personen_hoch() As String
        Get
            Return m_Intern_Waermezufuhr_Personen_hoch
        End Get
        Set(value As String)
            m_Intern_Waermezufuhr_Personen_hoch = value
        End Set
    End Property
    ''' <summary>
    ''' Opens the work aids group, which has the same layout as the persons group: Vollnutzung
    ''' first, then tief, mittel, hoch.
    ''' </summary>
    Public Property Intern_Arbeitshilfen_Vollnutzung() As String
        Get
            Return m_Intern_Arbeitshilfen_Vollnutzung
        End Get
        Set(value As String)
            m_Intern_Arbeitshilfen_Vollnutzung = value
        End Set
    End Property
    Public Property Intern_Arbeitshilfen_tief() As String
        Get
            Return m_Intern_Arbeitshilfen_tief
        End Get
        Set(value As String)
            m_Intern_Arbeitshilfen_tief = value
        End Set
    End Property
    Public Property Intern_Arbeitshilfen_mittel() As String
        Get
            Return m_Intern_Arbeitshilfen_mittel
        End Get
        Set(value As String)
            m_Intern_Arbeitshilfen_mittel = value
        End Set
    End Property
    Public Property Intern_Arbeitshilfen_hoch() As String
        Get
            Return m_Intern_Arbeitshilfen_hoch
        End Get
        Set(value As String)
            m_Intern_Arbeitshilfen_hoch = value
        End Set
    End Property
    ''' <summary>
    ''' The work aids heat input properties use the same order and tier names as the persons heat
    ''' input properties.
    ''' </summary>
    Public Property Intern_Waermezufuhr_Arbeitshilfen_tief() As String
        Get
            Return m_Intern_Waermezufuhr_Arbeitshilfen_tief
        End Get
        Set(value As String)
            m_Intern_Waermezufuhr_Arbeitshilfen_tief = value
        End Set
    End Property
    Public Property Intern_Waermezufuhr_Arbeitshilfen_mittel() As String
        Get
            Return m_Intern_Waermezufuhr_Arbeitshilfen_mittel
        End Get
        Set(value As String)
            m_Intern_Waermezufuhr_Arbeitshilfen_mittel = value
        End Set
    End Property
    Public Property Intern_Waermezufuhr_Arbeitshilfen_hoch() As String
        Get
            Return m_Intern_Waermezufuhr_Arbeitshilfen_hoch
        End Get
        Set(value As String)
            m_Intern_Waermezufuhr_Arbeitshilfen_hoch = value
        End Set
    End Property
    ''' <summary>
    ''' A plain Boolean has no unset state, so a False left by the short constructor looks exactly
    ''' like a False set on purpose.
    ''' </summary>
    Public Property DIN() As Boolean
        Get
            Return m_DIN
        End Get
        Set(value As Boolean)
            m_DIN = value
        End Set
    End Property
    ''' <summary>
    ''' Changing this flag after construction does not touch any stored string.
    ''' </summary>
    Public Property keine_Kuehlfunktion_Referenzgebaeude() As Boolean
        Get
            Return m_keine_Kuehlfunktion_Referenzgebaeude
        End Get
        Set(value As Boolean)
            m_keine_Kuehlfunktion_Referenzgebaeude = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The getter returns the stored list itself, not a copy, so rows added by a caller show up
    ''' here. The setter replaces the list outright. Assigning Nothing leaves the getter returning
    ''' Nothing, so code that iterates it would then need a null check.
    ''' </summary>
    Public Property Nutzungsrandbedingungen As List(Of Class_Druck_Eingaben_Nutzungsrandbedingungen)
        Get
            ' Returns whichever list was assigned last, or the one created by the field
            ' initializer if the setter was never used.
            Return m_Nutzungsrandbedingungen
        End Get
        Set(value As List(Of Class_Druck_Eingaben_Nutzungsrandbedingungen))
            ' Replacing the list cuts off any reference a caller kept to the earlier list. Rows
            ' added through that old reference no longer appear here.
            m_Nutzungsrandbedingungen = value
        End Set
    End Property
End Class
