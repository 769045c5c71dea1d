' Queries the APK service's raadplegenRoetgegevens operation for one vehicle and exposes the
' answer to COM callers. The caller sets kenteken, meldcode and engine sequence number, calls
' mtdRaadplegenRoetgegevensBasis with the general RDC data, and then reads the answer properties.
' Engine records stay as raw XML elements in the reply. PrpAntwMOTORGEGEVENS turns one of them
' into a clsMotorGegevens on demand and caches it with its index. Each successful query resets
' that cache index, so later lookups read the new reply.
Option Strict On
Option Explicit On
Imports System.Xml
Imports System.Runtime.InteropServices

<Microsoft.VisualBasic.ComClass("BCED58D7-F617-4E32-96BA-2910259F829C", "07197846-2600-4C0F-8389-0B22F4F6B59A", "ECE58353-C34F-409D-BCE4-4FFE938DCF17")> _
Public Class clsRdcApkRVRoetGegevens

	'The ClassId, InterfaceId and EventsId GUIDs must match those
	'specified in the ComClass attribute
	Public Const ClassId As String = "BCED58D7-F617-4E32-96BA-2910259F829C"
	Public Const InterfaceId As String = "07197846-2600-4C0F-8389-0B22F4F6B59A"
	Public Const EventsId As String = "ECE58353-C34F-409D-BCE4-4FFE938DCF17"

	Public Const conServiceNameIntern As String = "RdcApk"

	' input velden
	' - algemene gegevens
	Dim varKENTEKEN As String = ""
	Dim varMELDCODE As String = ""
	Dim varVOLGNUMMERLAATSTEMOTOR As String = ""
	Public Property prpKENTEKEN() As String
		Get
			prpKENTEKEN = Me.varKENTEKEN
		End Get
		Set(ByVal value As String)
			Me.varKENTEKEN = value
		End Set
	End Property

	Public Property prpMELDCODE() As String
		Get
			prpMELDCODE = Me.varMELDCODE
		End Get
		Set(ByVal value As String)
			Me.varMELDCODE = value
		End Set
	End Property

	Public Property PrpVOLGNUMMERLAATSTEMOTOR() As String
		Get
			PrpVOLGNUMMERLAATSTEMOTOR = Me.varVOLGNUMMERLAATSTEMOTOR
		End Get
		Set(ByVal value As String)
			If Me.varVOLGNUMMERLAATSTEMOTOR = value Then Exit Property
			Me.varVOLGNUMMERLAATSTEMOTOR = value
		End Set
	End Property

	''' <summary>
	''' On success every answer field is replaced and the error cleared; on failure only
	''' PrpRdcXmlError is set and earlier answer data stays.
	''' </summary>
	Public Sub mtdRaadplegenRoetgegevensBasis(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)
		Dim varSoapHandler As New torvoDex.nl.rdc.diensten.apk.ACCAPKv1()
		Dim varSoapBuffer As New torvoDex.nl.rdc.diensten.apk.Raadplegen_roetgegevens()
		Dim varSoapResult As torvoDex.nl.rdc.diensten.apk.RAADPLEGENROETGEGEVENSANTWOORD = Nothing
		' The caller's general data goes into the shared module field before the module's
		' connection-setup and error helpers run.
		modOmniXmlUtilities.varRdcAlgemeen = parRdcAlgemeen
		' assign inputvelden aan buffer
		With varSoapBuffer
			' The nested request objects start out as Nothing and must be created before their
			' fields can be set; a fresh buffer is built on every call.
			.RAADPLEGENROETGEGEVENS = New nl.rdc.diensten.apk.RAADPLEGENROETGEGEVENS()
			With .RAADPLEGENROETGEGEVENS
				.ALGEMENEGEGEVENS = New nl.rdc.diensten.apk.AlgemeneGegevens()
				With .ALGEMENEGEGEVENS
					.RDCNUMMER = parRdcAlgemeen.prpRDCNUMMER
					.REFERENTIE = parRdcAlgemeen.prpREFERENTIE
					.WACHTWOORD1 = parRdcAlgemeen.prpWACHTWOORD1
					.WACHTWOORD2 = parRdcAlgemeen.prpWACHTWOORD2
				End With
				.KENTEKEN = Me.varKENTEKEN
				.MELDCODE = Me.varMELDCODE
				.VOLGNUMMERLAATSTEMOTOR = Me.varVOLGNUMMERLAATSTEMOTOR

			End With
		End With
		' The handler is configured under conServiceNameIntern, which is "RdcApk".
		modOmniXmlUtilities.mtdSetupRdcConnectionProperties(varSoapHandler, conServiceNameIntern)
		' fire request
		Try
			' A caught exception leaves varSoapResult as Nothing, which routes the outcome to the
			' error branch.
			varSoapResult = varSoapHandler.raadplegenRoetgegevens(varSoapBuffer)
		Catch exc As Exception
		Finally
		End Try
		If varSoapResult Is Nothing Then
			prpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
		Else
			prpAntwKENTEKEN = varSoapResult.KENTEKEN
			PrpAntwMELDINGText = varSoapResult.MELDING.MELDINGTEXT
			' The general data is kept in its service form and is wrapped only when
			' prpAntwALGEMENEGEGEVENS is read.
			varAntwALGEMENEGEGEVENSField = varSoapResult.ALGEMENEGEGEVENS
			varAntwMOTORGEGEVENS = varSoapResult.MOTORGEGEVENS
			' Resetting the index makes the next lookup with index 0 or higher rebuild from the
			' new array, instead of returning an object built from the previous reply.
			Me.varCurrentMotorGegevensIndex = -1
			PrpAntwTRANSACTIECODERDW = varSoapResult.TRANSACTIECODERDW
			prpAntwVOLGNUMMERLAATSTEMOTOR = varSoapResult.VOLGNUMMERLAATSTEMOTOR
			prpRdcXmlError = Nothing
		End If
	End Sub

	Dim varAntwALGEMENEGEGEVENSField As nl.rdc.diensten.apk.AlgemeneGegevensAntwoord = Nothing
	Dim varAntwKENTEKEN As String = ""
	Dim varAntwMELDINGText As String = ""
	Dim varAntwTRANSACTIECODERDW As String = ""
	Dim varAntwRdcXmlError As clsRdcXmlError
	Dim varAntwMOTORGEGEVENS As nl.rdc.diensten.apk.MotorGegevensArray
	Dim varAntwVOLGNUMMERLAATSTEMOTOR As String = ""

	''' <summary>
	''' Each read returns a new wrapper, so changes to it only take effect when assigned back
	''' through the setter.
	''' </summary>
	Public Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
		Get
			If Me.varAntwALGEMENEGEGEVENSField Is Nothing Then
				prpAntwALGEMENEGEGEVENS = New clsRdcXmlAntwAlgemeen()
			Else
				prpAntwALGEMENEGEGEVENS = New clsRdcXmlAntwAlgemeen(Me.varAntwALGEMENEGEGEVENSField.RDCNUMMER, Me.varAntwALGEMENEGEGEVENSField.REFERENTIE)
			End If
		End Get
		Set(ByVal value As clsRdcXmlAntwAlgemeen)
			If Me.varAntwALGEMENEGEGEVENSField Is Nothing Then
				Me.varAntwALGEMENEGEGEVENSField = New nl.rdc.diensten.apk.AlgemeneGegevensAntwoord()
			End If
			Me.varAntwALGEMENEGEGEVENSField.RDCNUMMER = value.prpRDCNUMMER
			Me.varAntwALGEMENEGEGEVENSField.REFERENTIE = value.prpREFERENTIE
		End Set
	End Property

	Public Property prpAntwKENTEKEN() As String
		Get
			prpAntwKENTEKEN = Me.varAntwKENTEKEN
		End Get
		Set(ByVal value As String)
			Me.varAntwKENTEKEN = value
		End Set
	End Property

	Public Property PrpAntwMELDINGText() As String
		Get
			PrpAntwMELDINGText = Me.varAntwMELDINGText
		End Get
		Set(ByVal value As String)
			If Me.varAntwMELDINGText = value Then Exit Property
			Me.varAntwMELDINGText = value
		End Set
	End Property

	Public Property prpAntwVOLGNUMMERLAATSTEMOTOR() As String
		Get
			prpAntwVOLGNUMMERLAATSTEMOTOR = Me.varAntwVOLGNUMMERLAATSTEMOTOR
		End Get
		Set(ByVal value As String)
			If Me.varAntwVOLGNUMMERLAATSTEMOTOR = value Then Exit Property
			Me.varAntwVOLGNUMMERLAATSTEMOTOR = value
		End Set
	End Property

	''' <summary>
	''' Valid indexes for PrpAntwMOTORGEGEVENS run from 0 to this count minus one; with no reply the
	''' count is 0.
	''' </summary>
	Public ReadOnly Property PrpAntwMotorGegevensCount() As Integer
		Get
			If varAntwMOTORGEGEVENS Is Nothing Then
				PrpAntwMotorGegevensCount = 0
			Else
				PrpAntwMotorGegevensCount = varAntwMOTORGEGEVENS.Any.Length
			End If
		End Get
	End Property

	''' <summary>
	''' The last built engine object and the index it came from; -1 means no index is cached.
	''' </summary>
	Dim varMotorGegevensRes As New clsMotorGegevens()
	Dim varCurrentMotorGegevensIndex As Integer = -1

	''' <summary>
	''' Fixed dispatch id for late-bound COM callers. Returns the cached object itself, so repeated
	''' calls with the same index give the same instance and changes made to it persist. An index
	''' outside the array, or no engine data, gives Nothing.
	''' </summary>
	<DispId(1)> Public Function PrpAntwMOTORGEGEVENS(ByVal parIndex As Integer) As clsMotorGegevens
		' Only a change of index triggers a rebuild. For example, with three records, asking for 1
		' twice builds once, while asking for 3 yields Nothing and resets the cache index to -1.
		If Me.varCurrentMotorGegevensIndex <> parIndex Then Call mtdFillMotorGegevensFromIndex(parIndex)
		PrpAntwMOTORGEGEVENS = Me.varMotorGegevensRes
	End Function

	''' <summary>
	''' Parses one raw engine element into a new clsMotorGegevens and records it as the cached
	''' result for that index.
	''' </summary>
	Private Sub mtdFillMotorGegevensFromIndex(ByVal parIndex As Integer)
		Dim varMotorGegevens As New clsMotorGegevens()
		' A missing array, a negative index or an index at or past the length clears the cache
		' instead of building an object.
		If varAntwMOTORGEGEVENS Is Nothing OrElse parIndex < 0 OrElse parIndex >= varAntwMOTORGEGEVENS.Any.Length Then
			Me.varMotorGegevensRes = Nothing
			Me.varCurrentMotorGegevensIndex = -1
			Exit Sub
		End If

		Dim varNodeParent As XmlElement
		Dim varNodeChild As XmlElement = Nothing

		varNodeParent = varAntwMOTORGEGEVENS.Any(parIndex)

		' Children are matched by exact element name; unknown names are ignored, and absent ones
		' leave the property at its clsMotorGegevens default.
		For Each varNodeChild In varNodeParent.ChildNodes
			Select Case varNodeChild.Name
				Case "AFREGELTOERENTALBOVENGRENS" : varMotorGegevens.prpAFREGELTOERENTALBOVENGRENS = varNodeChild.InnerText
				Case "AFREGELTOERENTALONDERGRENS" : varMotorGegevens.prpAFREGELTOERENTALONDERGRENS = varNodeChild.InnerText
				Case "KWAARDE" : varMotorGegevens.prpKWAARDE = varNodeChild.InnerText
				Case "MOTORCODE" : varMotorGegevens.prpMOTORCODE = varNodeChild.InnerText
				Case "MOTORVERSCHILSPECIFICATIE" : varMotorGegevens.prpMOTORVERSCHILSPECIFICATIE = varNodeChild.InnerText
				Case "ONDERGRENSOLIETEMPERATUUR" : varMotorGegevens.prpONDERGRENSOLIETEMPERATUUR = varNodeChild.InnerText
				Case "PLAATSMOTORCODE" : varMotorGegevens.prpPLAATSMOTORCODE = varNodeChild.InnerText
				Case "STATIONAIRTOERENTALBOVENGRENS" : varMotorGegevens.prpSTATIONAIRTOERENTALBOVENGRENS = varNodeChild.InnerText
				Case "STATIONAIRTOERENTALONDERGRENS" : varMotorGegevens.prpSTATIONAIRTOERENTALONDERGRENS = varNodeChild.InnerText
				Case "TESTOLIETEMPERATUUR" : varMotorGegevens.prpTESTOLIETEMPERATUUR = varNodeChild.InnerText
				Case "VERMOGEN" : varMotorGegevens.prpVERMOGEN = varNodeChild.InnerText
				Case "VOLGNUMMERMOTOR" : varMotorGegevens.prpVOLGNUMMERMOTOR = varNodeChild.InnerText
			End Select
		Next

		' A new object is built on each fill, so objects handed out for earlier indexes are not
		' overwritten.
		Me.varMotorGegevensRes = varMotorGegevens
		Me.varCurrentMotorGegevensIndex = parIndex
	End Sub

	Public Property PrpAntwTRANSACTIECODERDW() As String
		Get
			PrpAntwTRANSACTIECODERDW = Me.varAntwTRANSACTIECODERDW
		End Get
		Set(ByVal value As String)
			If Me.varAntwTRANSACTIECODERDW = value Then Exit Property
			Me.varAntwTRANSACTIECODERDW = value
		End Set
	End Property

	Public Property PrpRdcXmlError() As clsRdcXmlError
		Get
			PrpRdcXmlError = Me.varAntwRdcXmlError
		End Get
		Set(ByVal value As clsRdcXmlError)
			If Me.varAntwRdcXmlError Is value Then Exit Property
			Me.varAntwRdcXmlError = value
		End Set
	End Property

End Class
