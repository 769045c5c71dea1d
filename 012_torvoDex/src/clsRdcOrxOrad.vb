' Requests an online car dismantling registration from a remote ORX service and copies the reply
' into output properties. The caller sets the input properties and then calls
' mtdOnlineDemontageAanmelden with a clsRdcXmlAlgemeen that supplies the RDC number and reference.
' The inputs are the registration, either a chassis number or a duplicate code and meldcode, the
' company number and counter data. The method builds an aanvragenAutodemontage request, configures
' the ORX client under conServiceNameIntern and sends it. If no reply comes back, PrpRdcXmlError
' receives prepared error info and every Antw value keeps its earlier content. If a reply arrives,
' the error is cleared and the Antw values are overwritten from it.
Imports torvoDex.nl.rdc.servicesOrx
<ComClass(clsRdcOrxOrad.ClassId, clsRdcOrxOrad.InterfaceId, clsRdcOrxOrad.EventsId)> _
Public Class clsRdcOrxOrad
    Public Const ClassId As String = "77A9A71B-2FFD-40C9-A78F-ACDF15C92B94"
    Public Const InterfaceId As String = "AB382D9E-B027-4083-9CE5-AD56B9F922E7"
    Public Const EventsId As String = "1E9C9164-CB2A-467F-9D31-C686DE2E7BC7"

    Public Const conServiceNameIntern As String = "RdcOrx"
    '-------------------------------------------------------
    'Algemene private member variables
    '-------------------------------------------------------

    Private varKENTEKEN As String = ""
    ''' <summary>
    ''' Sent only when varCHASSISNUMMER is empty, together with varDUPLICAATCODE.
    ''' </summary>
    Private varMELDCODE As String = ""
    ''' <summary>
    ''' A non-empty chassis number takes precedence: the duplicate code and meldcode are then not
    ''' sent at all.
    ''' </summary>
    Private varCHASSISNUMMER As String = ""
    Private varBEDRIJFSNUMMER As String = ""
    Private varDUPLICAATCODE As String = ""
    Private varGeenTeller As Boolean
    ''' <summary>
    ''' encKilometer maps to Kilometer in the request; any other enum value maps to Mile.
    ''' </summary>
    Private varTellerstandEenheid As enmTellerEenheid
    ''' <summary>
    ''' Kept as text and passed unchanged as Tellerstand.Value; it stays Nothing if never set.
    ''' </summary>
    Private varKilometerStand As String

    Public Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = Me.varKENTEKEN
        End Get
        Set(ByVal Value As String)
            If Me.varKENTEKEN = Value Then Exit Property
            Me.varKENTEKEN = Value
        End Set
    End Property
    Public Property prpMELDCODE() As String
        Get
            prpMELDCODE = Me.varMELDCODE
        End Get
        Set(ByVal Value As String)
            If Me.varMELDCODE = Value Then Exit Property
            Me.varMELDCODE = Value
        End Set
    End Property
    Public Property prpCHASSISNUMMER() As String
        Get
            prpCHASSISNUMMER = Me.varCHASSISNUMMER
        End Get
        Set(ByVal Value As String)
            If Me.varCHASSISNUMMER = Value Then Exit Property
            Me.varCHASSISNUMMER = Value
        End Set
    End Property
    Public Property prpBEDRIJFSNUMMER() As String
        Get
            prpBEDRIJFSNUMMER = Me.varBEDRIJFSNUMMER
        End Get
        Set(ByVal Value As String)
            If Me.varBEDRIJFSNUMMER = Value Then Exit Property
            Me.varBEDRIJFSNUMMER = Value
        End Set
    End Property
    Public Property prpDUPLICAATCODE() As String
        Get
            prpDUPLICAATCODE = Me.varDUPLICAATCODE
        End Get
        Set(ByVal Value As String)
            If Me.varDUPLICAATCODE = Value Then Exit Property
            Me.varDUPLICAATCODE = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the string properties above, these setters store the value without first comparing
    ''' it.
    ''' </summary>
    Public Property prpGeenTeller() As Boolean
        Get
            Return Me.varGeenTeller
        End Get
        Set(ByVal value As Boolean)
            Me.varGeenTeller = value
        End Set
    End Property
    Public Property prpTellerstandEenheid() As enmTellerEenheid
        Get
            Return Me.varTellerstandEenheid
        End Get
        Set(ByVal value As enmTellerEenheid)
            Me.varTellerstandEenheid = value
        End Set
    End Property
    Public Property prpKilometerStand() As String
        Get
            Return Me.varKilometerStand
        End Get
        Set(ByVal value As String)
            Me.varKilometerStand = value
        End Set
    End Property
    ''' <summary>
    ''' The Antw properties are filled by mtdOnlineDemontageAanmelden from the reply; their public
    ''' setters let a caller overwrite them between calls.
    ''' </summary>
    Public Property prpAntwGeenTeller() As Boolean
        Get
            Return Me.varAntwGeenTeller
        End Get
        Set(ByVal value As Boolean)
            Me.varAntwGeenTeller = value
        End Set
    End Property
    ''' <summary>
    ''' Updated only when the reply contains a counter reading; if the reply reports no counter, the
    ''' previous value remains.
    ''' </summary>
    Public Property prpAntwKilometerStand() As String
        Get
            Return Me.varAntwKilometerStand
        End Get
        Set(ByVal value As String)
            Me.varAntwKilometerStand = value
        End Set
    End Property
    Public Property prpAntwTellerEenheid() As enmTellerEenheid
        Get
            Return Me.varAntwTellerEenheid
        End Get
        Set(ByVal value As enmTellerEenheid)
            Me.varAntwTellerEenheid = value
        End Set
    End Property
    Public Property prpAntwChassisnummer() As String
        Get
            Return Me.varAntwChassisnummer
        End Get
        Set(ByVal value As String)
            Me.varAntwChassisnummer = value
        End Set
    End Property
    Public Property prpAntwKentekenDuplicaatCode() As String
        Get
            Return Me.varAntwKentekenDuplicaatCode
        End Get
        Set(ByVal value As String)
            Me.varAntwKentekenDuplicaatCode = value
        End Set
    End Property
    Public Property prpAntwMeldCode() As String
        Get
            Return Me.varAntwMeldCode
        End Get
        Set(ByVal value As String)
            Me.varAntwMeldCode = value
        End Set
    End Property
    Public Property prpAntwRdwBedrijfsNummer() As String
        Get
            Return Me.varAntwRdwBedrijfsNummer
        End Get
        Set(ByVal value As String)
            Me.varAntwRdwBedrijfsNummer = value
        End Set
    End Property

    ''' <summary>
    ''' parRdcAlgemeen is only read here, never reassigned, so ByRef does not change the caller's
    ''' variable.
    ''' </summary>
    Public Sub mtdOnlineDemontageAanmelden(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)
        Dim BrilariaServices As New ORX
        Dim ReqDocument As New aanvragenAutodemontage
        Dim RepDocument As aanvragenAutodemontageAntw = Nothing

        varRdcAlgemeen = parRdcAlgemeen

        With ReqDocument
            .Kenteken = varKENTEKEN
            ' The chassis number decides which identification path is used; an empty string
            ' selects the duplicate code and meldcode path.
            If varCHASSISNUMMER <> "" Then
                .Chassisnummer = varCHASSISNUMMER
            Else
                .KentekenDuplicaatcode = varDUPLICAATCODE
                .Meldcode = varMELDCODE
            End If

            .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
            .RDWBedrijfsnummer = varBEDRIJFSNUMMER
            .Referentie = parRdcAlgemeen.prpREFERENTIE

            If Me.prpGeenTeller Then
                .GeenTeller = New [void]
            Else
                ' Example: prpTellerstandEenheid encMiles with prpKilometerStand "1500" sends
                ' Eenheid Mile and Value "1500".
                .Tellerstand = New TellerstandSpecificatie() With _
                    {.Eenheid = If(Me.prpTellerstandEenheid = enmTellerEenheid.encKilometer, TellerstandEenheid.Kilometer, TellerstandEenheid.Mile), _
                    .Value = Me.prpKilometerStand}
            End If
        End With

        ' The client must be configured before the call is made.
        Call modOmniXmlUtilities.mtdSetupRdcConnectionProperties(BrilariaServices, conServiceNameIntern)

        ' Any exception is caught and leaves RepDocument as Nothing, so failures reach the error
        ' branch below.
        Try
            RepDocument = BrilariaServices.aanvragenAutodemontage(ReqDocument)

        Catch ex As Exception
        Finally

        End Try

        ' On this branch none of the Antw fields are touched, so they still show the results of
        ' any earlier successful call.
        If RepDocument Is Nothing Then
            PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
        Else
            With RepDocument
                ' These two are written to the fields directly and are read back through
                ' prpAntwALGEMENEGEGEVENS.
                varAntwRDCNUMMER = .RDCNummer
                varAntwREFERENTIE = .Referentie

                ' The same RDWMelding text feeds both the full and the short message properties.
                prpAntwMELDINGTEXT = .RDWMelding
                prpAntwKORTEMELDINGRDW = .RDWMelding

                Me.prpAntwDATUMREGISTRATIERDW = .Aansprakelijkheid.RegistratiedatumAansprakelijkheid.ToString()
                ' The date's value is advanced by the time of day of the registration time, so a
                ' date at midnight combined with a 14:30 time becomes that date at 14:30; ToString
                ' formats it with the current culture.
                Me.prpAntwTIJDREGISTRATIERDW = .Aansprakelijkheid.RegistratiedatumAansprakelijkheid.Add(.Aansprakelijkheid.RegistratietijdAansprakelijkheid.TimeOfDay).ToString()
                Me.prpAntwTRANSACTIECODERDW = .Aansprakelijkheid.TransactieBedrijfsvoorraad

                prpAntwChassisnummer = .Chassisnummer
                ' A missing GeenTeller marker means the reply carries a Tellerstand, whose
                ' Kilometer unit maps to encKilometer and any other unit to encMiles.
                If .GeenTeller Is Nothing Then
                    prpAntwGeenTeller = False
                    If .Tellerstand.Eenheid = TellerstandEenheid.Kilometer Then
                        prpAntwTellerEenheid = enmTellerEenheid.encKilometer
                    Else
                        prpAntwTellerEenheid = enmTellerEenheid.encMiles
                    End If
                    prpAntwKilometerStand = .Tellerstand.Value
                Else
                    ' In this case prpAntwTellerEenheid and prpAntwKilometerStand are not reset
                    ' and keep their previous values.
                    prpAntwGeenTeller = True
                End If
                prpAntwKENTEKEN = .Kenteken
                prpAntwKentekenDuplicaatCode = .KentekenDuplicaatcode
                prpAntwMeldCode = .Meldcode
                prpAntwRdwBedrijfsNummer = .RDWBedrijfsnummer
            End With

            ' Clearing the error marks success, so a caller can test PrpRdcXmlError for Nothing
            ' after each call.
            PrpRdcXmlError = Nothing
        End If

    End Sub

    '-------------------------------------------------------
    'Output private member variables
    '-------------------------------------------------------

    Private varAntwRDCNUMMER As String
    Private varAntwREFERENTIE As String

    Private varAntwKilometerStand As String
    Private varAntwGeenTeller As Boolean
    Private varAntwTellerEenheid As enmTellerEenheid
    Private varAntwChassisnummer As String
    Private varAntwKentekenDuplicaatCode As String
    Private varAntwMeldCode As String
    Private varAntwRdwBedrijfsNummer As String

    '-------------------------------------------------------
    'Output private member variables
    '-------------------------------------------------------

    Private varAntwRdcXmlError As clsRdcXmlError
    Private varAntwMELDINGTEXT As String = ""
    Private varAntwDATUMREGISTRATIERDW As String = ""
    Private varAntwKENTEKEN As String = ""
    Private varAntwKORTEMELDINGRDW As String = ""
    Private varAntwTIJDREGISTRATIERDW As String = ""
    Private varAntwTRANSACTIECODERDW As String = ""

    '-------------------------------------------------------
    'Algemene properties
    '-------------------------------------------------------

    Public Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
        Get
            ' A new object is built on each read, so changing the returned object does not alter
            ' this instance; use the setter instead.
            prpAntwALGEMENEGEGEVENS = New clsRdcXmlAntwAlgemeen(Me.varAntwRDCNUMMER, Me.varAntwREFERENTIE)
        End Get

        Set(ByVal pvalue As clsRdcXmlAntwAlgemeen)
            ' The setter copies the two values out of pvalue and does not keep a reference to the
            ' object itself.
            Me.varAntwRDCNUMMER = pvalue.prpRDCNUMMER
            Me.varAntwREFERENTIE = pvalue.prpREFERENTIE
        End Set
    End Property

    Public Property prpAntwMELDINGTEXT() As String
        Get
            prpAntwMELDINGTEXT = Me.varAntwMELDINGTEXT
        End Get

        Set(ByVal pvalue As String)
            If Me.varAntwMELDINGTEXT = pvalue Then Exit Property
            Me.varAntwMELDINGTEXT = pvalue
        End Set
    End Property
    ''' <summary>
    ''' Holds prepared error info after a call without a reply and Nothing after a successful call;
    ''' it is Nothing before the first call.
    ''' </summary>
    Public Property PrpRdcXmlError() As clsRdcXmlError
        Get
            PrpRdcXmlError = Me.varAntwRdcXmlError
        End Get

        Set(ByVal pvalue As clsRdcXmlError)
            If Me.varAntwRdcXmlError Is pvalue Then Exit Property
            Me.varAntwRdcXmlError = pvalue
        End Set
    End Property
    Public Property prpAntwDATUMREGISTRATIERDW() As String
        Get
            prpAntwDATUMREGISTRATIERDW = Me.varAntwDATUMREGISTRATIERDW
        End Get

        Set(ByVal pvalue As String)
            If Me.varAntwDATUMREGISTRATIERDW = pvalue Then Exit Property
            Me.varAntwDATUMREGISTRATIERDW = pvalue
        End Set
    End Property
    Public Property prpAntwKENTEKEN() As String
        Get
            prpAntwKENTEKEN = Me.varAntwKENTEKEN
        End Get

        Set(ByVal pvalue As String)
            If Me.varAntwKENTEKEN = pvalue Then Exit Property
            Me.varAntwKENTEKEN = pvalue
        End Set
    End Property
    Public Property prpAntwKORTEMELDINGRDW() As String
        Get
            prpAntwKORTEMELDINGRDW = Me.varAntwKORTEMELDINGRDW
        End Get

        Set(ByVal pvalue As String)
            If Me.varAntwKORTEMELDINGRDW = pvalue Then Exit Property
            Me.varAntwKORTEMELDINGRDW = pvalue
        End Set
    End Property
    Public Property prpAntwTIJDREGISTRATIERDW() As String
        Get
            prpAntwTIJDREGISTRATIERDW = Me.varAntwTIJDREGISTRATIERDW
        End Get

        Set(ByVal pvalue As String)
            If Me.varAntwTIJDREGISTRATIERDW = pvalue Then Exit Property
            Me.varAntwTIJDREGISTRATIERDW = pvalue
        End Set
    End Property
    Public Property prpAntwTRANSACTIECODERDW() As String
        Get
            prpAntwTRANSACTIECODERDW = Me.varAntwTRANSACTIECODERDW
        End Get

        Set(ByVal pvalue As String)
            If Me.varAntwTRANSACTIECODERDW = pvalue Then Exit Property
            Me.varAntwTRANSACTIECODERDW = pvalue
        End Set
    End Property
End Class
