' Declares completion-handler delegates for three asynchronous operations: autosindemontage,
' bedrijfsVoorraad and exportmeldingen. Each takes the sender and the CompletedEventArgs type of
' its own operation.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols


Namespace nl.rdc.diensten.orx
	
    ''' <summary>
    ''' A handler reads the outcome from its event args. ComVisible(False) on all three delegates
    ''' keeps them out of COM type libraries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub autosindemontageCompletedEventHandler(ByVal sender As Object, ByVal e As autosindemontageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub bedrijfsVoorraadCompletedEventHandler(ByVal sender As Object, ByVal e As bedrijfsVoorraadCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub exportmeldingenCompletedEventHandler(ByVal sender As Object, ByVal e As exportmeldingenCompletedEventArgs)
    
End Namespace
