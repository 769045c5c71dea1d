' Defines a SOAP header that XmlSerializer writes as a Security element in the 2003/06 secext
' namespace, holding one UsernameToken child. The constructor declares the wsse and wsu prefixes,
' so the output uses those prefixes instead of generated ones.
Option Strict On

Imports System.Xml.Serialization
Imports System.Web.Services.Protocols

<Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.42"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategory("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext"), _
 System.Runtime.InteropServices.ComVisible(False), _
 XmlRoot("Security", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext", IsNullable:=False)> _
Public Class clsSecurity

    Inherits SoapHeader

    <XmlNamespaceDeclarations()> _
    Public varXmlns As XmlSerializerNamespaces

    ''' <summary>
    ''' Stays Nothing until assigned, and XmlSerializer then leaves the UsernameToken element out of
    ''' the header.
    ''' </summary>
    Private varRdcUsernameToken As clsUsernameToken

    Public Sub New()
        varXmlns = New XmlSerializerNamespaces()
        varXmlns.Add("wsse", "http://schemas.xmlsoap.org/ws/2003/06/secext")
        ' The wsu prefix is declared here as well because the nested token writes its Id attribute
        ' and Created element in the utility namespace.
        varXmlns.Add("wsu", "http://schemas.xmlsoap.org/ws/2003/06/utility")
    End Sub

    <System.Xml.Serialization.XmlElementAttribute("UsernameToken", Namespace:="http://schemas.xmlsoap.org/ws/2003/06/secext")> _
    Public Property UsernameToken() As clsUsernameToken
        Get
            Return varRdcUsernameToken
        End Get
        Set(ByVal Value As clsUsernameToken)
            varRdcUsernameToken = Value
        End Set
    End Property

End Class
