' Carries a result code and its message text as a COM-visible value object; clsVweNapAanvragenPas
' builds a fresh one from its stored service login result each time prpAntwLoginResult is read.
' The parameterless constructor leaves code at zero and melding empty, and both can be filled in
' later through the properties.
Imports System.Math
Imports <xmlns:ns="http://vwe.nl/diensten/nap/">
Imports <xmlns:SOAP="http://schemas.xmlsoap.org/soap/envelope/">
Imports <xmlns:xsd="http://www.w3.org/2001/XMLSchema-instance">

''' <summary>
''' The three GUID constants below fix the COM class, interface and events identity that ComClass
''' registers.
''' </summary>
<ComClass(clsAntwLoginResult.ClassId, clsAntwLoginResult.InterfaceId, clsAntwLoginResult.EventsId)> _
Public Class clsAntwLoginResult

    Public Const ClassId As String = "AC14AC3C-C87C-4E7B-BC64-0536C0057A31"
    Public Const InterfaceId As String = "88096778-E934-4D06-99DD-DC81968146BA"
    Public Const EventsId As String = "6B565EA3-9D01-417D-8CDF-B632ED3A0BF5"

    Private varAntwCode As Short
    Private varAntwmelding As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ByVal parAntwCode As Short, ByVal parAntwmelding As String)
        varAntwCode = parAntwCode
        varAntwmelding = parAntwmelding
    End Sub

    Public Property code() As Short
        Get
            code = varAntwCode
        End Get
        Set(ByVal value As Short)
            varAntwCode = value
        End Set
    End Property

    Public Property melding() As String
        Get
            melding = varAntwmelding
        End Get
        Set(ByVal value As String)
            varAntwmelding = value
        End Set
    End Property
End Class
