''' <summary>
''' Carries ten values passed straight through (seven strings, a Double, a Boolean and an Integer)
''' plus three meter properties that the constructor derives from a status code, a unit code and a
''' reading. A status containing "X" yields a record without a meter and a reading of 0; otherwise
''' the reading is copied and the unit is chosen from the unit code. The first ten setters skip the
''' write when the value is unchanged, while the three meter setters always assign. The constructor
''' fills the meter values through those properties rather than through their fields.
''' </summary>
<ComClass("58067B2C-8930-4E9D-B069-3CBD3B1B2232", "45A90C65-F05D-4552-9C42-6F213EB0BAE6", "302CB720-D398-4A13-91A7-E32A7E4AE1E9")> Public Class clsVweAntwOrehVoertuig

#Region "COM GUIDs"
    Public Const ClassId As String = "58067B2C-8930-4E9D-B069-3CBD3B1B2232"
    Public Const InterfaceId As String = "45A90C65-F05D-4552-9C42-6F213EB0BAE6"
    Public Const EventsId As String = "302CB720-D398-4A13-91A7-E32A7E4AE1E9"
#End Region

    ''' <summary>
    ''' The three meter arguments are not stored as given; only the outcome of the checks below is
    ''' kept.
    ''' </summary>
    Public Sub New(ByVal parbrutobpm As Double, ByVal parchassisnummer As String, ByVal parduplicaatcode As String, ByVal parinclusiefuitvoerkenteken As Boolean, ByVal parkenteken As String, ByVal parmassaledig As Integer, ByVal parmeldcode As String, ByVal parmerk As String, ByVal parmodeltype As String, ByVal paruitvoerkenteken As String, ByVal parstatuscodetellerstand As String, ByVal parAfstandseenheidTellerstand As String, ByVal parTellerStand As Integer)
        varbrutobpm = parbrutobpm
        varchassisnummer = parchassisnummer
        varduplicaatcode = parduplicaatcode
        varinclusiefuitvoerkenteken = parinclusiefuitvoerkenteken
        varkenteken = parkenteken
        varmassaledig = parmassaledig
        varmeldcode = parmeldcode
        varmerk = parmerk
        varmodeltype = parmodeltype
        varuitvoerkenteken = paruitvoerkenteken
        ' The Nothing test comes first, so a missing status code takes the reading branch instead
        ' of throwing. Contains is a case-sensitive ordinal search, so "0X1" counts as no meter
        ' but a lower-case "x" does not.
        If parstatuscodetellerstand IsNot Nothing AndAlso parstatuscodetellerstand.Contains("X") Then
            ' Geen teller
            prpGeenTeller = True
            ' The unit is not assigned in this branch, so prpTellerEenheid keeps the enum's zero
            ' value for a vehicle without a meter.
            prpKilometerStand = 0
        Else
            prpGeenTeller = False
            prpKilometerStand = parTellerStand
            ' Any unit code containing an upper-case "K" selects kilometres, and everything else,
            ' including an empty string, selects miles: "KM" gives encKilometer and "M" gives
            ' encMiles.
            If parAfstandseenheidTellerstand.Contains("K") Then
                prpTellerEenheid = enmTellerEenheid.encKilometer
            Else
                prpTellerEenheid = enmTellerEenheid.encMiles
            End If
        End If
    End Sub

    Public Property prpbrutobpm() As Double
        Get
            prpbrutobpm = varbrutobpm
        End Get
        Set(ByVal value As Double)
            ' Double equality is exact, so a value that differs only in its last bits still counts
            ' as a change and is written.
            If varbrutobpm = value Then Exit Property
            varbrutobpm = value
        End Set
    End Property

    Public Property prpchassisnummer() As String
        Get
            prpchassisnummer = varchassisnummer
        End Get
        Set(ByVal value As String)
            If varchassisnummer = value Then Exit Property
            varchassisnummer = value
        End Set
    End Property

    Public Property prpduplicaatcode() As String
        Get
            prpduplicaatcode = varduplicaatcode
        End Get
        Set(ByVal value As String)
            If varduplicaatcode = value Then Exit Property
            varduplicaatcode = value
        End Set
    End Property

    Public Property prpinclusiefuitvoerkenteken() As Boolean
        Get
            prpinclusiefuitvoerkenteken = varinclusiefuitvoerkenteken
        End Get
        Set(ByVal value As Boolean)
            If varinclusiefuitvoerkenteken = value Then Exit Property
            varinclusiefuitvoerkenteken = value
        End Set
    End Property

    Public Property prpkenteken() As String
        Get
            prpkenteken = varkenteken
        End Get
        Set(ByVal value As String)
            If varkenteken = value Then Exit Property
            varkenteken = value
        End Set
    End Property

    Public Property prpmassaledig() As Integer
        Get
            prpmassaledig = varmassaledig
        End Get
        Set(ByVal value As Integer)
            If varmassaledig = value Then Exit Property
            varmassaledig = value
        End Set
    End Property

    Public Property prpmeldcode() As String
        Get
            prpmeldcode = varmeldcode
        End Get
        Set(ByVal value As String)
            If varmeldcode = value Then Exit Property
            varmeldcode = value
        End Set
    End Property

    Public Property prpmerk() As String
        Get
            prpmerk = varmerk
        End Get
        Set(ByVal value As String)
            If varmerk = value Then Exit Property
            varmerk = value
        End Set
    End Property

    Public Property prpmodeltype() As String
        Get
            prpmodeltype = varmodeltype
        End Get
        Set(ByVal value As String)
            If varmodeltype = value Then Exit Property
            varmodeltype = value
        End Set
    End Property

    Public Property prpuitvoerkenteken() As String
        Get
            prpuitvoerkenteken = varuitvoerkenteken
        End Get
        Set(ByVal value As String)
            If varuitvoerkenteken = value Then Exit Property
            varuitvoerkenteken = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the properties above, this setter and the next two write without comparing first; the
    ''' result is the same because assignment has no other effect.
    ''' </summary>
    Public Property prpTellerEenheid() As enmTellerEenheid
        Get
            Return Me.varTellerEenheid
        End Get
        Set(ByVal value As enmTellerEenheid)
            Me.varTellerEenheid = value
        End Set
    End Property

    Public Property prpKilometerStand() As Integer
        Get
            Return Me.varKilometerStand
        End Get
        Set(ByVal value As Integer)
            Me.varKilometerStand = value
        End Set
    End Property

    Public Property prpGeenTeller() As Boolean
        Get
            Return Me.varGeenTeller
        End Get
        Set(ByVal value As Boolean)
            Me.varGeenTeller = value
        End Set
    End Property

    Private varbrutobpm As Double
    Private varchassisnummer As String = ""
    Private varduplicaatcode As String = ""
    Private varinclusiefuitvoerkenteken As Boolean
    Private varkenteken As String = ""
    Private varmassaledig As Integer
    Private varmeldcode As String = ""
    Private varmerk As String = ""
    Private varmodeltype As String = ""
    Private varuitvoerkenteken As String = ""
    ''' <summary>
    ''' Assigned only in the constructor's reading branch; varKilometerStand below is 0 whenever
    ''' varGeenTeller is True, unless a caller later changes it through the properties.
    ''' </summary>
    Private varTellerEenheid As enmTellerEenheid
    Private varKilometerStand As Integer
    Private varGeenTeller As Boolean


End Class
