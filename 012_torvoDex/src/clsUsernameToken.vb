' Holds the credentials placed inside the Security header. XmlSerializer writes them as Username,
' Password and Created elements plus a wsu:Id attribute. The constructor gives every new token a
' password object, the Id "user" and the wsse/wsu prefix declarations, so callers only fill in
' values.
Option Strict On

Imports System.Xml.Serialization

<Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.42"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext"), _
System.Runtime.InteropServices.comVisible(False), _
XmlRoot("UsernameToken", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext", IsNullable:=False)> _
Public Class clsUsernameToken

    ''' <summary>
    ''' Username and Created start as empty strings rather than Nothing, so their elements are still
    ''' written, empty, when never set.
    ''' </summary>
    Private varRdcUsername As String = ""
    Private varRdcPassword As clsPasswordText
    Private varCreated As System.String = ""

    <XmlAttribute("Id", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/utility")> _
    Public varID As String

    <XmlNamespaceDeclarations()> _
    Public varXmlns As XmlSerializerNamespaces

    Public Sub New()

        ' Created up front so a caller can set Password.varValue directly; its Type attribute
        ' already defaults to wsse:PasswordText.
        varRdcPassword = New clsPasswordText

        varID = "user"

        varXmlns = New XmlSerializerNamespaces()
        varXmlns.Add("wsse", "http://schemas.xmlsoap.org/ws/2003/06/secext")
        varXmlns.Add("wsu", "http://schemas.xmlsoap.org/ws/2003/06/utility")
    End Sub

    <XmlElementAttribute("Username", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext")> _
    Public Property Username() As String
        Get
            Return varrdcUsername
        End Get
        Set(ByVal Value As String)
            varrdcUsername = Value
        End Set
    End Property

    <XmlElementAttribute("Password", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext")> _
    Public Property Password() As clsPasswordText
        Get
            Return varRdcPassword
        End Get
        Set(ByVal Value As clsPasswordText)
            varRdcPassword = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike Username and Password, this element belongs to the utility namespace, so it is
    ''' written with the wsu prefix.
    ''' </summary>
    <XmlElementAttribute("Created", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/utility")> _
    Public Property Created() As String
        Get
            Return varCreated
        End Get

        Set(ByVal Value As String)
            varCreated = Value
        End Set
    End Property

End Class
