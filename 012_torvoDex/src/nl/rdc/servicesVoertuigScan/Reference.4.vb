' Holds the data classes that XmlSerializer maps to and from the vehicle-scan XML messages. Each
' class keeps private backing fields behind plain get/set properties, and attributes on those
' properties decide whether a value becomes an XML attribute, element text or a child element.
' Nothing here validates or converts values: the serializer fills the objects when reading XML and
' reads them back when writing it. Two inheritance families, under Voertuigscan and
' KentekenInformatie, have MSI and FSI variants told apart by xsi:type, so consumers must test the
' runtime type. Optional value-type members pair with XxxSpecified flags that must be set together
' with the value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.servicesVoertuigScan
    
    ''' <summary>
    ''' Anonymous schema type, so it has no XML type name of its own; the element name comes from
    ''' whichever property holds an instance. An instance with Code "A", Bron "B" and Value "C" is
    ''' written as one element carrying attributes Code="A" and Bron="B" and the text C. There is no
    ''' constructor, so every field starts as Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class BrandstofEnKleurKleurNeven
        
        ''' <summary>
        ''' Written as the Code attribute; when Nothing, the serializer leaves the attribute out
        ''' instead of writing an empty one.
        ''' </summary>
        Private codeField As String
        
        ''' <summary>
        ''' Written as the Bron attribute, with the same rule as Code: Nothing means the attribute
        ''' is absent, while an empty string gives an attribute with no characters.
        ''' </summary>
        Private bronField As String
        
        ''' <summary>
        ''' Becomes the element's text content through XmlText. When Nothing, the element is still
        ''' written but has no text, so "absent" and "empty" look the same to the receiver.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                ' Hands back the stored reference unchanged; no default is supplied, so callers
                ' reading a partly filled response must expect Nothing.
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class BouwjaarExtended
        
        ''' <summary>
        ''' BouwjaarExtended pairs a Bron attribute with the year as element text. Unlike the
        ''' anonymous classes it is a named schema type, so the element that holds it can be matched
        ''' by name.
        ''' </summary>
        Private bronField As String
        
        ''' <summary>
        ''' The gYear DataType is kept as a String, so the serializer does not turn it into a Date;
        ''' the year text is stored and written as given, and any parsing into a number is up to the
        ''' caller.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="gYear")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class KentekenregistratieData
        
        ''' <summary>
        ''' A Date cannot be Nothing, so this field alone cannot say "not supplied"; it defaults to
        ''' Date.MinValue and depends on the matching Specified flag below to decide whether the
        ''' element appears at all.
        ''' </summary>
        Private datumEersteInschrijvingField As Date
        
        ''' <summary>
        ''' XmlSerializer links this flag to DatumEersteInschrijving by name. With the flag False
        ''' the element is skipped on output even when the date is filled in. With it True, a
        ''' default date is written as 0001-01-01. On input the serializer sets it True only when
        ''' the element was present.
        ''' </summary>
        Private datumEersteInschrijvingFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same value-plus-flag pattern as the first-registration date; the two are
        ''' independent, so one date may be sent while the other is omitted.
        ''' </summary>
        Private datumTenaamstellingField As Date
        
        Private datumTenaamstellingFieldSpecified As Boolean
        
        Private datumEersteToelatingField As Date
        
        Private datumEersteToelatingFieldSpecified As Boolean
        
        ''' <summary>
        ''' APKVervaldatum follows the same rule. A receiver that gets no element sees Date.MinValue
        ''' with the flag False, so code must test APKVervaldatumSpecified before treating the date
        ''' as real.
        ''' </summary>
        Private aPKVervaldatumField As Date
        
        Private aPKVervaldatumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference-typed child element; when Nothing the serializer writes no Bouwjaar element,
        ''' so no Specified flag is needed for it.
        ''' </summary>
        Private bouwjaarField As BouwjaarExtended
        
        ''' <summary>
        ''' Holds the anonymous Code-plus-text type defined below; because the type is anonymous, it
        ''' can only appear through this property, not as a standalone root.
        ''' </summary>
        Private wijzeInvoerField As KentekenregistratieDataWijzeInvoer
        
        ''' <summary>
        ''' Same mechanism as WijzeInvoer, but a separate class, so an instance of one cannot be
        ''' assigned to the other property even though both have identical shapes.
        ''' </summary>
        Private soortEigenaarField As KentekenregistratieDataSoortEigenaar
        
        ''' <summary>
        ''' nonNegativeInteger is held as a String, so the serializer does no numeric conversion
        ''' here; a caller that wants arithmetic must parse it and deal with text that does not
        ''' parse.
        ''' </summary>
        Private volgnummerEigenaarField As String
        
        ''' <summary>
        ''' Uses the same String-for-nonNegativeInteger mapping as VolgnummerEigenaar; Nothing omits
        ''' the element entirely.
        ''' </summary>
        Private kentekenbewijsDuplicatenField As String
        
        ''' <summary>
        ''' Written as an attribute on the KentekenregistratieData element itself, not as a child;
        ''' VoertuiggegevensBasis and KentekenInformatie carry their own attribute of the same name.
        ''' </summary>
        Private verwerkingsstatusField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumEersteInschrijving() As Date
            Get
                Return Me.datumEersteInschrijvingField
            End Get
            Set
                ' Storing a date here leaves DatumEersteInschrijvingSpecified unchanged;
                ' forgetting to set it True means the date silently disappears from the outgoing
                ' XML.
                Me.datumEersteInschrijvingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumEersteInschrijvingSpecified() As Boolean
            Get
                Return Me.datumEersteInschrijvingFieldSpecified
            End Get
            Set
                ' XmlIgnore keeps this flag out of the XML itself; it only steers whether the date
                ' element is emitted.
                Me.datumEersteInschrijvingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumTenaamstelling() As Date
            Get
                Return Me.datumTenaamstellingField
            End Get
            Set
                Me.datumTenaamstellingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumTenaamstellingSpecified() As Boolean
            Get
                Return Me.datumTenaamstellingFieldSpecified
            End Get
            Set
                Me.datumTenaamstellingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property DatumEersteToelating() As Date
            Get
                Return Me.datumEersteToelatingField
            End Get
            Set
                Me.datumEersteToelatingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumEersteToelatingSpecified() As Boolean
            Get
                Return Me.datumEersteToelatingFieldSpecified
            End Get
            Set
                Me.datumEersteToelatingFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property APKVervaldatum() As Date
            Get
                Return Me.aPKVervaldatumField
            End Get
            Set
                ' The DataType "date" mapping writes only the calendar part, yyyy-MM-dd, so a time
                ' of day stored here is dropped on output and comes back as midnight.
                Me.aPKVervaldatumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property APKVervaldatumSpecified() As Boolean
            Get
                Return Me.aPKVervaldatumFieldSpecified
            End Get
            Set
                Me.aPKVervaldatumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Bouwjaar() As BouwjaarExtended
            Get
                Return Me.bouwjaarField
            End Get
            Set
                Me.bouwjaarField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WijzeInvoer() As KentekenregistratieDataWijzeInvoer
            Get
                Return Me.wijzeInvoerField
            End Get
            Set
                Me.wijzeInvoerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SoortEigenaar() As KentekenregistratieDataSoortEigenaar
            Get
                Return Me.soortEigenaarField
            End Get
            Set
                Me.soortEigenaarField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property VolgnummerEigenaar() As String
            Get
                Return Me.volgnummerEigenaarField
            End Get
            Set
                Me.volgnummerEigenaarField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property KentekenbewijsDuplicaten() As String
            Get
                Return Me.kentekenbewijsDuplicatenField
            End Get
            Set
                Me.kentekenbewijsDuplicatenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Verwerkingsstatus() As String
            Get
                Return Me.verwerkingsstatusField
            End Get
            Set
                Me.verwerkingsstatusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class KentekenregistratieDataWijzeInvoer
        
        ''' <summary>
        ''' The WijzeInvoer element has a Code attribute plus free text; Code is the
        ''' machine-readable part and Value whatever text the message carried alongside it.
        ''' </summary>
        Private codeField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class KentekenregistratieDataSoortEigenaar
        
        ''' <summary>
        ''' SoortEigenaar uses the same Code-attribute-plus-text layout as WijzeInvoer; null rules
        ''' match those of BrandstofEnKleurKleurNeven.
        ''' </summary>
        Private codeField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MotorcodeExtended
        
        ''' <summary>
        ''' MotorcodeExtended has a Bron attribute and the engine code as text; it is a named type,
        ''' reused wherever the schema refers to it.
        ''' </summary>
        Private bronField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MeldcodeExtended
        
        ''' <summary>
        ''' MeldcodeExtended carries a Status attribute next to its text value; Status is a free
        ''' String, so no set of allowed values is enforced on this side.
        ''' </summary>
        Private statusField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class VoertuiggegevensBasis
        
        ''' <summary>
        ''' VoertuiggegevensBasis groups child elements; every reference-typed member that is
        ''' Nothing is left out of the output, and when reading, a missing element leaves its
        ''' property Nothing.
        ''' </summary>
        Private meldcodeField As MeldcodeExtended
        
        ''' <summary>
        ''' Plain String element with no DataType, so any text round-trips as is.
        ''' </summary>
        Private merktypecodeField As String
        
        ''' <summary>
        ''' A Decimal amount that is optional through its Specified flag: for example, setting
        ''' 1250.00 but leaving BPMBedragKentekenbewijsSpecified False sends no amount, while
        ''' setting the flag True with the value left at 0 sends an explicit 0.
        ''' </summary>
        Private bPMBedragKentekenbewijsField As Decimal
        
        Private bPMBedragKentekenbewijsFieldSpecified As Boolean
        
        Private codeFiscaleAfschrijvingField As VoertuiggegevensBasisCodeFiscaleAfschrijving
        
        ''' <summary>
        ''' Anonymous type whose Code attribute is typed nonNegativeInteger but held as a String;
        ''' see the class further down.
        ''' </summary>
        Private voertuigClassificatieRDWField As VoertuiggegevensBasisVoertuigClassificatieRDW
        
        Private motorcodeField As MotorcodeExtended
        
        ''' <summary>
        ''' Ordinary String element; Nothing omits it, while an empty string writes an empty
        ''' element, which a receiver may treat differently.
        ''' </summary>
        Private classificatieG3IndicatorField As String
        
        ''' <summary>
        ''' Third Verwerkingsstatus attribute in this file, each on a different element, so reading
        ''' one does not tell anything about the others.
        ''' </summary>
        Private verwerkingsstatusField As String
        
        '''<remarks/>
        Public Property Meldcode() As MeldcodeExtended
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Merktypecode() As String
            Get
                Return Me.merktypecodeField
            End Get
            Set
                Me.merktypecodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BPMBedragKentekenbewijs() As Decimal
            Get
                Return Me.bPMBedragKentekenbewijsField
            End Get
            Set
                Me.bPMBedragKentekenbewijsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BPMBedragKentekenbewijsSpecified() As Boolean
            Get
                Return Me.bPMBedragKentekenbewijsFieldSpecified
            End Get
            Set
                Me.bPMBedragKentekenbewijsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodeFiscaleAfschrijving() As VoertuiggegevensBasisCodeFiscaleAfschrijving
            Get
                Return Me.codeFiscaleAfschrijvingField
            End Get
            Set
                Me.codeFiscaleAfschrijvingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VoertuigClassificatieRDW() As VoertuiggegevensBasisVoertuigClassificatieRDW
            Get
                Return Me.voertuigClassificatieRDWField
            End Get
            Set
                Me.voertuigClassificatieRDWField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Motorcode() As MotorcodeExtended
            Get
                Return Me.motorcodeField
            End Get
            Set
                Me.motorcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClassificatieG3Indicator() As String
            Get
                Return Me.classificatieG3IndicatorField
            End Get
            Set
                Me.classificatieG3IndicatorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Verwerkingsstatus() As String
            Get
                Return Me.verwerkingsstatusField
            End Get
            Set
                Me.verwerkingsstatusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class VoertuiggegevensBasisCodeFiscaleAfschrijving
        
        Private codeField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class VoertuiggegevensBasisVoertuigClassificatieRDW
        
        ''' <summary>
        ''' The Code attribute is declared nonNegativeInteger in the schema but stored as a String;
        ''' the serializer writes the text as given, so numeric checks belong to the caller.
        ''' </summary>
        Private codeField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class ChassisnummerExtended
        
        ''' <summary>
        ''' ChassisnummerExtended carries a Status attribute plus the value as text, the same shape
        ''' as MeldcodeExtended and KentekenExtended but a distinct type.
        ''' </summary>
        Private statusField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class KentekenExtended
        
        ''' <summary>
        ''' KentekenExtended has the same Status-plus-text layout; Status being Nothing simply drops
        ''' the attribute.
        ''' </summary>
        Private statusField As String
        
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(KentekengegevensMSI)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Kentekengegevens)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(KentekengegevensFSI))>  _
    Public Class KentekenInformatie
        
        ''' <summary>
        ''' KentekenInformatie is the root of a small hierarchy: its XmlInclude list names
        ''' Kentekengegevens, KentekengegevensMSI and KentekengegevensFSI, so the serializer can
        ''' write any of them through a base-typed reference using xsi:type and, when reading,
        ''' builds the derived class that xsi:type names.
        ''' </summary>
        Private kentekenField As KentekenExtended
        
        Private chassisnummerField As ChassisnummerExtended
        
        Private typebeschrijvingVoertuigField As String
        
        ''' <summary>
        ''' Written as an attribute on whichever derived element is serialized, since derived
        ''' classes inherit this property.
        ''' </summary>
        Private verwerkingsstatusField As String
        
        '''<remarks/>
        Public Property Kenteken() As KentekenExtended
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Chassisnummer() As ChassisnummerExtended
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TypebeschrijvingVoertuig() As String
            Get
                Return Me.typebeschrijvingVoertuigField
            End Get
            Set
                Me.typebeschrijvingVoertuigField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Verwerkingsstatus() As String
            Get
                Return Me.verwerkingsstatusField
            End Get
            Set
                Me.verwerkingsstatusField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(KentekengegevensFSI)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(KentekengegevensMSI))>  _
    Public Class Kentekengegevens
        Inherits KentekenInformatie
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class KentekengegevensMSI
        Inherits Kentekengegevens
        
        ''' <summary>
        ''' Members declared in KentekengegevensMSI are written after the inherited Kenteken,
        ''' Chassisnummer and TypebeschrijvingVoertuig elements, because XmlSerializer emits
        ''' base-class members first.
        ''' </summary>
        Private voertuiggegevensField As VoertuiggegevensBasis
        
        Private registratiegegevensField As KentekenregistratieData
        
        Private brandstofEnKleurField As BrandstofEnKleur
        
        ''' <summary>
        ''' GewichtsgegevensKenteken, Milieu, BrandstofEnKleur and KentekenNieuwwaarde are reference
        ''' types, so each becomes an optional child element that is skipped when Nothing.
        ''' </summary>
        Private gewichtsgegevensField As GewichtsgegevensKenteken
        
        Private milieugegevensField As Milieu
        
        Private kentekenNieuwwaardeField As KentekenNieuwwaarde
        
        '''<remarks/>
        Public Property Voertuiggegevens() As VoertuiggegevensBasis
            Get
                Return Me.voertuiggegevensField
            End Get
            Set
                Me.voertuiggegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Registratiegegevens() As KentekenregistratieData
            Get
                Return Me.registratiegegevensField
            End Get
            Set
                Me.registratiegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BrandstofEnKleur() As BrandstofEnKleur
            Get
                Return Me.brandstofEnKleurField
            End Get
            Set
                Me.brandstofEnKleurField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gewichtsgegevens() As GewichtsgegevensKenteken
            Get
                Return Me.gewichtsgegevensField
            End Get
            Set
                Me.gewichtsgegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Milieugegevens() As Milieu
            Get
                Return Me.milieugegevensField
            End Get
            Set
                Me.milieugegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KentekenNieuwwaarde() As KentekenNieuwwaarde
            Get
                Return Me.kentekenNieuwwaardeField
            End Get
            Set
                Me.kentekenNieuwwaardeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class KentekengegevensFSI
        Inherits Kentekengegevens
        
        ''' <summary>
        ''' KentekengegevensFSI repeats the MSI members as its own separate fields and adds
        ''' Voertuigstatussen and Kentekensignalen, so code that handles both variants must branch
        ''' on the type; they share no common property for these groups.
        ''' </summary>
        Private voertuiggegevensField As VoertuiggegevensBasis
        
        Private registratiegegevensField As KentekenregistratieData
        
        Private brandstofEnKleurField As BrandstofEnKleur
        
        Private gewichtsgegevensField As GewichtsgegevensKenteken
        
        Private milieugegevensField As Milieu
        
        ''' <summary>
        ''' Present only in the FSI variant; an MSI object has no place to hold this data, so
        ''' converting FSI to MSI loses it.
        ''' </summary>
        Private voertuigstatussenField As VoertuigStatussen
        
        ''' <summary>
        ''' Second FSI-only group, next to Voertuigstatussen; like every reference-typed member it
        ''' is omitted when Nothing.
        ''' </summary>
        Private kentekensignalenField As Kentekensignalen
        
        Private kentekenNieuwwaardeField As KentekenNieuwwaarde
        
        '''<remarks/>
        Public Property Voertuiggegevens() As VoertuiggegevensBasis
            Get
                Return Me.voertuiggegevensField
            End Get
            Set
                Me.voertuiggegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Registratiegegevens() As KentekenregistratieData
            Get
                Return Me.registratiegegevensField
            End Get
            Set
                Me.registratiegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BrandstofEnKleur() As BrandstofEnKleur
            Get
                Return Me.brandstofEnKleurField
            End Get
            Set
                Me.brandstofEnKleurField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gewichtsgegevens() As GewichtsgegevensKenteken
            Get
                Return Me.gewichtsgegevensField
            End Get
            Set
                Me.gewichtsgegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Milieugegevens() As Milieu
            Get
                Return Me.milieugegevensField
            End Get
            Set
                Me.milieugegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Voertuigstatussen() As VoertuigStatussen
            Get
                Return Me.voertuigstatussenField
            End Get
            Set
                Me.voertuigstatussenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Kentekensignalen() As Kentekensignalen
            Get
                Return Me.kentekensignalenField
            End Get
            Set
                Me.kentekensignalenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KentekenNieuwwaarde() As KentekenNieuwwaarde
            Get
                Return Me.kentekenNieuwwaardeField
            End Get
            Set
                Me.kentekenNieuwwaardeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoertuigscanMSI)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoertuigscanFSI))>  _
    Public Class Voertuigscan
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class VoertuigscanMSI
        Inherits Voertuigscan
        
        ''' <summary>
        ''' VoertuigscanMSI derives from Voertuigscan, which has no members; a caller holding a
        ''' Voertuigscan must cast to VoertuigscanMSI or VoertuigscanFSI to reach any data.
        ''' </summary>
        Private kentekengegevensField As KentekengegevensMSI
        
        Private typegegevensField As Typegegevens
        
        Private uitvoeringgegevensField As Uitvoeringgegevens
        
        Private taxatiegegevensField As Taxatiegegevens
        
        '''<remarks/>
        Public Property Kentekengegevens() As KentekengegevensMSI
            Get
                ' The property is typed as KentekengegevensMSI, so when reading, this element
                ' becomes that derived class rather than the KentekenInformatie base.
                Return Me.kentekengegevensField
            End Get
            Set
                Me.kentekengegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Typegegevens() As Typegegevens
            Get
                Return Me.typegegevensField
            End Get
            Set
                Me.typegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Uitvoeringgegevens() As Uitvoeringgegevens
            Get
                Return Me.uitvoeringgegevensField
            End Get
            Set
                Me.uitvoeringgegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Taxatiegegevens() As Taxatiegegevens
            Get
                Return Me.taxatiegegevensField
            End Get
            Set
                Me.taxatiegegevensField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class Typegegevens
        Inherits MerkModelTypeBasis
        
        ''' <summary>
        ''' Typegegevens is anonymous and extends MerkModelTypeBasis, so its two members are written
        ''' after everything the base class supplies.
        ''' </summary>
        Private technischeSpecificatieField As MMTTechnischeSpecificatie
        
        ''' <summary>
        ''' Reference-typed child element; Nothing leaves it out.
        ''' </summary>
        Private prijsModelTypeField As PrijsMMT
        
        '''<remarks/>
        Public Property TechnischeSpecificatie() As MMTTechnischeSpecificatie
            Get
                Return Me.technischeSpecificatieField
            End Get
            Set
                Me.technischeSpecificatieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrijsModelType() As PrijsMMT
            Get
                Return Me.prijsModelTypeField
            End Get
            Set
                Me.prijsModelTypeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class Uitvoeringgegevens
        Inherits MerkModelTypeBasis
        
        ''' <summary>
        ''' Uitvoeringgegevens extends the same base as Typegegevens but adds a different pair of
        ''' members; the two classes cannot be swapped although they share that base.
        ''' </summary>
        Private preferenteUitvoeringenField As PreferenteUitvoeringenlijst
        
        ''' <summary>
        ''' Holds one PreferenteUitvoeringgegevens value next to the PreferenteUitvoeringenlijst
        ''' above; the two are separate fields, so keeping them consistent is up to whoever fills
        ''' them.
        ''' </summary>
        Private preferenteUitvoeringField As PreferenteUitvoeringgegevens
        
        '''<remarks/>
        Public Property PreferenteUitvoeringen() As PreferenteUitvoeringenlijst
            Get
                Return Me.preferenteUitvoeringenField
            End Get
            Set
                Me.preferenteUitvoeringenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreferenteUitvoering() As PreferenteUitvoeringgegevens
            Get
                Return Me.preferenteUitvoeringField
            End Get
            Set
                Me.preferenteUitvoeringField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class Taxatiegegevens
        Inherits TaxatiegegevensBasis
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class VoertuigscanFSI
        Inherits Voertuigscan
        
        ''' <summary>
        ''' VoertuigscanFSI mirrors VoertuigscanMSI with its own fields, uses the FSI flavour of
        ''' Kentekengegevens, and adds Jaarkilometragegegevens.
        ''' </summary>
        Private kentekengegevensField As KentekengegevensFSI
        
        Private typegegevensField As Typegegevens
        
        Private uitvoeringgegevensField As Uitvoeringgegevens
        
        Private taxatiegegevensField As Taxatiegegevens
        
        ''' <summary>
        ''' Only the FSI scan has this member; an MSI scan cannot carry it.
        ''' </summary>
        Private jaarkilometragegegevensField As Jaarkilometragegegevens
        
        '''<remarks/>
        Public Property Kentekengegevens() As KentekengegevensFSI
            Get
                Return Me.kentekengegevensField
            End Get
            Set
                Me.kentekengegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Typegegevens() As Typegegevens
            Get
                Return Me.typegegevensField
            End Get
            Set
                Me.typegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Uitvoeringgegevens() As Uitvoeringgegevens
            Get
                Return Me.uitvoeringgegevensField
            End Get
            Set
                Me.uitvoeringgegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Taxatiegegevens() As Taxatiegegevens
            Get
                Return Me.taxatiegegevensField
            End Get
            Set
                Me.taxatiegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Jaarkilometragegegevens() As Jaarkilometragegegevens
            Get
                Return Me.jaarkilometragegegevensField
            End Get
            Set
                Me.jaarkilometragegegevensField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class Jaarkilometragegegevens
        Inherits JaarkilometragegegevensBasis
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Class ServiceFoutType
        
        ''' <summary>
        ''' ServiceFoutType and BerichtstatusType are bound to a different XML namespace from the
        ''' other classes here, so their elements must use that namespace or they are not recognised
        ''' when read.
        ''' </summary>
        Private foutmeldingField As String
        
        ''' <summary>
        ''' An Integer with no Specified partner, so it is written every time; an error built
        ''' without setting it goes out with code 0.
        ''' </summary>
        Private foutcodeField As Integer
        
        Private foutstatusField As FoutstatusType
        
        ''' <summary>
        ''' Optional-flag partner of Foutstatus; with it False the status element is skipped on
        ''' output, whatever Foutstatus holds.
        ''' </summary>
        Private foutstatusFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property Foutmelding() As String
            Get
                Return Me.foutmeldingField
            End Get
            Set
                Me.foutmeldingField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Foutcode() As Integer
            Get
                Return Me.foutcodeField
            End Get
            Set
                Me.foutcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Foutstatus() As FoutstatusType
            Get
                Return Me.foutstatusField
            End Get
            Set
                Me.foutstatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FoutstatusSpecified() As Boolean
            Get
                Return Me.foutstatusFieldSpecified
            End Get
            Set
                Me.foutstatusFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Public Class BerichtstatusType
        
        ''' <summary>
        ''' The status of the whole message; it is separate from Foutlijst, so a reader should
        ''' inspect both.
        ''' </summary>
        Private serviceStatusField As ServiceStatusType
        
        ''' <summary>
        ''' Because of XmlElement("Foutlijst") the array is written as repeated Foutlijst elements
        ''' with no wrapper. Three errors give three sibling elements; Nothing or an empty array
        ''' gives none, so the two cannot be told apart after a round trip.
        ''' </summary>
        Private foutlijstField() As ServiceFoutType
        
        '''<remarks/>
        Public Property ServiceStatus() As ServiceStatusType
            Get
                Return Me.serviceStatusField
            End Get
            Set
                Me.serviceStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Foutlijst")>  _
        Public Property Foutlijst() As ServiceFoutType()
            Get
                Return Me.foutlijstField
            End Get
            Set
                ' Stores the caller's array reference itself, so later changes the caller makes to
                ' that array show up when the object is serialized.
                Me.foutlijstField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class opvragenVoertuigscanAntw
        
        ''' <summary>
        ''' opvragenVoertuigscanAntw holds a Berichtstatus child element; Nothing omits the element.
        ''' </summary>
        Private berichtstatusField As BerichtstatusType
        
        ''' <summary>
        ''' Written as the Referentie attribute on the opvragenVoertuigscanAntw element; when
        ''' Nothing no attribute is written and when reading it stays Nothing.
        ''' </summary>
        Private referentieField As String
        
        '''<remarks/>
        Public Property Berichtstatus() As BerichtstatusType
            Get
                Return Me.berichtstatusField
            End Get
            Set
                Me.berichtstatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Jaarkilometrage)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Taxatie))>  _
    Public Class empty
    End Class
    
End Namespace
