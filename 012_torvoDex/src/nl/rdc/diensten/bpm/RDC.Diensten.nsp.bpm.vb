' Declares the handler signature raised when an asynchronous BPM call completes, taking the sender
' and a BPMCompletedEventArgs, hidden from COM.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols


Namespace nl.rdc.diensten.bpm
	
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub BPMCompletedEventHandler(ByVal sender As Object, ByVal e As BPMCompletedEventArgs)
    
End Namespace
