' Stand-in for the vehicle-registry SOAP services (stubs/webservices): a SOAP fault that a service
' family throws where the request lacks what the operation needs; the host sends it as soap:Fault.
Public Class clsSoapFout
	Inherits Exception

	Public ReadOnly Property prpCode As String
	Public ReadOnly Property prpDetail As XElement

	Public Sub New(ByVal parCode As String, ByVal parTekst As String, Optional ByVal parDetail As XElement = Nothing)
		MyBase.New(parTekst)
		prpCode = parCode
		prpDetail = parDetail
	End Sub

	Public Function mtdFault() As XElement
		Return New XElement(XName.Get("Fault", clsWebServices.conSoapNs),
			New XElement("faultcode", prpCode),
			New XElement("faultstring", Message),
			New XElement("detail", prpDetail))
	End Function

End Class
