' Stand-in for the vehicle-registry SOAP services (stubs/webservices): the VWE xmlMode family
' (http://www.xmlMode.net/<service>/: apk, nap, orad, orb, oreh, rv, tvi, okr). modVweDiensten
' computes each answer; HKCU\Software\Fendavel\V7\Url\Vwe<service> and Vwe<service>Key (the EasyKey
' variant) point here.
Public Class clsVweDiensten
	Inherits clsSoapDienst

	Public Sub New(ByVal parHost As clsWebServices)
		MyBase.New(parHost)
	End Sub

	Public Overrides ReadOnly Property prpUrlNamen As String()
		Get
			Return (From lokDienst In {"Apk", "Nap", "Orad", "Orb", "Oreh", "Rv", "Tvi", "Okr"} From lokVorm In {"", "Key"} Select "Vwe" & lokDienst & lokVorm).ToArray
		End Get
	End Property

	Public Overrides Function mtdNeemtAan(ByVal parNamespace As String) As Boolean
		Return parNamespace.StartsWith(conVweNamespaceBegin, StringComparison.OrdinalIgnoreCase)
	End Function

	Public Overrides Function mtdAntwoord(ByVal parActie As String, ByVal parKop As XElement, ByVal parVraag As XElement) As XElement
		Return mtdVweAntwoord(parVraag)
	End Function

End Class
