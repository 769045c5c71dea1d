''' <summary>
''' Retrieves an APK inspection report from the RDC EKI web service and saves it as a file, exposed
''' to COM through the ComClass attribute. A caller sets the kenteken, recognition kind, KI
''' notification number and transaction code properties. It then calls mtdEkiOpvragenKeuringsrapport
''' with the general RDC data, which sends an opvragenAPKrapport request and keeps either the
''' returned report text or error info in PrpRdcXmlError. Only after a successful call does
''' mtdWritePdfKeuringsrapport have text to decode from base64 and write to disk.
''' </summary>
<ComClass(clsRdcEkiPdfKeuringsRapport.ClassId, clsRdcEkiPdfKeuringsRapport.InterfaceId, clsRdcEkiPdfKeuringsRapport.EventsId)> _
Public Class clsRdcEkiPdfKeuringsRapport

    ''' <summary>
    ''' These three GUIDs give the COM class, interface and events their identities, and COM clients
    ''' bind to them, so they must stay stable.
    ''' </summary>
    Public Const ClassId As String = "6E8EF50F-B877-4170-9D4F-3A370FF74454"
    Public Const InterfaceId As String = "9EA1BB80-AE1A-4EB5-855F-85D139B2A576"
    Public Const EventsId As String = "9E5EB5FA-7192-4EB0-83F6-2810F672CFB0"
    ''' <summary>
    ''' This service name is handed to mtdSetupRdcConnectionProperties before each EKI call.
    ''' </summary>
    Public Const conServiceNameIntern As String = "RdcEki"

    ''' <summary>
    ''' The kenteken starts as an empty string, unlike the other request fields, which stay Nothing
    ''' or the enum default until set.
    ''' </summary>
    Private varKENTEKEN As String = "" ' Property Kenteken
    Private varSoortErkenningKeuringsinstantie As nl.rdc.diensten.eki.SoortErkenningKeuringsinstantie
    Private varKINummerMelding As String
    Private varTransactiecodeErkenning As String
    Private RDCNummer As String

#Region " Property voor Weergave "
    Public Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = varKENTEKEN
        End Get
        Set(ByVal pstrKENTEKEN As String)
            If varKENTEKEN = pstrKENTEKEN Then Exit Property
            varKENTEKEN = pstrKENTEKEN
        End Set
    End Property

    Public Property prpKINummerMelding() As String
        Get
            prpKINummerMelding = varKINummerMelding
        End Get
        Set(ByVal pstrKINummerMelding As String)
            If varKINummerMelding = pstrKINummerMelding Then Exit Property
            varKINummerMelding = pstrKINummerMelding
        End Set
    End Property

    Public Property prpSoortErkenningKeuringsinstantie() As nl.rdc.diensten.eki.SoortErkenningKeuringsinstantie
        Get
            prpSoortErkenningKeuringsinstantie = varSoortErkenningKeuringsinstantie
        End Get
        Set(ByVal pSoortErkenningKeuringsinstantie As nl.rdc.diensten.eki.SoortErkenningKeuringsinstantie)
            If varSoortErkenningKeuringsinstantie = pSoortErkenningKeuringsinstantie Then Exit Property
            varSoortErkenningKeuringsinstantie = pSoortErkenningKeuringsinstantie
        End Set
    End Property

    Public Property prpTransactiecodeErkenning() As String
        Get
            prpTransactiecodeErkenning = varTransactiecodeErkenning
        End Get
        Set(ByVal pstrTransactiecodeErkenning As String)
            If varTransactiecodeErkenning = pstrTransactiecodeErkenning Then Exit Property
            varTransactiecodeErkenning = pstrTransactiecodeErkenning
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The request takes its RDC number and reference from parRdcAlgemeen and its other fields from
    ''' this object's properties, so those properties must be set before calling.
    ''' </summary>
    Public Sub mtdEkiOpvragenKeuringsrapport(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)
        Dim lobjEki As New nl.rdc.diensten.eki.EKI
        Dim lobjOpvragenKeuringsrapport As New nl.rdc.diensten.eki.opvragenAPKrapport()
        Dim lobjAntw As nl.rdc.diensten.eki.opvragenAPKrapportAntw = Nothing

        ' The general data is stored before the service call, so it is kept even when the request
        ' fails.
        varRdcAlgemeen = parRdcAlgemeen

        With lobjOpvragenKeuringsrapport
            .RDCNummer = parRdcAlgemeen.prpRDCNUMMER
            .Referentie = parRdcAlgemeen.prpREFERENTIE
            .Kenteken = prpKENTEKEN
            .SoortErkenningKeuringsinstantie = varSoortErkenningKeuringsinstantie
            .KINummerMelding = varKINummerMelding
            .TransactiecodeErkenning = varTransactiecodeErkenning
        End With

        mtdSetupRdcConnectionProperties(lobjEki, conServiceNameIntern)

        ' Any exception from the service call is swallowed, which leaves lobjAntw as Nothing so
        ' the failure is reported through the error branch below instead of being thrown.
        Try
            lobjAntw = lobjEki.opvragenAPKrapport(lobjOpvragenKeuringsrapport)
        Catch lexExcept As Exception
        End Try

        ' On failure the previously stored report text is left as it was, and on success the error
        ' is cleared.
        If lobjAntw Is Nothing Then
            PrpRdcXmlError = mtdRdcXmlPrepareErrorInfo()
        Else
            ' APKrapport holds the report as base64 text, which mtdWritePdfKeuringsrapport decodes
            ' later.
            varAntwpdfkeuringsrapport = lobjAntw.APKrapport
            PrpRdcXmlError = Nothing
        End If

    End Sub

    Private varAntwpdfkeuringsrapport As String


    ''' <summary>
    ''' Property voor het antwoordveld van de pdfkeuringsrapport
    ''' </summary>
    Public ReadOnly Property prpAntwpdfkeuringsrapport() As String
        Get
            Return varAntwpdfkeuringsrapport
        End Get
    End Property

    ''' <summary>
    ''' This needs a successful prior request, because while the report field is Nothing the Length
    ''' call throws. The target file is created or overwritten and always closed. True is returned
    ''' whenever no exception occurs, since decoding and writing errors propagate to the caller.
    ''' </summary>
    Public Function mtdWritePdfKeuringsrapport(ByVal parDoelFile As String) As Boolean

        Dim lintMod As Integer = varAntwpdfkeuringsrapport.Length Mod 4
        ' The text is padded with '=' up to a multiple of four characters: a length of 10 gives
        ' mod 2 and appends "==", while a length of 12 gives mod 0, and (4 - 0) Mod 4 = 0 appends
        ' nothing.
        Dim arrOutput As Byte() = Convert.FromBase64String(varAntwpdfkeuringsrapport + "===".Substring(0, (4 - lintMod) Mod 4))
        Dim lobjOutFile As System.IO.FileStream = System.IO.File.Create(parDoelFile)
        Try
            lobjOutFile.Write(arrOutput, 0, arrOutput.Length)
        Finally
            lobjOutFile.Close()
        End Try

        Return True
    End Function

#Region " Properties voor Antwoord "

#Region "Antwoord Algemene gegevens"
    '##SUMMARY  Deze velden zijn bedoeld om de antwoordelementen uit de ALGEMENEGEGEVENS-structuur in 
    '##SUMMARY  op te slaan. 
    Private varAntwALGEMENEGEGEVENS As torvoDex.nl.rdc.diensten.tvi.AlgemeneGegevensAntwoord = Nothing
    Private varAntwMELDING As String = ""
#End Region

    ''' <summary>
    ''' Deze velden zijn bedoeld om de antwoordelementen uit de ALGEMENEGEGEVENS-structuur in 
    ''' op te slaan. 
    ''' </summary>
    Public Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
        Get
            ' Each Get returns a new wrapper copy, so changing the returned object does not change
            ' the stored answer; assign through the setter instead. With no stored answer, an
            ' empty wrapper is returned.
            If varAntwALGEMENEGEGEVENS Is Nothing Then
                Return New clsRdcXmlAntwAlgemeen
            Else
                Return New clsRdcXmlAntwAlgemeen(varAntwALGEMENEGEGEVENS.RDCNUMMER, _
                                                 varAntwALGEMENEGEGEVENS.REFERENTIE)
            End If
        End Get
        Set(ByVal value As clsRdcXmlAntwAlgemeen)
            ' The underlying answer object is created on first assignment, and after that only its
            ' RDC number and reference are overwritten.
            If varAntwALGEMENEGEGEVENS Is Nothing Then
                varAntwALGEMENEGEGEVENS = New torvoDex.nl.rdc.diensten.tvi.AlgemeneGegevensAntwoord
            End If
            varAntwALGEMENEGEGEVENS.RDCNUMMER = value.prpRDCNUMMER
            varAntwALGEMENEGEGEVENS.REFERENTIE = value.prpREFERENTIE
        End Set
    End Property

    Private varAntwRdcXmlError As clsRdcXmlError
    Public Property PrpRdcXmlError() As clsRdcXmlError
        Get
            PrpRdcXmlError = varAntwRdcXmlError
        End Get
        Set(ByVal pstrRdcXmlError As clsRdcXmlError)
            ' The comparison is by reference, so assigning the same error object again does
            ' nothing, while an equal but distinct object replaces it.
            If varAntwRdcXmlError Is pstrRdcXmlError Then Exit Property
            varAntwRdcXmlError = pstrRdcXmlError
        End Set
    End Property

    Public Property prpAntwMELDING() As String
        Get
            prpAntwMELDING = varAntwMELDING
        End Get
        Set(ByVal pstrAntwMELDING As String)
            If varAntwMELDING = pstrAntwMELDING Then Exit Property
            varAntwMELDING = pstrAntwMELDING
        End Set
    End Property
#End Region
End Class
