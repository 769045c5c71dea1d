Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' The CompletedEventHandler delegates of the events of wsRV (Reference.vb).
Namespace nl.vwe.diensten.rv
    
    ''' <summary>
    ''' Declares the two handler types for the asynchronous Versturen and Opvragen completions, each
    ''' a Sub of sender As Object and its own CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VersturenCompletedEventHandler(ByVal sender As Object, ByVal e As VersturenCompletedEventArgs)
    
    ''' <summary>
    ''' Same name as the orad, orb and oreh delegates, but a distinct type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenCompletedEventArgs)
    
End Namespace
