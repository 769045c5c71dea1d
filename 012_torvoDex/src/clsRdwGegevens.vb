''' <summary>
''' Holds provider, service and plate values as plain strings.
''' </summary>
<Microsoft.VisualBasic.ComClass(clsRdwGegevens.ClassId, clsRdwGegevens.InterfaceId, clsRdwGegevens.EventsId)> _
Public Class clsRdwGegevens

#Region "COM GUIDs"
	' These  GUIDs provide the COM identity for this class 
	' and its COM interfaces. If you change them, existing 
	' clients will no longer be able to access the class.
	Public Const ClassId As String = "A88E4DDD-E6CB-408D-AD07-24971BC9C8AE"
	Public Const InterfaceId As String = "D38C11CB-9887-4839-9A9A-D919244D8437"
	Public Const EventsId As String = "F1F3D820-03E3-48AB-8417-3266F1831679"
#End Region

	'Nieuwe Waarden
	Dim varRdwProvider As String = ""
	Dim varRdwDienst As String = ""
	Dim varKenteken As String = ""

	Public Property prpRdwProvider() As String
		Get
			Return varRdwProvider
		End Get
		Set(ByVal Value As String)
			' A setter given the current value returns early. VB string comparison treats Nothing
			' as equal to "", so assigning Nothing over "" keeps "".
			If varRdwProvider = Value Then Exit Property
			varRdwProvider = Value
		End Set
	End Property

	Public Property prpRdwDienst() As String
		Get
			Return varRdwDienst
		End Get
		Set(ByVal Value As String)
			If varRdwDienst = Value Then Exit Property
			varRdwDienst = Value
		End Set
	End Property

	Public Property prpKenteken() As String
		Get
			Return varKenteken
		End Get
		Set(ByVal Value As String)
			If varKenteken = Value Then Exit Property
			varKenteken = Value
		End Set
	End Property


End Class
