Imports System.Net

''' <summary>
''' The Guid attribute repeats ClassId; change neither without the other.
''' </summary>
<Microsoft.VisualBasic.ComClass(clsSimpleWebClient.ClassId, clsSimpleWebClient.InterfaceId, clsSimpleWebClient.EventsId)> _
Public Class clsSimpleWebClient

#Region "COM GUIDs"
	' These  GUIDs provide the COM identity for this class 
	' and its COM interfaces. If you change them, existing 
	' clients will no longer be able to access the class.
	Public Const ClassId As String = "BC4FC765-AC7B-44e0-B398-093D7CE35590"
	Public Const InterfaceId As String = "5C06E949-E6E9-4697-AA14-6A0040FF6D12"
	Public Const EventsId As String = "59FC3ACA-5467-4d5f-951A-C20829780775"
#End Region

	Private varClient As WebClient


	'Downloadt een webbestand
	Public Function getWebFile(ByVal parLink As String, ByVal parTargetFile As String) As String
		' Returns "" on success and the exception message on failure. Callers must test for an
		' empty result, since nothing is thrown.
		Using varClient As New WebClient
			Try
				varClient.DownloadFile(parLink, parTargetFile)
			Catch ExceptionErr As Exception
				Return ExceptionErr.Message
			End Try
		End Using
		Return ""
	End Function

	'Test Het Internet
	Public Function IsConnectionAvailable() As Boolean
		' Sites are tried in order and the first answer wins; the result is False only when all
		' three fail.
		If IsSpecificConnectionAvailable("http://www.vendor.example") = True Then Return True
		If IsSpecificConnectionAvailable("http://www.google.nl") = True Then Return True
		If IsSpecificConnectionAvailable("http://www.microsoft.nl") = True Then Return True
		Return False
	End Function

	'Test internet met een bepaalde Site
	Public Function IsSpecificConnectionAvailable(ByVal parSiteLink As String) As Boolean
		' A malformed link throws here, outside the Try, and reaches the caller.
		Dim uriSite As New Uri(parSiteLink)

		'This class is an abstract base class for classes implementing 
		'the Pluggable protocol Software Development Process. You can use 
		'this class to request that data from a URI is downloaded to a 
		'local file. 
		Dim Connection As WebRequest = WebRequest.Create(uriSite)
		Dim Response As WebResponse
		' An HTTP error status also throws from GetResponse, so a site answering with an error
		' counts as unavailable.
		Try
			' Connection is sucessful, doing uri tests now
			Response = Connection.GetResponse()
			Response.Close()

			'Dispose the object
			Connection.Abort()
			Connection = Nothing
			Return True
		Catch ex As Exception
			' Connecting to the uri failed,
			Response = Nothing
			Connection.Abort()
			Connection = Nothing
			Return False
		End Try
	End Function

End Class
