Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Delegates and enums of the RDC voertuigscan proxy in Reference.vb .. Reference.5.vb.
Namespace nl.rdc.servicesVoertuigScan

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.225")>  _
    Public Delegate Sub opvragenVoertuigscanFSICompletedEventHandler(ByVal sender As Object, ByVal e As opvragenVoertuigscanFSICompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.225")>  _
    Public Delegate Sub opvragenVoertuigscanMSICompletedEventHandler(ByVal sender As Object, ByVal e As opvragenVoertuigscanMSICompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Enum ServiceStatusType
        
        '''<remarks/>
        OK
        
        '''<remarks/>
        Fout
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Enum FoutstatusType
        
        '''<remarks/>
        Fataal
        
        '''<remarks/>
        Waarschuwing
        
        '''<remarks/>
        Informatie
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Enum ATXTaxatieTypeRestwaardeBtw
        
        '''<remarks/>
        incl
        
        '''<remarks/>
        excl
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Enum ATXTaxatieTypeRestwaardeBpm
        
        '''<remarks/>
        incl
        
        '''<remarks/>
        excl
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Enum OptieAanwezig
        
        '''<remarks/>
        J
        
        '''<remarks/>
        N
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Enum StatuscodeOptiesleutel
        
        '''<remarks/>
        A
        
        '''<remarks/>
        D
        
        '''<remarks/>
        V
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Enum Emissienorm
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("EURO0")>  _
        EURO0
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("EURO1")>  _
        EURO1
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("EURO2")>  _
        EURO2
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("EURO3")>  _
        EURO3
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("EURO4")>  _
        EURO4
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("EURO5")>  _
        EURO5
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("EURO6")>  _
        EURO6
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Enum Voertuigsoort
        
        '''<remarks/>
        A
        
        '''<remarks/>
        B
        
        '''<remarks/>
        C
        
        '''<remarks/>
        D
        
        '''<remarks/>
        M
        
        '''<remarks/>
        P
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Enum Schakeling
        
        '''<remarks/>
        A
        
        '''<remarks/>
        H
        
        '''<remarks/>
        S
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Enum VoertuigStatus
        
        '''<remarks/>
        J
        
        '''<remarks/>
        N
    End Enum

End Namespace
