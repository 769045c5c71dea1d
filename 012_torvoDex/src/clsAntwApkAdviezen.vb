' Pairs one advice code string with a Short count as a COM-visible data object.
' clsAntwAPK.adviezen hands out a default one of these, with code "" and count 0.
Option Explicit On
<	Microsoft.VisualBasic.ComClass(clsAntwApkAdviezen.ClassId, clsAntwApkAdviezen.InterfaceId, clsAntwApkAdviezen.EventsId)> _
Public Class clsAntwApkAdviezen

	Public Const ClassId As String = "75A1449A-DC5E-41E7-9487-358B3A49432D"
    Public Const InterfaceId As String = "E16CD5DC-4556-41C9-9EE2-B28155BD9A8E"
    Public Const EventsId As String = "2BE600FE-2062-4988-8578-BBCD910F1C5F"
	
    Dim varAntwadviescode As String = ""
    Dim varAntwaantal As Short

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Both values are stored as given. Because aantal is a Short, it is limited to -32768..32767,
    ''' so a larger count fails in the caller's conversion rather than here.
    ''' </summary>
    Public Sub New(ByVal parAdviesCode As String, ByVal parAantal As Short)
        MyBase.New()
        varAntwadviescode = parAdviesCode
        varAntwaantal = parAantal
    End Sub

    Property adviescode() As String
        Get
            adviescode = varAntwadviescode
        End Get
        Set(ByVal Value As String)
            varAntwadviescode = Value
        End Set
    End Property
    Property aantal() As Short
        Get
            aantal = varAntwaantal
        End Get
        Set(ByVal Value As Short)
            varAntwaantal = Value
        End Set
    End Property
End Class
