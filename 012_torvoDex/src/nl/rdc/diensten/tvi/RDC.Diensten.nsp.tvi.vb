' Declares the handler signature for completion of an asynchronous TechnischeVoertuigInformatie
' call, taking the sender and its own event args, hidden from COM.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols


Namespace nl.rdc.diensten.tvi
	
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub TechnischeVoertuigInformatieCompletedEventHandler(ByVal sender As Object, ByVal e As TechnischeVoertuigInformatieCompletedEventArgs)
    
End Namespace
