' Declares the handler signature for completion of an asynchronous wijzigenWachtwoord call, taking
' the sender and its event args, hidden from COM.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols


Namespace nl.rdc.diensten.ww
	
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub wijzigenWachtwoordCompletedEventHandler(ByVal sender As Object, ByVal e As wijzigenWachtwoordCompletedEventArgs)
    
End Namespace
