''' <summary>
''' Holds one vehicle answer record as a COM-creatable class, so COM clients can create it with
''' CreateObject and read or write each value through a property. The parameterized constructor
''' copies most arguments straight into private fields. It uses the status code and distance unit
''' strings only to derive the no-odometer flag and the odometer unit, and does not keep them. Every
''' property except prpControleLetter wraps one of those fields with a setter that assigns only when
''' the new value differs. The fields share no other state, and the properties can be used in any
''' order.
''' </summary>
<ComClass(clsVweOrbAntwVoertuig.ClassId, clsVweOrbAntwVoertuig.InterfaceId, _
    clsVweOrbAntwVoertuig.EventsId)> _
Public Class clsVweOrbAntwVoertuig

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "CA84B497-402B-4BC0-BC47-CB701303B42A"
    Public Const InterfaceId As String = "A00CACB7-081A-47AD-9FCB-D0028DD5F047"
    Public Const EventsId As String = "B77C9358-A8D8-4826-B383-BB186CE75801"
#End Region


    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters. Otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Private varAntwBlokkerenBijWokStatus As Boolean
    Private varAntwDuplicaatcode As String = ""
    Private varAntwKenmerkvrijwaring As String = ""
    Private varAntwKenteken As String = ""
    Private varAntwKilometerstand As Integer
    Private varAntwMeldcode As String = ""
    Private varAntwRdwVerkoperNummer As String = ""
    ''' <summary>
    ''' Set only by the parameterized constructor or prpAntwGeenTeller. After the parameterless
    ''' constructor it is False and varAntwTellerEenheid holds the enum default.
    ''' </summary>
    Private varAntwGeenTeller As Boolean
    Private varAntwTellerEenheid As enmTellerEenheid


    ''' <summary>
    ''' Leaves the strings at "", the Booleans False, the reading 0 and prpControleLetter Nothing,
    ''' since the auto-property has no initializer.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal parblokkerenbijwokstatus As Boolean, _
                   ByVal parduplicaatcode As String, _
                   ByVal parkenmerkvrijwaring As String, _
                   ByVal parkenteken As String, _
                   ByVal parstatuscodetellerstand As String, _
                   ByVal parkilometerstand As Integer, _
                   ByVal parAfstandseenheidTellerstand As String, _
                   ByVal parmeldcode As String, _
                   ByVal parrdwverkopernummer As String, _
                   ByVal parControleLetter As String)

        ' Arguments are stored as given, so a Nothing string argument replaces the "" initializer
        ' of its field.
        varAntwBlokkerenBijWokStatus = parblokkerenbijwokstatus
        varAntwDuplicaatcode = parduplicaatcode
        varAntwKenmerkvrijwaring = parkenmerkvrijwaring
        varAntwKenteken = parkenteken
        varAntwKilometerstand = parkilometerstand
        varAntwMeldcode = parmeldcode

        ' Any "X" anywhere in the status code means the car has no odometer, and then the unit is
        ' never set, so it keeps the enum's default value. A Nothing status code counts as an
        ' odometer.
        If parstatuscodetellerstand IsNot Nothing AndAlso parstatuscodetellerstand.Contains("X") Then
            ' For example, "0X" or "X1" sets the flag, while "01" or "" goes to the branch below.
            varAntwGeenTeller = True
        Else
            varAntwGeenTeller = False
            'Miles of km bepalen op binnenkomende code
            If parAfstandseenheidTellerstand.Contains("K") Then
                varAntwTellerEenheid = enmTellerEenheid.encKilometer
            Else
                varAntwTellerEenheid = enmTellerEenheid.encMiles
            End If
        End If

        varAntwRdwVerkoperNummer = parrdwverkopernummer
        prpControleLetter = parControleLetter

    End Sub

    Public Property prpAntwBlokkerenBijWokStatus() As Boolean
        Get
            Return Me.varAntwBlokkerenBijWokStatus
        End Get
        Set(ByVal value As Boolean)
            If (Me.varAntwBlokkerenBijWokStatus <> value) Then
                Me.varAntwBlokkerenBijWokStatus = value
            End If
        End Set
    End Property

    Public Property prpAntDuplicaatcode() As String
        Get
            Return Me.varAntwDuplicaatcode
        End Get
        Set(ByVal value As String)
            ' VB string <> treats Nothing and "" as equal, so setting Nothing over "" (or "" over
            ' Nothing) leaves the field unchanged. The same holds for the other string setters.
            If (Me.varAntwDuplicaatcode <> value) Then
                Me.varAntwDuplicaatcode = value
            End If
        End Set
    End Property

    Public Property prpAntwKenmerkvrijwaring() As String
        Get
            Return Me.varAntwKenmerkvrijwaring
        End Get
        Set(ByVal value As String)
            If (Me.varAntwKenmerkvrijwaring <> value) Then
                Me.varAntwKenmerkvrijwaring = value
            End If
        End Set
    End Property

    Public Property prpAntwKenteken() As String
        Get
            Return Me.varAntwKenteken
        End Get
        Set(ByVal value As String)
            If (Me.varAntwKenteken <> value) Then
                Me.varAntwKenteken = value
            End If
        End Set
    End Property

    Public Property prpAntwGeenTeller() As Boolean
        Get
            Return Me.varAntwGeenTeller
        End Get
        Set(ByVal value As Boolean)
            If (Me.varAntwGeenTeller <> value) Then
                Me.varAntwGeenTeller = value
            End If
        End Set
    End Property

    Public Property prpAntwKilometerstand() As Integer
        Get
            Return Me.varAntwKilometerstand
        End Get
        Set(ByVal value As Integer)
            If (Me.varAntwKilometerstand <> value) Then
                Me.varAntwKilometerstand = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' No check ties this unit to prpAntwGeenTeller, so either can be changed without the other.
    ''' </summary>
    Public Property prpAntwTellerEenheid() As enmTellerEenheid
        Get
            Return Me.varAntwTellerEenheid
        End Get
        Set(ByVal value As enmTellerEenheid)
            If (Me.varAntwTellerEenheid <> value) Then
                Me.varAntwTellerEenheid = value
            End If
        End Set
    End Property

    Public Property prpAntwMeldcode() As String
        Get
            Return Me.varAntwMeldcode
        End Get
        Set(ByVal value As String)
            If (Me.varAntwMeldcode <> value) Then
                Me.varAntwMeldcode = value
            End If
        End Set
    End Property

    Public Property prpAntwRdwVerkoperNummer() As String
        Get
            Return Me.varAntwRdwVerkoperNummer
        End Get
        Set(ByVal value As String)
            If (Me.varAntwRdwVerkoperNummer <> value) Then
                Me.varAntwRdwVerkoperNummer = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Auto-implemented, so unlike the other properties its setter assigns without comparing first.
    ''' The constructor fills it last, after the derived fields.
    ''' </summary>
    Public Property prpControleLetter As String

End Class
