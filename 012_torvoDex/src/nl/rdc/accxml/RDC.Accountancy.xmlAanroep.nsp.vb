' Declares the handler signature for completion of an asynchronous xmlaanroep call. The handler
' receives the sender and an xmlaanroepCompletedEventArgs.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports torvoDex.RdcNapXmlTypes



Namespace nl.rdc.accxml
	
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")> _
    Public Delegate Sub xmlaanroepCompletedEventHandler(ByVal sender As Object, ByVal e As xmlaanroepCompletedEventArgs)
    
End Namespace
