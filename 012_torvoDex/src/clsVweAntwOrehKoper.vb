''' <summary>
''' Carries sixteen values (thirteen strings, two dates and one integer) for COM clients. The
''' constructor fills every private field from its arguments, and each property then reads or writes
''' one field with no checks or conversion. Setters return early when the new value equals the
''' stored one, which only matters in the Nothing and "" case described below. The three GUID
''' constants repeat the ComClass attribute's class, interface and events identifiers and stay
''' meaningful only while they match it.
''' </summary>
<ComClass("E14F92D2-7C87-4C04-AFE4-642C653686A9", "BECD79E6-4251-4A0B-905E-B54C58757FF1", "5D8EF7B5-1C58-4A00-9806-03350DAC94D2")> Public Class clsVweAntwOrehKoper

#Region "COM GUIDs"
    ''' <summary>
    ''' These constants are copies of the attribute's GUIDs for code that needs them; changing one
    ''' without the attribute leaves the two out of step.
    ''' </summary>
    Public Const ClassId As String = "E14F92D2-7C87-4C04-AFE4-642C653686A9"
    Public Const InterfaceId As String = "BECD79E6-4251-4A0B-905E-B54C58757FF1"
    Public Const EventsId As String = "5D8EF7B5-1C58-4A00-9806-03350DAC94D2"
#End Region

    ''' <summary>
    ''' Each field is set from its argument in parameter order with no validation, so Nothing, empty
    ''' strings and default dates are stored as given. This is the only constructor, so there is no
    ''' parameterless one; COM clients cannot create the class directly and receive instances built
    ''' by .NET code.
    ''' </summary>
    Public Sub New(ByVal parachternaam As String, ByVal pargeboortedatum As Date, ByVal parhuisnummer As Integer, ByVal parhuisnummertoevoeging As String, ByVal parlandcode As String, ByVal parlegitimatiedatum As Date, ByVal parlegitimatielandcode As String, ByVal parlegitimatienummer As String, ByVal parlegitimatieplaats As String, ByVal parlegitimatiesoortcode As String, ByVal parpostcode As String, ByVal parstraat As String, ByVal partussenvoegsels As String, ByVal parvoorletters As String, ByVal parvoornaam As String, ByVal parwoonplaats As String)
        ' Field initializers run right after this base call, so the "" defaults are applied first
        ' and then replaced by the assignments below; a Nothing argument therefore leaves its
        ' field Nothing rather than "".
        MyBase.New()
        Varachternaam = parachternaam
        Vargeboortedatum = pargeboortedatum
        Varhuisnummer = parhuisnummer
        Varhuisnummertoevoeging = parhuisnummertoevoeging
        Varlandcode = parlandcode
        Varlegitimatiedatum = parlegitimatiedatum
        Varlegitimatielandcode = parlegitimatielandcode
        Varlegitimatienummer = parlegitimatienummer
        Varlegitimatieplaats = parlegitimatieplaats
        Varlegitimatiesoortcode = parlegitimatiesoortcode
        Varpostcode = parpostcode
        Varstraat = parstraat
        Vartussenvoegsels = partussenvoegsels
        Varvoorletters = parvoorletters
        Varvoornaam = parvoornaam
        Varwoonplaats = parwoonplaats
    End Sub

    Public Property prpachternaam() As String
        Get
            prpachternaam = Varachternaam
        End Get
        Set(ByVal value As String)
            ' VB string equality treats Nothing and "" as equal, so if the field holds Nothing
            ' from the constructor and "" is assigned, the setter exits and the field stays
            ' Nothing; every string property in this class behaves the same way.
            If Varachternaam = value Then Exit Property
            Varachternaam = value
        End Set
    End Property

    Public Property prpgeboortedatum() As Date
        Get
            prpgeboortedatum = Vargeboortedatum
        End Get
        Set(ByVal value As Date)
            ' Date equality compares the full value, time part included, so assigning the same day
            ' with a different time still replaces the field.
            If Vargeboortedatum = value Then Exit Property
            Vargeboortedatum = value
        End Set
    End Property

    Public Property prphuisnummer() As Integer
        Get
            prphuisnummer = Varhuisnummer
        End Get
        Set(ByVal value As Integer)
            If Varhuisnummer = value Then Exit Property
            Varhuisnummer = value
        End Set
    End Property

    Public Property prphuisnummertoevoeging() As String
        Get
            prphuisnummertoevoeging = Varhuisnummertoevoeging
        End Get
        Set(ByVal value As String)
            If Varhuisnummertoevoeging = value Then Exit Property
            Varhuisnummertoevoeging = value
        End Set
    End Property

    Public Property prplandcode() As String
        Get
            prplandcode = Varlandcode
        End Get
        Set(ByVal value As String)
            If Varlandcode = value Then Exit Property
            Varlandcode = value
        End Set
    End Property

    Public Property prplegitimatiedatum() As Date
        Get
            prplegitimatiedatum = Varlegitimatiedatum
        End Get
        Set(ByVal value As Date)
            If Varlegitimatiedatum = value Then Exit Property
            Varlegitimatiedatum = value
        End Set
    End Property

    Public Property prplegitimatielandcode() As String
        Get
            prplegitimatielandcode = Varlegitimatielandcode
        End Get
        Set(ByVal value As String)
            If Varlegitimatielandcode = value Then Exit Property
            Varlegitimatielandcode = value
        End Set
    End Property

    Public Property prplegitimatienummer() As String
        Get
            prplegitimatienummer = Varlegitimatienummer
        End Get
        Set(ByVal value As String)
            If Varlegitimatienummer = value Then Exit Property
            Varlegitimatienummer = value
        End Set
    End Property

    Public Property prplegitimatieplaats() As String
        Get
            prplegitimatieplaats = Varlegitimatieplaats
        End Get
        Set(ByVal value As String)
            If Varlegitimatieplaats = value Then Exit Property
            Varlegitimatieplaats = value
        End Set
    End Property

    Public Property prplegitimatiesoortcode() As String
        Get
            prplegitimatiesoortcode = Varlegitimatiesoortcode
        End Get
        Set(ByVal value As String)
            If Varlegitimatiesoortcode = value Then Exit Property
            Varlegitimatiesoortcode = value
        End Set
    End Property

    Public Property prppostcode() As String
        Get
            prppostcode = Varpostcode
        End Get
        Set(ByVal value As String)
            If Varpostcode = value Then Exit Property
            Varpostcode = value
        End Set
    End Property

    Public Property prpstraat() As String
        Get
            prpstraat = Varstraat
        End Get
        Set(ByVal value As String)
            If Varstraat = value Then Exit Property
            Varstraat = value
        End Set
    End Property

    Public Property prptussenvoegsels() As String
        Get
            prptussenvoegsels = Vartussenvoegsels
        End Get
        Set(ByVal value As String)
            If Vartussenvoegsels = value Then Exit Property
            Vartussenvoegsels = value
        End Set
    End Property

    Public Property prpvoorletters() As String
        Get
            prpvoorletters = Varvoorletters
        End Get
        Set(ByVal value As String)
            If Varvoorletters = value Then Exit Property
            Varvoorletters = value
        End Set
    End Property

    Public Property prpvoornaam() As String
        Get
            prpvoornaam = Varvoornaam
        End Get
        Set(ByVal value As String)
            If Varvoornaam = value Then Exit Property
            Varvoornaam = value
        End Set
    End Property

    Public Property prpwoonplaats() As String
        Get
            prpwoonplaats = Varwoonplaats
        End Get
        Set(ByVal value As String)
            If Varwoonplaats = value Then Exit Property
            Varwoonplaats = value
        End Set
    End Property

    ''' <summary>
    ''' Backing fields for the properties above; each is written only by the constructor and by its
    ''' own setter.
    ''' </summary>
    Private Varachternaam As String = ""
    ''' <summary>
    ''' The date fields have no initializer, but the constructor always assigns them, so they hold
    ''' exactly what the caller passed, Date.MinValue included.
    ''' </summary>
    Private Vargeboortedatum As Date
    Private Varhuisnummer As Integer
    Private Varhuisnummertoevoeging As String = ""
    Private Varlandcode As String = ""
    Private Varlegitimatiedatum As Date
    Private Varlegitimatielandcode As String = ""
    Private Varlegitimatienummer As String = ""
    Private Varlegitimatieplaats As String = ""
    Private Varlegitimatiesoortcode As String = ""
    Private Varpostcode As String = ""
    Private Varstraat As String = ""
    Private Vartussenvoegsels As String = ""
    Private Varvoorletters As String = ""
    Private Varvoornaam As String = ""
    Private Varwoonplaats As String = ""
End Class
