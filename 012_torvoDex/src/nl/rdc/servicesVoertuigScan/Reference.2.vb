' Defines the classes that the .NET XmlSerializer maps to and from the service's XML: price
' blocks, variant records, preferred-variant lists and a technical specification. The outer
' classes hold the inner ones as properties. One response therefore reads into a tree, for example
' PreferenteUitvoeringgegevens holding UitvoeringSpecificatie, UitvoeringSpecificatieDetail and
' UitvoeringSpecificatiePrijs, or MMTTechnischeSpecificatie holding many small objects that pair a
' value with a source. Every property passes straight through to a private field with no checks,
' so the serialization attributes alone set the shape of the XML. Optional value-type data uses
' the XSpecified pairing: the value is written to XML only while its Boolean companion is True,
' and reading the XML sets that companion.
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
    ''' XmlInclude registers UitvoeringSpecificatiePrijs, so a member declared as Prijs can hold
    ''' that derived class; the serializer then marks it with an xsi:type attribute and reads it
    ''' back as the derived class. XmlType places the type in the service's XML namespace, and
    ''' element names read from XML must be in that namespace to bind. DebuggerStepThrough makes the
    ''' debugger step over these plain accessors, and Serializable also lets the runtime formatters
    ''' copy instances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(UitvoeringSpecificatiePrijs))>  _
    Public Class Prijs
        
        ''' <summary>
        ''' Decimal cannot be Nothing, so a missing price and a price of 0 both read back as 0.
        ''' prijsConsumentFieldSpecified, exposed as PrijsConsumentSpecified, is the only thing that
        ''' tells the two apart.
        ''' </summary>
        Private prijsConsumentField As Decimal
        
        ''' <summary>
        ''' The serializer sets this to True when it reads a PrijsConsument element. On write, the
        ''' element is emitted only while this is True.
        ''' </summary>
        Private prijsConsumentFieldSpecified As Boolean
        
        Private prijsZakelijkField As Decimal
        
        Private prijsZakelijkFieldSpecified As Boolean
        
        Private bPMBedragField As Decimal
        
        Private bPMBedragFieldSpecified As Boolean
        
        Private kostenRijklaarField As Decimal
        
        Private kostenRijklaarFieldSpecified As Boolean
        
        Private datumEmbargoField As Date
        
        Private datumEmbargoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Setting this value alone sends nothing, because the serializer skips the element while
        ''' PrijsConsumentSpecified is False. Example: set PrijsConsument = 25000D and serialize; no
        ''' PrijsConsument element appears, and a round trip returns 0 with the flag False. Set the
        ''' flag to True alongside the value.
        ''' </summary>
        Public Property PrijsConsument() As Decimal
            Get
                Return Me.prijsConsumentField
            End Get
            Set
                Me.prijsConsumentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds the flag by the
        ''' property name followed by Specified, so renaming either property breaks the pairing, and
        ''' the price element is then written every time.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrijsConsumentSpecified() As Boolean
            Get
                Return Me.prijsConsumentFieldSpecified
            End Get
            Set
                Me.prijsConsumentFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same Specified pairing as PrijsConsument. A value of 0 with
        ''' PrijsZakelijkSpecified True is written as an explicit zero, which a reader can tell
        ''' apart from an omitted element.
        ''' </summary>
        Public Property PrijsZakelijk() As Decimal
            Get
                Return Me.prijsZakelijkField
            End Get
            Set
                Me.prijsZakelijkField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrijsZakelijkSpecified() As Boolean
            Get
                Return Me.prijsZakelijkFieldSpecified
            End Get
            Set
                Me.prijsZakelijkFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as element text in XML decimal form with a dot separator, whatever the thread
        ''' culture: 1234.5 is sent as 1234.5, never 1234,5. It is sent only while
        ''' BPMBedragSpecified is True.
        ''' </summary>
        Public Property BPMBedrag() As Decimal
            Get
                Return Me.bPMBedragField
            End Get
            Set
                Me.bPMBedragField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BPMBedragSpecified() As Boolean
            Get
                Return Me.bPMBedragFieldSpecified
            End Get
            Set
                Me.bPMBedragFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rule as the other prices: it is emitted only while
        ''' KostenRijklaarSpecified is True, and when the element is missing it reads as 0 with the
        ''' flag False.
        ''' </summary>
        Public Property KostenRijklaar() As Decimal
            Get
                Return Me.kostenRijklaarField
            End Get
            Set
                Me.kostenRijklaarField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KostenRijklaarSpecified() As Boolean
            Get
                Return Me.kostenRijklaarFieldSpecified
            End Get
            Set
                Me.kostenRijklaarFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is an attribute on the price element, not a child element. DataType date makes the
        ''' serializer write only the calendar day in yyyy-MM-dd form, so any time of day is dropped
        ''' and does not survive a round trip. The attribute is written only while
        ''' DatumEmbargoSpecified is True, and when it is absent the property reads as
        ''' Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property DatumEmbargo() As Date
            Get
                Return Me.datumEmbargoField
            End Get
            Set
                Me.datumEmbargoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the Specified companion for the DatumEmbargo attribute; it works for attributes
        ''' exactly as it does for elements.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumEmbargoSpecified() As Boolean
            Get
                Return Me.datumEmbargoFieldSpecified
            End Get
            Set
                Me.datumEmbargoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds a Verwerkingsstatus attribute to the price fields it inherits from Prijs. The
    ''' serializer writes the inherited child elements, and the attribute sits on the same enclosing
    ''' element. Because Prijs lists this class with XmlInclude, it can also appear where a Prijs is
    ''' declared, tagged with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class UitvoeringSpecificatiePrijs
        Inherits Prijs
        
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' A String attribute: the serializer omits it when it is Nothing, and an absent attribute
        ''' reads back as Nothing rather than an empty string. The same rule applies to every
        ''' Verwerkingsstatus in this namespace.
        ''' </summary>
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
    
    ''' <summary>
    ''' Groups two objects that each pair a value with a source. Each child is written as an element
    ''' named after its property, BSECode or Emissiecode, with its own Bron attribute and text. A
    ''' child left as Nothing produces no element, so code that reads this object must check for
    ''' Nothing before using Value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class UitvoeringSpecificatieDetail
        
        ''' <summary>
        ''' This is Nothing after reading unless the XML contained a BSECode element.
        ''' </summary>
        Private bSECodeField As BSECodeExtended
        
        Private emissiecodeField As EmissiecodeExtended
        
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' The serializer writes child elements in the order the properties are declared, so
        ''' BSECode comes before Emissiecode; reordering the properties changes the XML that is
        ''' produced.
        ''' </summary>
        Public Property BSECode() As BSECodeExtended
            Get
                Return Me.bSECodeField
            End Get
            Set
                Me.bSECodeField = value
            End Set
        End Property
        
        Public Property Emissiecode() As EmissiecodeExtended
            Get
                Return Me.emissiecodeField
            End Get
            Set
                Me.emissiecodeField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Maps one element whose text content is the code, with a Bron attribute kept next to it. For
    ''' example, &lt;BSECode Bron="x"&gt;ABC&lt;/BSECode&gt; reads as Bron "x" and Value "ABC". The
    ''' element name comes from the property that holds the object, not from this class, so the same
    ''' class could serve under other element names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class BSECodeExtended
        
        Private bronField As String
        
        Private valueField As String
        
        ''' <summary>
        ''' Bron is an optional string attribute; when it is Nothing the element carries only its
        ''' text.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText binds the element's character content to Value instead of a child element. When
        ''' Value is Nothing, only the Bron attribute is written and the element has no text.
        ''' </summary>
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
    
    ''' <summary>
    ''' Has the same layout as BSECodeExtended, but the text is parsed as a Decimal. Reading "85.5"
    ''' gives 85.5D, while text the XML decimal format rejects, such as "85,5", makes Deserialize
    ''' throw InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class VermogenExtended
        
        Private bronField As String
        
        Private valueField As Decimal
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        ''' <summary>
        ''' There is no Specified companion, so this text is always written, as 0 when it was never
        ''' set; after reading, 0 can mean a real zero or empty source data.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As Decimal
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a source attribute and a count-like text value that stays a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class CilinderinhoudExtended
        
        Private bronField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType nonNegativeInteger is declared, but the serializer maps that XSD type to text.
        ''' The digits, for example "1598", therefore reach callers unparsed; they must convert them
        ''' themselves, for example with Integer.Parse, and handle text that does not parse.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as BSECodeExtended: a Bron attribute and a String text value, with both
    ''' left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class EmissiecodeExtended
        
        Private bronField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The emission code is kept exactly as the text of the XML element, with no conversion or
        ''' validation here.
        ''' </summary>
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
    
    ''' <summary>
    ''' Of the members in this class, only StatuscodeVGSOptiesleutel needs a flag in order to be
    ''' omitted; the String members are left out simply by being Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class UitvoeringSpecificatie
        
        Private modeljaarField As String
        
        Private basiscodeVGSOptiesleutelField As String
        
        ''' <summary>
        ''' Paired with statuscodeVGSOptiesleutelFieldSpecified. The element is written only while
        ''' that flag is True. After reading, the flag shows whether the value came from the XML or
        ''' is just the type's default.
        ''' </summary>
        Private statuscodeVGSOptiesleutelField As StatuscodeOptiesleutel
        
        Private statuscodeVGSOptiesleutelFieldSpecified As Boolean
        
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' gYear is kept as a String: the year arrives as XSD gYear text, which may carry a
        ''' time-zone suffix, and callers parse it themselves.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="gYear")>  _
        Public Property Modeljaar() As String
            Get
                Return Me.modeljaarField
            End Get
            Set
                Me.modeljaarField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is a plain string element with no source attribute, unlike the VGSOptiesleutel
        ''' attribute on UitvoeringBasis, which has VGSOptiesleutelBron beside it.
        ''' </summary>
        Public Property BasiscodeVGSOptiesleutel() As String
            Get
                Return Me.basiscodeVGSOptiesleutelField
            End Get
            Set
                Me.basiscodeVGSOptiesleutelField = value
            End Set
        End Property
        
        Public Property StatuscodeVGSOptiesleutel() As StatuscodeOptiesleutel
            Get
                Return Me.statuscodeVGSOptiesleutelField
            End Get
            Set
                Me.statuscodeVGSOptiesleutelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StatuscodeVGSOptiesleutelSpecified() As Boolean
            Get
                Return Me.statuscodeVGSOptiesleutelFieldSpecified
            End Get
            Set
                Me.statuscodeVGSOptiesleutelFieldSpecified = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Base record whose Uitvoering element and attributes PreferenteUitvoeringgegevens also uses.
    ''' XmlInclude lets a member typed UitvoeringBasis carry that derived class, marked with
    ''' xsi:type. Most of the data sits in attributes on one element; only Uitvoering is a child
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PreferenteUitvoeringgegevens))>  _
    Public Class UitvoeringBasis
        
        ''' <summary>
        ''' The only child element of this class. In a derived object it is written before the
        ''' derived class's own child elements.
        ''' </summary>
        Private uitvoeringField As String
        
        Private vGSOptiesleutelField As String
        
        ''' <summary>
        ''' There is no Specified companion, so Ingangsdatum is always written. An unset value goes
        ''' out as the day of Date.MinValue, and a missing attribute reads as Date.MinValue with no
        ''' sign that it was absent.
        ''' </summary>
        Private ingangsdatumField As Date
        
        ''' <summary>
        ''' Unlike Ingangsdatum, this date has a Specified flag, so it is emitted only while
        ''' ReferentiedatumSpecified is True.
        ''' </summary>
        Private referentiedatumField As Date
        
        Private referentiedatumFieldSpecified As Boolean
        
        ''' <summary>
        ''' A source attribute for Referentiedatum, stored independently of it; it can be present
        ''' even when ReferentiedatumSpecified is False.
        ''' </summary>
        Private referentiedatumBronField As String
        
        ''' <summary>
        ''' A source attribute for VGSOptiesleutel. Both are plain strings, and either can be
        ''' Nothing on its own.
        ''' </summary>
        Private vGSOptiesleutelBronField As String
        
        Private verwerkingsstatusField As String
        
        Public Property Uitvoering() As String
            Get
                Return Me.uitvoeringField
            End Get
            Set
                Me.uitvoeringField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VGSOptiesleutel() As String
            Get
                Return Me.vGSOptiesleutelField
            End Get
            Set
                Me.vGSOptiesleutelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the day part as yyyy-MM-dd and drops any time of day.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property Ingangsdatum() As Date
            Get
                Return Me.ingangsdatumField
            End Get
            Set
                Me.ingangsdatumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property Referentiedatum() As Date
            Get
                Return Me.referentiedatumField
            End Get
            Set
                Me.referentiedatumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReferentiedatumSpecified() As Boolean
            Get
                Return Me.referentiedatumFieldSpecified
            End Get
            Set
                Me.referentiedatumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferentiedatumBron() As String
            Get
                Return Me.referentiedatumBronField
            End Get
            Set
                Me.referentiedatumBronField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VGSOptiesleutelBron() As String
            Get
                Return Me.vGSOptiesleutelBronField
            End Get
            Set
                Me.vGSOptiesleutelBronField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Extends UitvoeringBasis with four child objects. On write, the serializer emits the base
    ''' class's Uitvoering element before these four, and leaves out any child that is Nothing. The
    ''' inherited attributes and the Verwerkingsstatus attribute all sit on the same element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class PreferenteUitvoeringgegevens
        Inherits UitvoeringBasis
        
        Private uitvoeringSpecificatieField As UitvoeringSpecificatie
        
        Private uitvoeringDetailsField As UitvoeringSpecificatieDetail
        
        ''' <summary>
        ''' Typed as the derived UitvoeringSpecificatiePrijs, so this price block carries a
        ''' Verwerkingsstatus attribute in addition to the fields it inherits from Prijs. The
        ''' serializer reads it directly as that class, with no xsi:type marker.
        ''' </summary>
        Private prijsField As UitvoeringSpecificatiePrijs
        
        Private optiesField As UitvoeringSpecificatieOpties
        
        ''' <summary>
        ''' Nothing after reading unless the XML contained this element, so callers must check
        ''' before reading Modeljaar or the other members.
        ''' </summary>
        Public Property UitvoeringSpecificatie() As UitvoeringSpecificatie
            Get
                Return Me.uitvoeringSpecificatieField
            End Get
            Set
                Me.uitvoeringSpecificatieField = value
            End Set
        End Property
        
        Public Property UitvoeringDetails() As UitvoeringSpecificatieDetail
            Get
                Return Me.uitvoeringDetailsField
            End Get
            Set
                Me.uitvoeringDetailsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property has the same name as the Prijs class, but its type is
        ''' UitvoeringSpecificatiePrijs; the element is named Prijs either way, because it takes its
        ''' name from the property.
        ''' </summary>
        Public Property Prijs() As UitvoeringSpecificatiePrijs
            Get
                Return Me.prijsField
            End Get
            Set
                Me.prijsField = value
            End Set
        End Property
        
        Public Property Opties() As UitvoeringSpecificatieOpties
            Get
                Return Me.optiesField
            End Get
            Set
                Me.optiesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of PreferenteUitvoeringenlijst. The element's text is Value, and everything else
    ''' is attributes on that element, so an entry has no child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class PreferenteUitvoering
        
        Private vGSOptiesleutelField As String
        
        ''' <summary>
        ''' There is no Specified companion, so this date is always written, only as a day, and
        ''' reads as Date.MinValue when the attribute is missing.
        ''' </summary>
        Private ingangsdatumField As Date
        
        ''' <summary>
        ''' An Integer attribute with a Specified flag. While the flag is False the attribute is
        ''' omitted, and a missing attribute reads as 0 with the flag False, so a real factor of 0
        ''' can only be recognised through PreferentiefactorSpecified.
        ''' </summary>
        Private preferentiefactorField As Integer
        
        Private preferentiefactorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same pairing as preferentiefactorField: the attribute is written only while
        ''' KwaliteitsfactorSpecified is True.
        ''' </summary>
        Private kwaliteitsfactorField As Integer
        
        Private kwaliteitsfactorFieldSpecified As Boolean
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property VGSOptiesleutel() As String
            Get
                Return Me.vGSOptiesleutelField
            End Get
            Set
                Me.vGSOptiesleutelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property Ingangsdatum() As Date
            Get
                Return Me.ingangsdatumField
            End Get
            Set
                Me.ingangsdatumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Preferentiefactor() As Integer
            Get
                Return Me.preferentiefactorField
            End Get
            Set
                Me.preferentiefactorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PreferentiefactorSpecified() As Boolean
            Get
                Return Me.preferentiefactorFieldSpecified
            End Get
            Set
                Me.preferentiefactorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Kwaliteitsfactor() As Integer
            Get
                Return Me.kwaliteitsfactorField
            End Get
            Set
                Me.kwaliteitsfactorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property KwaliteitsfactorSpecified() As Boolean
            Get
                Return Me.kwaliteitsfactorFieldSpecified
            End Get
            Set
                Me.kwaliteitsfactorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element's text content. When it is Nothing, the entry is written with attributes
        ''' only.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class PreferenteUitvoeringenlijst
        
        ''' <summary>
        ''' Holds the list entries. XmlElement("Uitvoering") means there is no wrapper element: each
        ''' entry is a sibling Uitvoering child of the list element. On read, each such child fills
        ''' one array slot in document order, so three children give an array of Length 3. A Nothing
        ''' array writes no entries.
        ''' </summary>
        Private uitvoeringField() As PreferenteUitvoering
        
        ''' <summary>
        ''' This list-level reference date uses the same Specified pairing as
        ''' UitvoeringBasis.Referentiedatum, and the entries do not share it.
        ''' </summary>
        Private referentiedatumField As Date
        
        Private referentiedatumFieldSpecified As Boolean
        
        Private referentiedatumBronField As String
        
        Private verwerkingsstatusField As String
        
        <System.Xml.Serialization.XmlElementAttribute("Uitvoering")>  _
        Public Property Uitvoering() As PreferenteUitvoering()
            Get
                Return Me.uitvoeringField
            End Get
            Set
                Me.uitvoeringField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property Referentiedatum() As Date
            Get
                Return Me.referentiedatumField
            End Get
            Set
                Me.referentiedatumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReferentiedatumSpecified() As Boolean
            Get
                Return Me.referentiedatumFieldSpecified
            End Get
            Set
                Me.referentiedatumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferentiedatumBron() As String
            Get
                Return Me.referentiedatumBronField
            End Get
            Set
                Me.referentiedatumBronField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Unlike Prijs, this price block nests its consumer price in a separate object so that the
    ''' price can carry its own Datum attribute. When PrijsConsument is Nothing, no element is
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class PrijsMMT
        
        Private prijsConsumentField As PrijsMMTPrijsConsument
        
        Private verwerkingsstatusField As String
        
        Public Property PrijsConsument() As PrijsMMTPrijsConsument
            Get
                Return Me.prijsConsumentField
            End Get
            Set
                Me.prijsConsumentField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' AnonymousType marks this as the inline type of the PrijsConsument element inside PrijsMMT
    ''' rather than a named schema type, so its layout belongs to that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class PrijsMMTPrijsConsument
        
        Private datumField As Date
        
        Private datumFieldSpecified As Boolean
        
        ''' <summary>
        ''' The price is the element's text and has no Specified flag, so it is always written.
        ''' Reading &lt;PrijsConsument&gt;24995.00&lt;/PrijsConsument&gt; gives 24995.00D with
        ''' DatumSpecified False.
        ''' </summary>
        Private valueField As Decimal
        
        ''' <summary>
        ''' An optional attribute, written only while DatumSpecified is True; only the day part is
        ''' kept.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property Datum() As Date
            Get
                Return Me.datumField
            End Get
            Set
                Me.datumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DatumSpecified() As Boolean
            Get
                Return Me.datumFieldSpecified
            End Get
            Set
                Me.datumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As Decimal
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A count in text form with its source attribute; the count is not converted to a number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class AantalExtended
        
        Private bronField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with CilinderinhoudExtended, the nonNegativeInteger value stays text, for example
        ''' "4", so callers parse it themselves.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as AantalExtended, with a Bron attribute and nonNegativeInteger text held
    ''' as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class LengteExtended
        
        Private bronField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape again; the speed arrives as unparsed digits beside its Bron attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class SnelheidExtended
        
        Private bronField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlTextAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Collects a technical description as one element whose children are written in the order the
    ''' properties are declared. Several properties reuse the same small classes: Wielen,
    ''' AangedrevenAssen, DeurenLangszijde, DeurenTotaal and Cilinders are all AantalExtended, so
    ''' each keeps its own Bron next to its count.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MMTTechnischeSpecificatie
        
        Private modeljaarField As String
        
        Private wielenField As AantalExtended
        
        Private aangedrevenAssenField As AantalExtended
        
        Private wielbasisMaximaalField As LengteExtended
        
        ''' <summary>
        ''' The only Decimal element in this class with a Specified companion. It is omitted unless
        ''' AcceleratieSpecified is True, and when it is missing it reads as 0 with the flag False.
        ''' </summary>
        Private acceleratieField As Decimal
        
        Private acceleratieFieldSpecified As Boolean
        
        Private topsnelheidField As SnelheidExtended
        
        ''' <summary>
        ''' This field and the three after it use small nested classes that each hold a Code
        ''' attribute and a text Value. They are anonymous types tied to these element names.
        ''' </summary>
        Private emissienormField As MMTTechnischeSpecificatieEmissienorm
        
        Private carrosserievormField As MMTTechnischeSpecificatieCarrosserievorm
        
        Private bodystijlField As MMTTechnischeSpecificatieBodystijl
        
        Private opbouwcodeField As MMTTechnischeSpecificatieOpbouwcode
        
        Private deurenLangszijdeField As AantalExtended
        
        Private deurenTotaalField As AantalExtended
        
        ''' <summary>
        ''' BPMCode and Motorcode are plain string elements without a source attribute; they are
        ''' omitted when Nothing.
        ''' </summary>
        Private bPMCodeField As String
        
        Private motorcodeField As String
        
        Private cilindersField As AantalExtended
        
        Private cilinderinhoudField As CilinderinhoudExtended
        
        ''' <summary>
        ''' The kW and PK values are separate VermogenExtended objects, each with its own Bron and
        ''' Decimal. Nothing in this class keeps the two values consistent with each other.
        ''' </summary>
        Private vermogenKWField As VermogenExtended
        
        Private vermogenPKField As VermogenExtended
        
        ''' <summary>
        ''' Holds a Boolean Code attribute plus text. The Code is always written when this object is
        ''' present, even if it was never set.
        ''' </summary>
        Private turboField As MMTTechnischeSpecificatieTurbo
        
        Private schakelingField As MMTTechnischeSpecificatieSchakeling
        
        Private versnellingenVooruitField As String
        
        Private ledigGewichtMinimaalField As String
        
        Private ledigGewichtGeschatField As String
        
        Private ledigGewichtMaximaalField As String
        
        Private verwerkingsstatusField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="gYear")>  _
        Public Property Modeljaar() As String
            Get
                Return Me.modeljaarField
            End Get
            Set
                Me.modeljaarField = value
            End Set
        End Property
        
        Public Property Wielen() As AantalExtended
            Get
                Return Me.wielenField
            End Get
            Set
                Me.wielenField = value
            End Set
        End Property
        
        Public Property AangedrevenAssen() As AantalExtended
            Get
                Return Me.aangedrevenAssenField
            End Get
            Set
                Me.aangedrevenAssenField = value
            End Set
        End Property
        
        Public Property WielbasisMaximaal() As LengteExtended
            Get
                Return Me.wielbasisMaximaalField
            End Get
            Set
                Me.wielbasisMaximaalField = value
            End Set
        End Property
        
        Public Property Acceleratie() As Decimal
            Get
                Return Me.acceleratieField
            End Get
            Set
                Me.acceleratieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AcceleratieSpecified() As Boolean
            Get
                Return Me.acceleratieFieldSpecified
            End Get
            Set
                Me.acceleratieFieldSpecified = value
            End Set
        End Property
        
        Public Property Topsnelheid() As SnelheidExtended
            Get
                Return Me.topsnelheidField
            End Get
            Set
                Me.topsnelheidField = value
            End Set
        End Property
        
        Public Property Emissienorm() As MMTTechnischeSpecificatieEmissienorm
            Get
                Return Me.emissienormField
            End Get
            Set
                Me.emissienormField = value
            End Set
        End Property
        
        Public Property Carrosserievorm() As MMTTechnischeSpecificatieCarrosserievorm
            Get
                Return Me.carrosserievormField
            End Get
            Set
                Me.carrosserievormField = value
            End Set
        End Property
        
        Public Property Bodystijl() As MMTTechnischeSpecificatieBodystijl
            Get
                Return Me.bodystijlField
            End Get
            Set
                Me.bodystijlField = value
            End Set
        End Property
        
        Public Property Opbouwcode() As MMTTechnischeSpecificatieOpbouwcode
            Get
                Return Me.opbouwcodeField
            End Get
            Set
                Me.opbouwcodeField = value
            End Set
        End Property
        
        Public Property DeurenLangszijde() As AantalExtended
            Get
                Return Me.deurenLangszijdeField
            End Get
            Set
                Me.deurenLangszijdeField = value
            End Set
        End Property
        
        Public Property DeurenTotaal() As AantalExtended
            Get
                Return Me.deurenTotaalField
            End Get
            Set
                Me.deurenTotaalField = value
            End Set
        End Property
        
        Public Property BPMCode() As String
            Get
                Return Me.bPMCodeField
            End Get
            Set
                Me.bPMCodeField = value
            End Set
        End Property
        
        Public Property Motorcode() As String
            Get
                Return Me.motorcodeField
            End Get
            Set
                Me.motorcodeField = value
            End Set
        End Property
        
        Public Property Cilinders() As AantalExtended
            Get
                Return Me.cilindersField
            End Get
            Set
                Me.cilindersField = value
            End Set
        End Property
        
        Public Property Cilinderinhoud() As CilinderinhoudExtended
            Get
                Return Me.cilinderinhoudField
            End Get
            Set
                Me.cilinderinhoudField = value
            End Set
        End Property
        
        Public Property VermogenKW() As VermogenExtended
            Get
                Return Me.vermogenKWField
            End Get
            Set
                Me.vermogenKWField = value
            End Set
        End Property
        
        Public Property VermogenPK() As VermogenExtended
            Get
                Return Me.vermogenPKField
            End Get
            Set
                Me.vermogenPKField = value
            End Set
        End Property
        
        Public Property Turbo() As MMTTechnischeSpecificatieTurbo
            Get
                Return Me.turboField
            End Get
            Set
                Me.turboField = value
            End Set
        End Property
        
        Public Property Schakeling() As MMTTechnischeSpecificatieSchakeling
            Get
                Return Me.schakelingField
            End Get
            Set
                Me.schakelingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The number of forward gears arrives as nonNegativeInteger text in a String and is not
        ''' checked or converted here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property VersnellingenVooruit() As String
            Get
                Return Me.versnellingenVooruitField
            End Get
            Set
                Me.versnellingenVooruitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The minimum, estimated and maximum weights are three separate strings. Nothing in this
        ''' class relates them, so any comparison must parse each one first, for example with
        ''' Integer.Parse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property LedigGewichtMinimaal() As String
            Get
                Return Me.ledigGewichtMinimaalField
            End Get
            Set
                Me.ledigGewichtMinimaalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property LedigGewichtGeschat() As String
            Get
                Return Me.ledigGewichtGeschatField
            End Get
            Set
                Me.ledigGewichtGeschatField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property LedigGewichtMaximaal() As String
            Get
                Return Me.ledigGewichtMaximaalField
            End Get
            Set
                Me.ledigGewichtMaximaalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A status attribute on the specification element as a whole, separate from the Bron
        ''' attributes on its children.
        ''' </summary>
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
    
    ''' <summary>
    ''' The Code attribute has type Emissienorm and no Specified companion, so it is always written,
    ''' using that type's default value when it was never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MMTTechnischeSpecificatieEmissienorm
        
        Private codeField As Emissienorm
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As Emissienorm
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The text that accompanies the code, stored separately from it; it can be Nothing while
        ''' Code is still written.
        ''' </summary>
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
    
    ''' <summary>
    ''' A Code attribute plus text: &lt;Carrosserievorm Code="c"&gt;text&lt;/Carrosserievorm&gt;
    ''' gives Code "c" and Value "text". Both are strings and are omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MMTTechnischeSpecificatieCarrosserievorm
        
        Private codeField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Follows the same Code-and-text pattern as MMTTechnischeSpecificatieCarrosserievorm, as the
    ''' Bodystijl element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MMTTechnischeSpecificatieBodystijl
        
        Private codeField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Follows the same Code-and-text pattern, as the Opbouwcode element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MMTTechnischeSpecificatieOpbouwcode
        
        Private codeField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Code is a Boolean attribute. The serializer writes it as the lowercase XML literal true or
    ''' false, and with no Specified companion it is always written, so an unset Turbo object sends
    ''' false.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Public Class MMTTechnischeSpecificatieTurbo
        
        Private codeField As Boolean
        
        Private valueField As String
        
        ''' <summary>
        ''' On read, the XML boolean form also accepts 1 and 0 for this attribute; other text makes
        ''' Deserialize throw InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As Boolean
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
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
    
End Namespace
