' Keeps the login and reference values for two remote services, grouped as RDC values and VWE
' values, plus a certificate serial code and a provider name, and exposes each through a
' COM-visible property. Callers fill the properties before handing the object to code that
' performs the service calls; nothing here validates, combines or sends them. The constructor
' resets six of the VWE fields and the certificate code, and the remaining fields keep their
' declared empty-string defaults.
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography

Imports System.Security.Cryptography.X509Certificates
Imports brilariaMethods1000.clsAlgemeen

<Microsoft.VisualBasic.ComClass(clsRdwXmlAlgemeen.ClassId, clsRdwXmlAlgemeen.InterfaceId, clsRdwXmlAlgemeen.EventsId)> _
Public Class clsRdwXmlAlgemeen
#Region "COM GUIDs"
	' These  GUIDs provide the COM identity for this class 
	' and its COM interfaces. If you change them, existing 
	' clients will no longer be able to access the class.
	Public Const ClassId As String = "ADC68A5B-BABC-4049-87BB-301B96771568"
	Public Const InterfaceId As String = "689CE950-660C-4520-848D-55D3322ED206"
	Public Const EventsId As String = "AF1E5384-E36F-4662-8253-5E9AC1761D5F"
#End Region

#Region "Variabelen RDC"
	'RDC Variabelen
	Dim varRdcUsername As String = ""
	''' <summary>
	''' Credentials are held as plain strings in memory and returned unchanged by their getters;
	''' this class does not encode or mask them.
	''' </summary>
	Dim varRdcPassword As String = ""
	Dim varRDCNUMMER As String = ""
	Dim varWACHTWOORD1 As String = ""
	Dim varWACHTWOORD2 As String = ""
	Dim varREFERENTIE As String = ""
#End Region

#Region "Variabelen VWE"
	'VWE Variabelen
	Dim varVweExtraNetNummer As String = ""
	Dim varVweInlogNaam As String = ""
	Dim varVweWachtwoord As String = ""
	Dim varVweEasyKeyCode As String = ""
	Dim varVweSessionKey As String = ""
	Dim varVweReferentie As String = ""
	Dim varRdwProvider As String = ""
#End Region

#Region "Variabelen Certificate"
	Dim varCertificateSerialCode As String = ""
#End Region

#Region "VWE Client"
	''' <summary>
	''' These client references start as Nothing; this class does not create them.
	''' </summary>
	Dim varVweApkClient As nl.vwe.diensten.apk.cClient
	Dim varVweRvClient As nl.vwe.diensten.rv.cClient
#End Region


	''' <summary>
	''' Re-assigns values that the field declarations already set to "", so a new instance starts
	''' with every string field empty.
	''' </summary>
	Public Sub New()
		varVweExtraNetNummer = ""
		varVweInlogNaam = ""
		varVweWachtwoord = ""
		varVweEasyKeyCode = ""
		varVweSessionKey = ""
		varVweReferentie = ""
		varCertificateSerialCode = ""
	End Sub

	Public Property prpRdwProvider() As String
		Get
			Return varRdwProvider
		End Get
		Set(ByVal Value As String)
			' Assigning the current value returns early; since the setter has no other effect, the
			' outcome matches a plain assignment.
			If varRdwProvider = Value Then Exit Property
			varRdwProvider = Value
		End Set
	End Property


	Public Property prpRdcUsername() As String
		Get
			Return varRdcUsername
		End Get
		Set(ByVal value As String)
			varRdcUsername = value
		End Set
	End Property

	Public Property prpRdcPassword() As String
		Get
			Return varRdcPassword
		End Get
		Set(ByVal value As String)
			varRdcPassword = value
		End Set
	End Property

	Public Property prpWACHTWOORD1() As String
		Get
			Return varWACHTWOORD1
		End Get
		Set(ByVal value As String)
			varWACHTWOORD1 = value
		End Set
	End Property

	Public Property prpWACHTWOORD2() As String
		Get
			Return varWACHTWOORD2
		End Get
		Set(ByVal value As String)
			varWACHTWOORD2 = value
		End Set
	End Property

	Public Property prpREFERENTIE() As String
		Get
			Return varREFERENTIE
		End Get
		Set(ByVal value As String)
			varREFERENTIE = value
		End Set
	End Property

	Public Property prpRDCNUMMER() As String
		Get
			Return varRDCNUMMER
		End Get
		Set(ByVal value As String)
			varRDCNUMMER = value
		End Set
	End Property

	'Security property
	Public Property prpCertificateSerialCode() As String
		Get
			Return varCertificateSerialCode
		End Get
		Set(ByVal Value As String)
			' Uses the same early exit on an unchanged value as prpRdwProvider; the text is not
			' parsed or matched against any certificate here.
			If varCertificateSerialCode = Value Then Exit Property
			varCertificateSerialCode = Value
		End Set
	End Property


	Public Property prpVweExtraNetNummer() As String
		Get
			Return varVweExtraNetNummer
		End Get
		Set(ByVal value As String)
			varVweExtraNetNummer = value
		End Set
	End Property

	Public Property prpVweInlogNaam() As String
		Get
			Return varVweInlogNaam
		End Get
		Set(ByVal value As String)
			varVweInlogNaam = value
		End Set
	End Property

	Public Property prpVweWachtwoord() As String
		Get
			Return varVweWachtwoord
		End Get
		Set(ByVal value As String)
			varVweWachtwoord = value
		End Set
	End Property

	Public Property prpVweEasyKeyCode() As String
		Get
			Return varVweEasyKeyCode
		End Get
		Set(ByVal value As String)
			varVweEasyKeyCode = value
		End Set
	End Property

	''' <summary>
	''' The session key is stored like any other value; after construction this class neither
	''' creates nor clears it.
	''' </summary>
	Public Property prpVweSessionKey() As String
		Get
			Return varVweSessionKey
		End Get
		Set(ByVal value As String)
			varVweSessionKey = value
		End Set
	End Property

	Public Property prpVweReferentie() As String
		Get
			Return varVweReferentie
		End Get
		Set(ByVal value As String)
			varVweReferentie = value
		End Set
	End Property

End Class
