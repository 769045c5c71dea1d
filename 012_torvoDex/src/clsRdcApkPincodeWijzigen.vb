' Changes a PIN code through the EKI SOAP service. The caller sets the company number, current PIN
' and new PIN, calls mtdWijzigenPincode with the general RDC data, and then reads the answer
' properties. The method copies those inputs, plus the caller's RDC number and reference, into a
' request buffer. It configures the handler through modOmniXmlUtilities and sends the request. A
' reply fills the new-code and message properties and clears the error, while no reply sets only
' the error property.
Option Strict On
Option Explicit On

<ComClass("C10FAACB-9826-4310-877A-BCB4F0F82D66", "73AD0808-70C9-4122-854C-92EB547F1EFE", "07A0A3BF-1279-4275-870E-861DBD221BFD")> _
Public Class clsRdcApkPincodeWijzigen

	'The ClassId, InterfaceId and EventsId GUIDs must match those
	'specified in the ComClass attribute
	Public Const ClassId As String = "C10FAACB-9826-4310-877A-BCB4F0F82D66"
	Public Const InterfaceId As String = "73AD0808-70C9-4122-854C-92EB547F1EFE"
	Public Const EventsId As String = "07A0A3BF-1279-4275-870E-861DBD221BFD"

	Public Const conServiceNameIntern As String = "RdcApk"

	' inputvelden

	Dim varPASNUMMERKEURMEESTER As String = ""
	Public Property prpPASNUMMERKEURMEESTER() As String
		Get
			prpPASNUMMERKEURMEESTER = Me.varPASNUMMERKEURMEESTER
		End Get
		Set(ByVal value As String)
			' An equal value returns early, so assigning the same string again changes nothing;
			' the other guarded setters here follow the same rule.
			If Me.varPASNUMMERKEURMEESTER = value Then Exit Property
			Me.varPASNUMMERKEURMEESTER = value
		End Set
	End Property

	Dim varPINCODEKEURMEESTER As String = ""
	Public Property prpPINCODEKEURMEESTER() As String
		Get
			prpPINCODEKEURMEESTER = Me.varPINCODEKEURMEESTER
		End Get
		Set(ByVal value As String)
			If Me.varPINCODEKEURMEESTER = value Then Exit Property
			Me.varPINCODEKEURMEESTER = value
		End Set
	End Property

	Dim varPINCODEKEURMEESTERNIEUW As String = ""
	Public Property prpPINCODEKEURMEESTERNIEUW() As String
		Get
			prpPINCODEKEURMEESTERNIEUW = Me.varPINCODEKEURMEESTERNIEUW
		End Get
		Set(ByVal value As String)
			If Me.varPINCODEKEURMEESTERNIEUW = value Then Exit Property
			Me.varPINCODEKEURMEESTERNIEUW = value
		End Set
	End Property

	Dim varRDWBedrijfsNummer As String = ""
	Public Property prpRDWBedrijfsNummer() As String
		Get
			prpRDWBedrijfsNummer = Me.varRDWBedrijfsNummer
		End Get
		Set(ByVal value As String)
			Me.varRDWBedrijfsNummer = value
		End Set
	End Property

	''' <summary>
	''' The input properties must be set before this call, because their backing fields are read
	''' straight into the request buffer.
	''' </summary>
	Public Sub mtdWijzigenPincode(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)
		Dim varSoapHandler As New torvoDex.nl.rdc.rdwservicesEKIapk.EKI()
		Dim varSoapBuffer As New torvoDex.nl.rdc.rdwservicesEKIapk.wijzigenPincode()
		Dim varSoapResult As torvoDex.nl.rdc.rdwservicesEKIapk.wijzigenPincodeAntw = Nothing
		' The caller's general data is placed in the shared module field before the module's
		' connection-setup and error helpers are called below.
		modOmniXmlUtilities.varRdcAlgemeen = parRdcAlgemeen
		' assign inputvelden aan buffer
		With varSoapBuffer
			' The company number goes to KlantnummerRDW and the two PINs to WachtwoordActueel and
			' WachtwoordNieuw; RDC number and reference come from parRdcAlgemeen.
			.KlantnummerRDW = Me.varRDWBedrijfsNummer
			.RDCNummer = parRdcAlgemeen.prpRDCNUMMER
			.WachtwoordActueel = Me.varPINCODEKEURMEESTER
			.WachtwoordNieuw = Me.varPINCODEKEURMEESTERNIEUW
			.Referentie = parRdcAlgemeen.prpREFERENTIE
		End With
		' The handler is configured under the literal "RdcEki", not under conServiceNameIntern.
		modOmniXmlUtilities.mtdSetupRdcConnectionProperties(varSoapHandler, "RdcEki")
		' fire request
		Try
			' Any exception here is caught and leaves varSoapResult as Nothing, so every failure
			' ends in the error branch below.
			varSoapResult = varSoapHandler.wijzigenPincode(varSoapBuffer)
		Catch exc As Exception
		Finally
		End Try
		' On failure only the error is set; the new-code and message fields keep whatever an
		' earlier call left in them.
		If varSoapResult Is Nothing Then
			prpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
		Else
			prpAntwNieuweCode = varSoapResult.WachtwoordNieuw
			PrpAntwMELDING = varSoapResult.RDWMelding
			prpRdcXmlError = Nothing
		End If
	End Sub

	Dim varAntwRdcXmlError As clsRdcXmlError
	Dim varAntwALGEMENEGEGEVENS As nl.rdc.diensten.apk.AlgemeneGegevensAntwoord = Nothing
	Dim varAntwMELDING As String = ""
	Dim varAntwNieuweCode As String = ""

	Public Property prpAntwNieuweCode() As String
		Get
			prpAntwNieuweCode = Me.varAntwNieuweCode
		End Get
		Set(ByVal value As String)
			Me.varAntwNieuweCode = value
		End Set
	End Property

	''' <summary>
	''' The getter builds a new wrapper on each read, so edits to the returned object do not reach
	''' the stored answer. The setter creates the stored object on first use and copies RDC number
	''' and reference into it; mtdWijzigenPincode never fills it.
	''' </summary>
	Public Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
		Get
			If Me.varAntwALGEMENEGEGEVENS Is Nothing Then
				prpAntwALGEMENEGEGEVENS = New clsRdcXmlAntwAlgemeen()
			Else
				prpAntwALGEMENEGEGEVENS = New clsRdcXmlAntwAlgemeen(Me.varAntwALGEMENEGEGEVENS.RDCNUMMER, Me.varAntwALGEMENEGEGEVENS.REFERENTIE)
			End If
		End Get
		Set(ByVal value As clsRdcXmlAntwAlgemeen)
			If Me.varAntwALGEMENEGEGEVENS Is Nothing Then
				Me.varAntwALGEMENEGEGEVENS = New nl.rdc.diensten.apk.AlgemeneGegevensAntwoord()
			End If
			Me.varAntwALGEMENEGEGEVENS.RDCNUMMER = value.prpRDCNUMMER
			Me.varAntwALGEMENEGEGEVENS.REFERENTIE = value.prpREFERENTIE
		End Set
	End Property

	Public Property PrpAntwMELDING() As String
		Get
			PrpAntwMELDING = Me.varAntwMELDING
		End Get
		Set(ByVal value As String)
			' The comparison goes through the getter, which returns the same backing field.
			If PrpAntwMELDING = value Then Exit Property
			Me.varAntwMELDING = value
		End Set
	End Property

	Public Property PrpRdcXmlError() As clsRdcXmlError
		Get
			PrpRdcXmlError = Me.varAntwRdcXmlError
		End Get
		Set(ByVal value As clsRdcXmlError)
			' Is compares references, so only assigning the very same error object is skipped.
			If Me.varAntwRdcXmlError Is value Then Exit Property
			Me.varAntwRdcXmlError = value
		End Set
	End Property

End Class
