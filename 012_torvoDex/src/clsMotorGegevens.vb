''' <summary>
''' Holds twelve engine values for COM clients, each a string field behind a read/write property
''' that stores and returns the value unchanged. No value is parsed or checked, and no field is
''' compared with another, so the class enforces no rule between fields. Any conversion to numbers
''' is left to the caller. Because every field starts as an empty string, reading a property that
''' was never set yields "" rather than Nothing.
''' </summary>
<Microsoft.VisualBasic.ComClass(clsMotorGegevens.ClassId, clsMotorGegevens.InterfaceId, clsMotorGegevens.EventsId)> _
Public Class clsMotorGegevens

#Region "COM GUIDs"
	' These  GUIDs provide the COM identity for this class 
	' and its COM interfaces. If you change them, existing 
	' clients will no longer be able to access the class.
	Public Const ClassId As String = "6A932473-BAE4-4B13-9B28-D41624850E2A"
	Public Const InterfaceId As String = "380E7370-529E-4C5A-8397-AE854182854C"
	Public Const EventsId As String = "C5A1BC18-D747-4069-88FF-4B7827F80184"
#End Region

	''' <summary>
	''' Every field defaults to an empty string; a getter can return Nothing only after a caller has
	''' assigned Nothing through its setter.
	''' </summary>
	Dim varVOLGNUMMERMOTOR As String = ""
	Dim varVERMOGEN As String = ""
	Dim varMOTORCODE As String = ""
	Dim varPLAATSMOTORCODE As String = ""
	Dim varMOTORVERSCHILSPECIFICATIE As String = ""
	''' <summary>
	''' Temperatures and the speed bounds below are kept as text, so comparing them needs a numeric
	''' parse by the caller; a plain string comparison would put "900" above "1200".
	''' </summary>
	Dim varONDERGRENSOLIETEMPERATUUR As String = ""
	Dim varTESTOLIETEMPERATUUR As String = ""
	''' <summary>
	''' Upper and lower bounds are independent fields: a lower bound above its upper bound, for
	''' example lower "900" and upper "800", is accepted without error.
	''' </summary>
	Dim varSTATIONAIRTOERENTALBOVENGRENS As String = ""
	Dim varSTATIONAIRTOERENTALONDERGRENS As String = ""
	Dim varAFREGELTOERENTALBOVENGRENS As String = ""
	Dim varAFREGELTOERENTALONDERGRENS As String = ""
	Dim varKWAARDE As String = ""


	Public Property prpVOLGNUMMERMOTOR() As String
		Get
			Return varVOLGNUMMERMOTOR
		End Get
		Set(ByVal value As String)
			varVOLGNUMMERMOTOR = value
		End Set
	End Property

	Public Property prpVERMOGEN() As String
		Get
			Return varVERMOGEN
		End Get
		Set(ByVal value As String)
			varVERMOGEN = value
		End Set
	End Property

	Public Property prpMOTORCODE() As String
		Get
			Return varMOTORCODE
		End Get
		Set(ByVal value As String)
			varMOTORCODE = value
		End Set
	End Property

	Public Property prpPLAATSMOTORCODE() As String
		Get
			Return varPLAATSMOTORCODE
		End Get
		Set(ByVal value As String)
			varPLAATSMOTORCODE = value
		End Set
	End Property

	Public Property prpMOTORVERSCHILSPECIFICATIE() As String
		Get
			Return varMOTORVERSCHILSPECIFICATIE
		End Get
		Set(ByVal value As String)
			varMOTORVERSCHILSPECIFICATIE = value
		End Set
	End Property

	Public Property prpONDERGRENSOLIETEMPERATUUR() As String
		Get
			Return varONDERGRENSOLIETEMPERATUUR
		End Get
		Set(ByVal value As String)
			varONDERGRENSOLIETEMPERATUUR = value
		End Set
	End Property

	Public Property prpTESTOLIETEMPERATUUR() As String
		Get
			Return varTESTOLIETEMPERATUUR
		End Get
		Set(ByVal value As String)
			varTESTOLIETEMPERATUUR = value
		End Set
	End Property

	Public Property prpSTATIONAIRTOERENTALBOVENGRENS() As String
		Get
			Return varSTATIONAIRTOERENTALBOVENGRENS
		End Get
		Set(ByVal value As String)
			varSTATIONAIRTOERENTALBOVENGRENS = value
		End Set
	End Property

	Public Property prpSTATIONAIRTOERENTALONDERGRENS() As String
		Get
			Return varSTATIONAIRTOERENTALONDERGRENS
		End Get
		Set(ByVal value As String)
			varSTATIONAIRTOERENTALONDERGRENS = value
		End Set
	End Property

	Public Property prpAFREGELTOERENTALBOVENGRENS() As String
		Get
			Return varAFREGELTOERENTALBOVENGRENS
		End Get
		Set(ByVal value As String)
			varAFREGELTOERENTALBOVENGRENS = value
		End Set
	End Property

	Public Property prpAFREGELTOERENTALONDERGRENS() As String
		Get
			Return varAFREGELTOERENTALONDERGRENS
		End Get
		Set(ByVal value As String)
			varAFREGELTOERENTALONDERGRENS = value
		End Set
	End Property

	''' <summary>
	''' Like the other setters, this one has no equality check and no validation; each assignment
	''' simply overwrites the field.
	''' </summary>
	Public Property prpKWAARDE() As String
		Get
			Return varKWAARDE
		End Get
		Set(ByVal value As String)
			varKWAARDE = value
		End Set
	End Property


End Class
