Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Delegates and enums of the RDC NAP (napfacade) and OKR proxies in Reference.vb / Reference.2.vb.
Namespace nl.rdc.servicesNAP

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub wijzigenNAPDeelnemerCompletedEventHandler(ByVal sender As Object, ByVal e As wijzigenNAPDeelnemerCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvoerenKilometerstandCompletedEventHandler(ByVal sender As Object, ByVal e As opvoerenKilometerstandCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub corrigerenKilometerstandCompletedEventHandler(ByVal sender As Object, ByVal e As corrigerenKilometerstandCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub aanvragenWeblabelCompletedEventHandler(ByVal sender As Object, ByVal e As aanvragenWeblabelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum Brandstofcode
        
        '''<remarks/>
        A
        
        '''<remarks/>
        B
        
        '''<remarks/>
        C
        
        '''<remarks/>
        D
        
        '''<remarks/>
        E
        
        '''<remarks/>
        G
        
        '''<remarks/>
        H
        
        '''<remarks/>
        L
        
        '''<remarks/>
        S
        
        '''<remarks/>
        W
        
        '''<remarks/>
        X
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum Tellersoort
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("5")>  _
        Item5
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("6")>  _
        Item6
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("7")>  _
        Item7
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum WoonwagenAanBoordVerwijzing
        
        '''<remarks/>
        WW
        
        '''<remarks/>
        AB
    End Enum

End Namespace

Namespace nl.rdc.servicesOkr

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvoerenTellerstandOnderhoudCompletedEventHandler(ByVal sender As Object, ByVal e As opvoerenTellerstandOnderhoudCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum OKRBroncode
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("RDW0543")>  _
        encRdw0543
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("RDC0027")>  _
        encRdc0027
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum TellerstandEenheid
        
        '''<remarks/>
        Kilometer
        
        '''<remarks/>
        Mile
    End Enum

End Namespace
