Imports brilariaMethods1000.clsAlgemeen
Imports brilariaControls1000.ctlConsole

<Microsoft.VisualBasic.ComClass(clsRdwDienstenXml.ClassId, clsRdwDienstenXml.InterfaceId, clsRdwDienstenXml.EventsId)> _
Public Class clsRdwDienstenXml
#Region "COM GUIDs"
	' These  GUIDs provide the COM identity for this class 
	' and its COM interfaces. If you change them, existing 
	' clients will no longer be able to access the class.
	Public Const ClassId As String = "A3F59F28-B05E-4DF4-B69A-34B88EA421A9"
	Public Const InterfaceId As String = "C34ED0E9-B303-4B94-A21C-8E30EDCD75D5"
	Public Const EventsId As String = "1F45A067-E4F2-4C5F-8076-4DC56AF55F29"
#End Region

	Private varRdcXmlAlgemeen As clsRdcXmlAlgemeen
	Private varVweRvClient As nl.vwe.diensten.rv.cClient

	''' <summary>The login mtdRdcApk hands on; the suite sets it before the call.</summary>
	Public Property prpRdcXmlAlgemeen() As clsRdcXmlAlgemeen
		Get
			Return varRdcXmlAlgemeen
		End Get
		Set(ByVal value As clsRdcXmlAlgemeen)
			varRdcXmlAlgemeen = value
		End Set
	End Property


	''' <summary>
	''' Only prpKenteken is copied from parRdwGegevens; prpRdwProvider and prpRdwDienst are not read
	''' here. A Nothing parRdwGegevens throws at the With block.
	''' </summary>
	Public Sub mtdRdcApk(ByVal parRdwGegevens As clsRdwGegevens)
		Dim varRdcApkMelden As New clsRdcApkMelden

		'Algemene gegevens in klasse vullen
		With parRdwGegevens
			varRdcApkMelden.prpKENTEKEN = .prpKenteken
		End With

		'Ophalen gegevens via RDC
		varRdcApkMelden.mtdAPKMelden(varRdcXmlAlgemeen)

	End Sub

End Class
