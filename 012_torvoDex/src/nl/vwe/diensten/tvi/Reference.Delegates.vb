Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' The CompletedEventHandler delegates of the events of wsTVI (../rv/Reference.2.vb).
Namespace nl.vwe.diensten.tvi
    
    ''' <summary>
    ''' Declares the two handler types for the asynchronous GetTVISimple and GetTVIExtended
    ''' completions, each a Sub taking the sender as Object and its own CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetTVISimpleCompletedEventHandler(ByVal sender As Object, ByVal e As GetTVISimpleCompletedEventArgs)
    
    ''' <summary>
    ''' The simple and extended calls need separate handlers because their argument types differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetTVIExtendedCompletedEventHandler(ByVal sender As Object, ByVal e As GetTVIExtendedCompletedEventArgs)
    
End Namespace
