''' <summary>
''' Holds one vehicle record for COM clients: chassis number, duplicate code, registration, report
''' code, a counter reading with its unit, and a flag saying there is no counter. The parameterised
''' constructor turns raw string codes into this typed state. The status code decides whether a
''' reading is kept at all, and a unit string is mapped onto enmTellerEenheid. The parameterless
''' constructor leaves strings empty, the reading at 0, the unit at the enum's zero value and the
''' flag False. Setters only store values, so the reading and the flag never adjust each other after
''' construction.
''' </summary>
<Microsoft.VisualBasic.ComClass("D422D626-8488-4D9D-86C9-7951F5614DD1", "CE690F8E-E692-4C96-86C3-B70766787D86", "BE742A28-0272-44C9-B640-2F2DB6A0EB9F")> _
Public Class clsVweAntwVoertuig
    ''' <summary>
    ''' These constants repeat the GUIDs in the ComClass attribute above. Changing one without the
    ''' other makes them disagree, and changing either changes the identity COM clients are
    ''' registered against.
    ''' </summary>
    Public Const ClassId As String = "D422D626-8488-4D9D-86C9-7951F5614DD1"
    Public Const InterfaceId As String = "CE690F8E-E692-4C96-86C3-B70766787D86"
    Public Const EventsId As String = "BE742A28-0272-44C9-B640-2F2DB6A0EB9F"

    Private varChassisnummer As String = ""
    Private varDuplicaatcode As String = ""
    Private varKenteken As String = ""
    Private varMeldcode As String = ""
    ''' <summary>
    ''' Stays at the enum's zero value when the constructor takes the no-counter branch, because
    ''' that branch never assigns a unit.
    ''' </summary>
    Private varAfstandseenheidtellerstand As enmTellerEenheid
    Private varKilometerStand As Integer
    Private _prpGeenTeller As Boolean

    ''' <summary>
    ''' ComClass needs a public parameterless constructor so COM clients can create the object;
    ''' every field keeps its initial value.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Example: status "X" with reading 12345 gives prpGeenTeller True and reading 0. Status ""
    ''' with unit "KM" and 12345 gives kilometres and 12345. Unit "M" gives miles.
    ''' </summary>
    Public Sub New(ByVal parChassisnummer As String, ByVal parDuplicaatcode As String, ByVal parKenteken As String, ByVal parMeldcode As String, ByVal parAfstandseenheidtellerstand As String, ByVal parTellerstand As Int32, ByVal parStatuscodetellerstand As String)
        MyBase.New()
        varChassisnummer = parChassisnummer
        varDuplicaatcode = parDuplicaatcode
        varKenteken = parKenteken
        varMeldcode = parMeldcode

        ' The status code is checked first. Any "X" means no counter: the reading becomes 0
        ' whatever parTellerstand holds, and the unit is left at its default. A Nothing status
        ' code counts as a counter.
        If parStatuscodetellerstand IsNot Nothing AndAlso parStatuscodetellerstand.Contains("X") Then
            prpGeenTeller = True
            prpKilometerStand = 0
        Else
            prpGeenTeller = False
            ' Contains is case-sensitive, so only an uppercase K selects kilometres; "k", "" or
            ' anything else selects miles. parAfstandseenheidtellerstand must not be Nothing here,
            ' because calling Contains on Nothing throws a NullReferenceException.
            If parAfstandseenheidtellerstand.Contains("K") Then
                prpAfstandseenheidtellerstand = enmTellerEenheid.encKilometer
            Else
                prpAfstandseenheidtellerstand = enmTellerEenheid.encMiles
            End If
            ' The reading is stored unconverted, so prpKilometerStand holds a mile count when the
            ' unit is miles.
            prpKilometerStand = parTellerstand
        End If


    End Sub

    Property prpAfstandseenheidtellerstand() As enmTellerEenheid
        Set(ByVal Value As enmTellerEenheid)
            varAfstandseenheidtellerstand = Value
        End Set
        Get
            Return (varAfstandseenheidtellerstand)
        End Get
    End Property
    Property prpKilometerStand() As Integer
        Set(ByVal Value As Integer)
            varKilometerStand = Value
        End Set
        Get
            Return (varKilometerStand)
        End Get
    End Property

    Property prpChassisnummer() As String
        Set(Value As String)
            ' VB's string "=" treats Nothing and "" as equal, so assigning Nothing while the field
            ' holds "" exits early and the field stays "".
            If varChassisnummer = Value Then Exit Property
            varChassisnummer = Value
        End Set
        Get
            Return varChassisnummer
        End Get
    End Property
    Property prpDuplicaatcode() As String
        Set(Value As String)
            If varDuplicaatcode = Value Then Exit Property
            varDuplicaatcode = Value
        End Set
        Get
            Return varDuplicaatcode
        End Get
    End Property
    Property prpKenteken() As String
        Set(Value As String)
            If varKenteken = Value Then Exit Property
            varKenteken = Value
        End Set
        Get
            Return varKenteken
        End Get
    End Property
    Property prpMeldcode() As String
        Set(Value As String)
            If varMeldcode = Value Then Exit Property
            varMeldcode = Value
        End Set
        Get
            Return varMeldcode
        End Get
    End Property
    ''' <summary>
    ''' Setting this after construction leaves prpKilometerStand unchanged; only the constructor
    ''' ties the flag to a zero reading.
    ''' </summary>
    Public Property prpGeenTeller As Boolean
        Get
            Return _prpGeenTeller
        End Get
        Set(value As Boolean)
            _prpGeenTeller = value
        End Set
    End Property
End Class
