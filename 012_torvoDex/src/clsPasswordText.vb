' Holds a password as XML element text, with a Type attribute defaulting to wsse:PasswordText.
Imports System.Xml.Serialization

<System.Runtime.InteropServices.comVisible(False)> _
Public Class clsPasswordText

    <XmlAttribute("Type")> _
    Public VarType As String = "wsse:PasswordText"

    <XmlText()> _
    Public varValue As String

End Class
