' Declares plain integer enums, and under RdcNapXmlTypes a set of enums marked for XmlSerializer.
' No member sets an explicit value, so each enum numbers its members from 0 in declaration order.
' Inserting or reordering a member therefore changes the integer behind every later name.
Option Explicit On
Option Strict On

''' <summary>
''' enmAPKSoortMelding and enmSoortMeldingKeuringsinstantie both have seven members in matching
''' positions, so converting by integer lines them up: Inbouw and encIB are both 0, Klacht and encKL
''' both 6.
''' </summary>
Public Enum enmAPKSoortMelding As Integer
    Inbouw
    Uitbouw
    PeriodiekeControle
    CorrectieInbouw
    CorrectieUitbouw
    CorrectiePeriodiekeControle
    Klacht
End Enum
Public Enum enmGebrekSoort As Integer
    Advies
    Afkeurpunt
    Reparatiepunt
    Opmerkingpunt
    ReparatieAdviespunt
End Enum

Public Enum enmLichtZwaar As Integer
    encLicht
    encZwaar
End Enum
Public Enum enmSoortMeldingKeuringsinstantie As Integer
    encIB
    encUB
    encPC
    encCI
    encCU
    encCP
    encKL
End Enum

''' <summary>
''' Same five codes in the same order as the generated SoortErkenningKeuringsinstantie enums, so AL
''' through LP hold 0 to 4 in each.
''' </summary>
Public Enum enmSoortErkenningKeuringsinstantie As Integer
    encAL
    encAZ
    encTA
    encSB
    encLP
End Enum


Public Enum enmTellerEenheid As Integer
    encKilometer
    encMiles
End Enum


Public Enum enmBronCode As Integer
    enmSCH
    enmROB
End Enum

''' <summary>
''' encNull is member 0, so an unassigned enmNullABool field or variable starts as encNull rather
''' than encFalse.
''' </summary>
Public Enum enmNullABool
    encNull
    encTrue
    encFalse
End Enum

Friend Enum enmPropertyDataType As Integer
    encText
    encDate
    encNumber
End Enum

Namespace RdcNapXmlTypes
    ''' <summary>
    ''' XmlRoot lets XmlSerializer write a lone value as an APPLICATIEIDENTIFICATIE element, with
    ''' the member name, for example NAP, as its text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlRootAttribute("APPLICATIEIDENTIFICATIE", IsNullable:=False)> _
    Public Enum APPLICATIEIDENTIFICATIETYPE

        '''<remarks/>
        ORT

        '''<remarks/>
        NAP

        '''<remarks/>
        APP

        '''<remarks/>
        BPM

        '''<remarks/>
        TVI

        '''<remarks/>
        DVS
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlRootAttribute("VERVANGENKILOMETERTELLER", IsNullable:=False)> _
    Public Enum BOOLEANTYPE

        '''<remarks/>
        J

        '''<remarks/>
        N
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlRootAttribute("LANDCODE", IsNullable:=False)> _
    Public Enum LANDCODETYPE

        '''<remarks/>
        AD

        '''<remarks/>
        AT

        '''<remarks/>
        BE

        '''<remarks/>
        CH

        '''<remarks/>
        CZ

        '''<remarks/>
        DE

        '''<remarks/>
        DK

        '''<remarks/>
        ES

        '''<remarks/>
        FI

        '''<remarks/>
        FR

        '''<remarks/>
        GB

        '''<remarks/>
        GR

        '''<remarks/>
        HU

        '''<remarks/>
        IT

        '''<remarks/>
        LI

        '''<remarks/>
        LU

        '''<remarks/>
        NL

        '''<remarks/>
        NO

        '''<remarks/>
        PL

        '''<remarks/>
        SE

        '''<remarks/>
        YU
    End Enum

End Namespace
