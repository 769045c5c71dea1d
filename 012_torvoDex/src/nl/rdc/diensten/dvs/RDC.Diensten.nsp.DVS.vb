' Declares the completion handler for an asynchronous documentVerificatieSysteem call, receiving
' the sender and its own event args, hidden from COM.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols


Namespace nl.rdc.diensten.dvs
	
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub documentVerificatieSysteemCompletedEventHandler(ByVal sender As Object, ByVal e As documentVerificatieSysteemCompletedEventArgs)
    
End Namespace
