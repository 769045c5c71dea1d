Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.rdwservicesEKIapk

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum ClassificatieObject

        '''<remarks/>
        G2

        '''<remarks/>
        G3
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum EEGVoertuigCategorieToevoeging

        '''<remarks/>
        G

        '''<remarks/>
        e
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum IndicatieLichtZwaar

        '''<remarks/>
        Licht

        '''<remarks/>
        Zwaar
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum Kwaliteitsklasse

        '''<remarks/>
        C

        '''<remarks/>
        N

        '''<remarks/>
        P
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum SoortBevoegdheidKeurmeester

        '''<remarks/>
        AL

        '''<remarks/>
        AZ

        '''<remarks/>
        TA

        '''<remarks/>
        SB

        '''<remarks/>
        LP
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum SoortErkenningKeuringsinstantie

        '''<remarks/>
        AL

        '''<remarks/>
        AZ

        '''<remarks/>
        TA

        '''<remarks/>
        SB

        '''<remarks/>
        LP
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum SoortMeldingKeuringsinstantie

        '''<remarks/>
        IB

        '''<remarks/>
        UB

        '''<remarks/>
        PC

        '''<remarks/>
        CI

        '''<remarks/>
        CU

        '''<remarks/>
        CP

        '''<remarks/>
        KL
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum SoortToegestaanObject

        '''<remarks/>
        LP

        '''<remarks/>
        TA

        '''<remarks/>
        SB
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum StatusErkenningKeuringsinstantie

        '''<remarks/>
        A

        '''<remarks/>
        T

        '''<remarks/>
        F

        '''<remarks/>
        I

        '''<remarks/>
        E
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum TellerstandEenheid

        '''<remarks/>
        Kilometer

        '''<remarks/>
        Miles
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum VoertuigsoortRDW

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

End Namespace
