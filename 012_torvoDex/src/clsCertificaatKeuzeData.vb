' Holds a name and serial number pair that COM clients can use through ComClass with fixed
' identifiers; either constructor fills both values and the properties read or replace each one.
Option Explicit On

<ComClass("C1792A12-1DFF-4A71-810A-2283D68D8E13", "14B16E9F-A252-4847-BAFE-2DC2C42D2A16", "F23248CE-43B0-48D8-AD8E-1D87602365E6")> _
Public Class clsCertificaatKeuzeData

	Public Const ClassId As String = "C1792A12-1DFF-4A71-810A-2283D68D8E13"
	Public Const InterfaceId As String = "14B16E9F-A252-4847-BAFE-2DC2C42D2A16"
	Public Const EventsId As String = "F23248CE-43B0-48D8-AD8E-1D87602365E6"

	Private varNaam As String
	Private varSerieelNummer As String = ""

	'--- Constructor ---
	Public Sub New()

	End Sub

	Public Sub New(ByVal parName As String, ByVal parSerialNum As String)
		varNaam = parName
		varSerieelNummer = parSerialNum
	End Sub

	Public Property prpNaam() As String
		Set(ByVal value As String)
			' The VB string = operator treats Nothing and "" as equal, so assigning "" to a name
			' that is still Nothing leaves it Nothing.
			If varNaam = value Then Return
			varNaam = value
		End Set
		Get
			Return varNaam
		End Get
	End Property

	Public Property prpSerieelNummer() As String
		Set(ByVal value As String)
			If varSerieelNummer = value Then Return
			varSerieelNummer = value
		End Set
		Get
			Return varSerieelNummer
		End Get
	End Property

End Class
