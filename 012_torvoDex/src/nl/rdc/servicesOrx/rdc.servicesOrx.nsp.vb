Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Delegates and enums of the RDC ORX proxy in Reference.vb / Reference.2.vb / ServicesOrx.vb.
Namespace nl.rdc.servicesOrx

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub aanvragenAutodemontageCompletedEventHandler(ByVal sender As Object, ByVal e As aanvragenAutodemontageCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub aanvragenExportKentekenCompletedEventHandler(ByVal sender As Object, ByVal e As aanvragenExportKentekenCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub aanvragenExportVerklaringCompletedEventHandler(ByVal sender As Object, ByVal e As aanvragenExportVerklaringCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opnemenInBedrijfsvoorraadCompletedEventHandler(ByVal sender As Object, ByVal e As opnemenInBedrijfsvoorraadCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvragenVrijwaringsbewijsCompletedEventHandler(ByVal sender As Object, ByVal e As opvragenVrijwaringsbewijsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvragenBedrijfsvoorraadbewijsCompletedEventHandler(ByVal sender As Object, ByVal e As opvragenBedrijfsvoorraadbewijsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub opvragenWokstatusCompletedEventHandler(ByVal sender As Object, ByVal e As opvragenWokstatusCompletedEventArgs)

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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum SoortMeldendeInstantie
        
        '''<remarks/>
        B
        
        '''<remarks/>
        D
        
        '''<remarks/>
        P
        
        '''<remarks/>
        R
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum TechnischeEisAfhandelCode
        
        '''<remarks/>
        A
        
        '''<remarks/>
        B
        
        '''<remarks/>
        C
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum SoortLegitimatie
        
        '''<remarks/>
        I
        
        '''<remarks/>
        N
        
        '''<remarks/>
        P
        
        '''<remarks/>
        R
        
        '''<remarks/>
        V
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Enum Wokstatus
        
        '''<remarks/>
        J
        
        '''<remarks/>
        N
    End Enum

End Namespace
