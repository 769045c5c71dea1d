' Makes ASP.NET run clsSoapExtension on any web method that carries this attribute, because
' ExtensionType returns that type. Priority and Active are stored unchanged in their backing
' fields, and Priority sets the extension's place among other extensions on the same method.
Imports Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ActivateExtensionAttribute
    Inherits SoapExtensionAttribute

    Private m_Active As Boolean = False
    Private m_priority As Integer

    Public Overrides ReadOnly Property ExtensionType() As System.Type
        Get
            Return GetType(clsSoapExtension)
        End Get
    End Property
    Public Overrides Property Priority() As Integer
        Get
            Return (m_priority)
        End Get
        Set(ByVal Value As Integer)
            m_priority = Value
        End Set
    End Property


    Public Property Active() As Boolean
        Get
            Return m_Active
        End Get
        Set(ByVal Value As Boolean)
            m_Active = Value
        End Set
    End Property

End Class
