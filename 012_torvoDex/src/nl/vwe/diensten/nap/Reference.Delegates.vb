Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' The CompletedEventHandler delegates of the events of wsNAP (Reference.vb).
Namespace nl.vwe.diensten.nap
    
    ''' <summary>
    ''' Declares the handler types for four asynchronous completions. Each is a Sub that takes the
    ''' sender as Object and that operation's own CompletedEventArgs, and is bound to the matching
    ''' Completed event with AddHandler and AddressOf.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvoerenKMstandCompletedEventHandler(ByVal sender As Object, ByVal e As OpvoerenKMstandCompletedEventArgs)
    
    ''' <summary>
    ''' The sender arrives only as Object, so a handler that needs the calling client has to cast it
    ''' first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub AanvragenPasCompletedEventHandler(ByVal sender As Object, ByVal e As AanvragenPasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenOpvoerenKMstandCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenOpvoerenKMstandCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenAanvragenPasCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenAanvragenPasCompletedEventArgs)
    
End Namespace
