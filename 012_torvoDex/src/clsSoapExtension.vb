' Hooks into SOAP client calls to add a security header to each outgoing request and to turn a
' returned SOAP fault into a clsRdcXmlError. Before serialization it builds a fresh username token
' from the stored RDC username and password with a UTC creation time. After deserialization it
' copies the fault's number, category, code, actor and detail into the error object. The stream
' helpers copy oldStream and newStream either verbatim or without tabs and line breaks.
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Runtime.InteropServices

<ComVisible(False)> _
 Public Class clsSoapExtension
	Inherits SoapExtension

	Private varActive As Boolean
	Private oldStream As Stream
	Private newStream As Stream
	Private varLogFileActive As Boolean = True
	<System.Xml.Serialization.XmlElement("Username", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext")> _
	Private varSoapHeader As New clsSecurity

	''' <summary>
	''' The attribute is cast to ActivateExtensionAttribute, so any other attribute type raises an
	''' InvalidCastException.
	''' </summary>
	Public Overrides Function GetInitializer(ByVal methodInfo As LogicalMethodInfo, ByVal attribute As SoapExtensionAttribute) As Object
		Return CType(attribute, ActivateExtensionAttribute).Active
	End Function

	Public Overrides Function GetInitializer(ByVal WebServiceType As System.Type) As Object
		Return True
	End Function

	Public Overrides Sub Initialize(ByVal initializer As Object)
		varActive = CBool(initializer)
	End Sub
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'## VOOR VERZENDING KRIJGT DE MESSAGE HEADER HIER ZIJN ##
	'## INHOUD. ##
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Public Overrides Sub ProcessMessage(ByVal message As System.Web.Services.Protocols.SoapMessage)
		Select Case message.Stage
			Case SoapMessageStage.BeforeSerialize
				' A new header is built for every message, so the Created stamp reflects this send
				' rather than an earlier one.
				Dim varSoapHeaderLocal As New clsSecurity
				varSoapHeaderLocal.UsernameToken = New clsUsernameToken
				varSoapHeaderLocal.UsernameToken.Username = varRdcAlgemeen.prpRdcUsername
				varSoapHeaderLocal.UsernameToken.Password.varValue = varRdcAlgemeen.prpRdcPassword
				' T and Z are not date format specifiers, so they appear literally, giving a UTC
				' timestamp shaped yyyy-MM-ddTHH:mm:ssZ.
				varSoapHeaderLocal.UsernameToken.Created = Format(Now.ToUniversalTime, "yyyy-MM-ddTHH:mm:ssZ")
				varSoapHeader = varSoapHeaderLocal
				message.Headers.Add(varSoapHeader)

				Debug.Print(message.Action)

			Case SoapMessageStage.AfterSerialize

			Case SoapMessageStage.BeforeDeserialize

			Case SoapMessageStage.AfterDeserialize
				Debug.Print(message.Action)
				If Not message.Exception Is Nothing Then
					varRdcXmlError = New clsRdcXmlError
					If message.Exception.Message.IndexOf("WSEC") = 0 Then
						'<?xml version="1.0"?><soap:Envelope xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/"><soap:Body><soap:Fault><faultcode>soap:Server</faultcode><faultstring>WSEC4000E: Creation time exceeds advised maximum of 30 seconds</faultstring></soap:Fault></soap:Body></soap:Envelope>
						Try
							' The number lies between position 4 and the first "E:": for
							' "WSEC4000E: ..." that is Substring(4, 8 - 4) = "4000". Without "E:"
							' the length is negative, the call throws, and the catch records -1 as
							' fatal.
							varRdcXmlError.prpErrorNumber = Integer.Parse(message.Exception.Message.Substring(4, message.Exception.Message.IndexOf("E:") - 4))
							varRdcXmlError.prpErrorCat = clsRdcXmlError.enmErrorCatagorys.encErrCatRDCGateway
						Catch ExceptionErr As Exception
							varRdcXmlError.prpErrorNumber = -1
							varRdcXmlError.prpErrorMessage = message.Exception.Message
							varRdcXmlError.prpErrorCat = clsRdcXmlError.enmErrorCatagorys.encErrCatFatal
						End Try
					Else
						'<?xml version="1.0"?><soap:Envelope xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/"><soap:Body><soap:Fault><faultcode>soap:Server</faultcode><faultstring>999: System.Exception: NEE Invullen Tekst hier!!!</faultstring></soap:Fault></soap:Body></soap:Envelope>
						Try
							' Only a fault text that is wholly a number parses; "999:
							' System.Exception: ..." falls into the catch, which keeps the full
							' text and, when it mentions an exception and has detail, the detail's
							' inner text.
							varRdcXmlError.prpErrorNumber = Integer.Parse(message.Exception.Message)
							varRdcXmlError.prpErrorCat = clsRdcXmlError.enmErrorCatagorys.encErrCatRDCServer
						Catch ExceptionErr As Exception
							varRdcXmlError.prpErrorNumber = -1
							varRdcXmlError.prpErrorMessage = message.Exception.Message
							If message.Exception.Message.ToUpper.Contains("EXCEPTION") AndAlso message.Exception.Detail IsNot Nothing Then
								varRdcXmlError.prpRDWMessage = message.Exception.Detail.InnerText
							End If
						End Try
					End If

					varRdcXmlError.prpCode = message.Exception.Code.Name
					varRdcXmlError.prpActor = message.Exception.Actor
					' Detail prefers the node's Value and falls back to its InnerText when Value
					' is Nothing.
					If message.Exception.Detail Is Nothing Then
						varRdcXmlError.prpDetail = Nothing
					ElseIf message.Exception.Detail.Value IsNot Nothing Then
						varRdcXmlError.prpDetail = message.Exception.Detail.Value
					Else
						varRdcXmlError.prpDetail = message.Exception.Detail.InnerText
					End If
				End If

			Case Else
				Throw New Exception("invalid stage")

		End Select
	End Sub

	Public Sub WriteOutput(ByVal message As System.Web.Services.Protocols.SoapMessage)
		'## BIJ ONTVANG VAN DE XML KOMT ER DAARNA HIER DE NIEUWE XML ##
		newStream.Position = 0
		Copy(newStream, oldStream)
	End Sub

	Public Sub WriteInput(ByVal message As System.Web.Services.Protocols.SoapMessage)
		'## VOORDAT DE XML VERZONDEN WORDT KAN DEZE HIER OP EEN BESTAND OPGESLAGEN WORDEN ##
		CopyAlter(oldStream, newStream)
		newStream.Position = 0
	End Sub

	Public Sub Copy(ByVal fromStream As Stream, ByVal toStream As Stream)
		Dim reader As New StreamReader(fromStream)
		Dim writer As New StreamWriter(toStream)
		writer.Write(reader.ReadToEnd())
		writer.Flush()
	End Sub

	''' <summary>
	''' Drops characters 9, 10 and 13 (tab, line feed, carriage return) and copies all others one at
	''' a time, so the output is the input on one line without tabs.
	''' </summary>
	Public Sub CopyAlter(ByVal fromStream As Stream, ByVal toStream As Stream)
		Dim intHelp As Integer
		Dim reader As New StreamReader(fromStream)
		Dim writer As New StreamWriter(toStream)
		Do While Not reader.EndOfStream
			intHelp = reader.Read
			Select Case intHelp
				Case 10
				Case 13
				Case 9
				Case Else
					writer.Write(ChrW(intHelp))
			End Select
		Loop
		writer.Flush()
	End Sub

End Class
