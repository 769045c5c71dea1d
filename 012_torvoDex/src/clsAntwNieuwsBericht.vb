''' <summary>
''' Holds one news item as two strings, kop and bericht, in a COM-visible object.
''' clsVweNapAanvragenPas.prpAntwNieuwsBericht copies one entry of the service's news array into a
''' new instance on each call, so editing that instance leaves the stored response unchanged. Both
''' values start as empty strings when the parameterless constructor is used.
''' </summary>
<ComClass(clsAntwNieuwsBericht.ClassId, clsAntwNieuwsBericht.InterfaceId, clsAntwNieuwsBericht.EventsId)> _
Public Class clsAntwNieuwsBericht

    Public Const ClassId As String = "494F59B4-344C-4DB2-97CA-BB4D8CC39491"
    Public Const InterfaceId As String = "3FCA4B02-30DF-4D73-A546-BB6FE1B4024A"
    Public Const EventsId As String = "920A929F-3826-439E-9F2D-99BB21EF34E2"

    Private varAntwkop As String = ""
    Private varAntwbericht As String = ""

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal parAntwkop As String, ByVal parAntwbericht As String)
        varAntwkop = parAntwkop
        varAntwbericht = parAntwbericht
    End Sub

    Public Property kop() As String
        Get
            kop = varAntwkop
        End Get
        Set(ByVal value As String)
            varAntwkop = value
        End Set
    End Property

    Public Property bericht() As String
        Get
            bericht = varAntwbericht
        End Get
        Set(ByVal value As String)
            varAntwbericht = value
        End Set
    End Property

End Class
