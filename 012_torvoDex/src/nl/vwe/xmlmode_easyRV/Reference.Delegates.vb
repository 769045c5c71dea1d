Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' The CompletedEventHandler delegates of the events of wsRV (Reference.vb).
Namespace nl.vwe.xmlmode_easyRV
    
    ''' <summary>
    ''' Handler type for the completion event of the asynchronous Versturen call: it receives the
    ''' raising object as sender and reads the outcome from the typed event arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VersturenCompletedEventHandler(ByVal sender As Object, ByVal e As VersturenCompletedEventArgs)
    
    ''' <summary>
    ''' Same two-argument shape for Opvragen, with its own arguments type so the handler gets a
    ''' typed result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenCompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenCompletedEventArgs)
    
    ''' <summary>
    ''' The V2 operations have separate handler types, so a V1 handler cannot be attached to a V2
    ''' event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VersturenV2CompletedEventHandler(ByVal sender As Object, ByVal e As VersturenV2CompletedEventArgs)
    
    ''' <summary>
    ''' Completion handler type for OpvragenV2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub OpvragenV2CompletedEventHandler(ByVal sender As Object, ByVal e As OpvragenV2CompletedEventArgs)
    
End Namespace
