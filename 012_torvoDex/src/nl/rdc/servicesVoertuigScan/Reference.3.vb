' Plain data classes that XmlSerializer maps to and from XML in one fixed namespace. Section
' classes such as VoertuigStatussen, Milieu, GewichtsgegevensKenteken and BrandstofEnKleur hold
' child objects. Small leaf classes pair a text value with attributes such as Code or Bron. Every
' property only reads or writes its backing field, so all of the XML shape comes from the
' serialization attributes: XmlAttribute members become attributes, XmlText members become element
' text, and members without these attributes become child elements named after the property. No
' member checks content, so any rule on values is left to the serializer and to whatever produces
' or reads the XML.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.servicesVoertuigScan
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class MMTTechnischeSpecificatieSchakeling
        
        ''' <summary>
        ''' Leaf class mapped to one element that carries Code as an attribute and Value as its
        ''' character content. AnonymousType:=true in its class attributes means the schema declares
        ''' this type inline under its parent element, so it has no global type name of its own.
        ''' Being Partial, it can gain members from other declarations without this one being
        ''' edited.
        ''' </summary>
        Private codeField As Schakeling
        
        ''' <summary>
        ''' Backing store for the element text, kept exactly as read or assigned, with no trimming
        ''' or checking.
        ''' </summary>
        Private valueField As String
        
        ''' <summary>
        ''' XmlSerializer writes attributes only from simple values, so whatever Schakeling is must
        ''' map to a single attribute value. There is no CodeSpecified companion, so presence
        ''' depends on the value alone.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As Schakeling
            Get
                ' DebuggerStepThrough on the class makes the debugger step over this getter, and
                ' every other accessor here, unless a breakpoint is set inside it.
                Return Me.codeField
            End Get
            Set
                ' The setter stores without any check, so every value the type allows is accepted
                ' and later written out as given.
                Me.codeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A class may have only one XmlText member. That is why Code must travel as an attribute
        ''' rather than as text.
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
    Partial Public Class MerkModelTypeBasis
        
        ''' <summary>
        ''' Section with three plain string child elements and a status attribute. A string left
        ''' Nothing is not written as an element. After reading, any child element missing from the
        ''' message leaves its property Nothing.
        ''' </summary>
        Private merkField As String
        
        Private modelField As String
        
        Private typeField As String
        
        ''' <summary>
        ''' Verwerkingsstatus recurs as an attribute on every section class here. It is a free
        ''' string, so its values pass through unchanged and are never compared or interpreted by
        ''' these classes.
        ''' </summary>
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' No XmlElement attribute renames it, so the child element name is the property name,
        ''' Merk.
        ''' </summary>
        Public Property Merk() As String
            Get
                Return Me.merkField
            End Get
            Set
                Me.merkField = value
            End Set
        End Property
        
        Public Property Model() As String
            Get
                Return Me.modelField
            End Get
            Set
                Me.modelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' VB accepts Type as a member name here. Because nothing renames it, the XML child element
        ''' is also called Type.
        ''' </summary>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written on the section element itself. When the value is Nothing, the attribute is
        ''' omitted rather than written empty.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class BedragExtended
        
        ''' <summary>
        ''' An amount paired with its source. Bron is an attribute, and Value is the element text,
        ''' parsed as an xsd decimal on reading. That format always uses a dot, whatever the
        ''' culture: text 1234.50 reads as 1234.50D, while text that is not a valid decimal makes
        ''' deserialization fail instead of reaching this property.
        ''' </summary>
        Private bronField As String
        
        ''' <summary>
        ''' Decimal is a value type, so a new instance holds 0 and writes 0 as text unless set. No
        ''' Specified flag exists here to suppress it.
        ''' </summary>
        Private valueField As Decimal
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                ' Stored as given. Nothing drops the Bron attribute on writing.
                Me.bronField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class KentekenNieuwwaarde
        
        ''' <summary>
        ''' Holds two BedragExtended amounts, each with its own Bron, so the ex and in Btw figures
        ''' may come from different sources. Nothing here derives one from the other or checks that
        ''' they agree.
        ''' </summary>
        Private prijsConsumentExBtwField As BedragExtended
        
        Private prijsConsumentInBtwField As BedragExtended
        
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' A Nothing reference leaves this child element out of the written XML. A missing element
        ''' leaves it Nothing after reading, so callers must check for Nothing before reading its
        ''' Value.
        ''' </summary>
        Public Property PrijsConsumentExBtw() As BedragExtended
            Get
                Return Me.prijsConsumentExBtwField
            End Get
            Set
                Me.prijsConsumentExBtwField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of PrijsConsumentExBtw. Setting one does not touch the other.
        ''' </summary>
        Public Property PrijsConsumentInBtw() As BedragExtended
            Get
                Return Me.prijsConsumentInBtwField
            End Get
            Set
                Me.prijsConsumentInBtwField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class Kentekensignalen
        
        ''' <summary>
        ''' Receives all Kentekensignaal children in document order. A message without any such
        ''' child may leave this Nothing rather than an empty array, so check before looping.
        ''' </summary>
        Private kentekensignaalField() As KentekensignalenKentekensignaal
        
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' An XmlElement name with no XmlArray attribute makes the list flat. Each item is written
        ''' as its own Kentekensignaal element directly under this section, with no wrapping list
        ''' element. An array of three items gives three sibling elements, and a Nothing array gives
        ''' none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Kentekensignaal")>  _
        Public Property Kentekensignaal() As KentekensignalenKentekensignaal()
            Get
                ' Returns the stored array itself, so changing its items changes what this object
                ' later serializes.
                Return Me.kentekensignaalField
            End Get
            Set
                ' Stores the caller's array reference. Later changes the caller makes to that
                ' array show up here too.
                Me.kentekensignaalField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class KentekensignalenKentekensignaal
        
        ''' <summary>
        ''' One signal, with Signaal as an attribute and Value as text. Both are free strings, so
        ''' duplicates or unknown signal names are kept as received.
        ''' </summary>
        Private signaalField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Signaal() As String
            Get
                Return Me.signaalField
            End Get
            Set
                Me.signaalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The text content of one Kentekensignaal element. It is independent of the Signaal
        ''' attribute, and either may be Nothing.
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
    Partial Public Class VoertuigStatussen
        
        ''' <summary>
        ''' Groups eleven status sections, one field each. All of them have the same shape: a
        ''' VoertuigStatus Code attribute plus text. They still use eleven separate classes with no
        ''' shared base type or interface, so code that handles every status must name each property
        ''' and class one by one.
        ''' </summary>
        Private statusBedrijfsvoorraadField As VoertuigStatussenStatusBedrijfsvoorraad
        
        Private statusBijzonderhedenField As VoertuigStatussenStatusBijzonderheden
        
        Private statusExportField As VoertuigStatussenStatusExport
        
        Private statusGestolenField As VoertuigStatussenStatusGestolen
        
        Private statusKeuringField As VoertuigStatussenStatusKeuring
        
        Private statusOngeldigField As VoertuigStatussenStatusOngeldig
        
        Private statusRTLField As VoertuigStatussenStatusRTL
        
        Private statusSloopField As VoertuigStatussenStatusSloop
        
        Private statusVervallenField As VoertuigStatussenStatusVervallen
        
        Private statusVervangingField As VoertuigStatussenStatusVervanging
        
        Private statusVerkoopField As VoertuigStatussenStatusVerkoop
        
        ''' <summary>
        ''' Applies to the whole VoertuigStatussen element, separate from the Code carried by each
        ''' individual status.
        ''' </summary>
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' A status left Nothing is simply not written. After reading, only the status elements
        ''' present in the message are filled, so a Nothing here means the element was absent.
        ''' </summary>
        Public Property StatusBedrijfsvoorraad() As VoertuigStatussenStatusBedrijfsvoorraad
            Get
                Return Me.statusBedrijfsvoorraadField
            End Get
            Set
                Me.statusBedrijfsvoorraadField = value
            End Set
        End Property
        
        Public Property StatusBijzonderheden() As VoertuigStatussenStatusBijzonderheden
            Get
                Return Me.statusBijzonderhedenField
            End Get
            Set
                Me.statusBijzonderhedenField = value
            End Set
        End Property
        
        Public Property StatusExport() As VoertuigStatussenStatusExport
            Get
                Return Me.statusExportField
            End Get
            Set
                Me.statusExportField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like each sibling status, its child element name is exactly the property name, because
        ''' no XmlElement attribute renames it.
        ''' </summary>
        Public Property StatusGestolen() As VoertuigStatussenStatusGestolen
            Get
                Return Me.statusGestolenField
            End Get
            Set
                Me.statusGestolenField = value
            End Set
        End Property
        
        Public Property StatusKeuring() As VoertuigStatussenStatusKeuring
            Get
                Return Me.statusKeuringField
            End Get
            Set
                Me.statusKeuringField = value
            End Set
        End Property
        
        Public Property StatusOngeldig() As VoertuigStatussenStatusOngeldig
            Get
                Return Me.statusOngeldigField
            End Get
            Set
                Me.statusOngeldigField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The name StatusRTL is used as written for both the property and the XML element.
        ''' </summary>
        Public Property StatusRTL() As VoertuigStatussenStatusRTL
            Get
                Return Me.statusRTLField
            End Get
            Set
                Me.statusRTLField = value
            End Set
        End Property
        
        Public Property StatusSloop() As VoertuigStatussenStatusSloop
            Get
                Return Me.statusSloopField
            End Get
            Set
                Me.statusSloopField = value
            End Set
        End Property
        
        Public Property StatusVervallen() As VoertuigStatussenStatusVervallen
            Get
                Return Me.statusVervallenField
            End Get
            Set
                Me.statusVervallenField = value
            End Set
        End Property
        
        Public Property StatusVervanging() As VoertuigStatussenStatusVervanging
            Get
                Return Me.statusVervangingField
            End Get
            Set
                Me.statusVervangingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last of the eleven statuses, so the serializer writes this element after
        ''' StatusVervanging.
        ''' </summary>
        Public Property StatusVerkoop() As VoertuigStatussenStatusVerkoop
            Get
                Return Me.statusVerkoopField
            End Get
            Set
                Me.statusVerkoopField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusBedrijfsvoorraad
        
        ''' <summary>
        ''' Code goes in an attribute, so VoertuigStatus has to map to a simple value. The text
        ''' beside it is a free string that is not tied to the code by anything here.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the element text that sits beside the Code attribute, stored as given.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusBijzonderheden
        
        ''' <summary>
        ''' Its members match VoertuigStatussenStatusBedrijfsvoorraad, but the two types are
        ''' unrelated. A value cannot be assigned across them without copying Code and Value by
        ''' hand.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusExport
        
        ''' <summary>
        ''' Same Code-plus-text pair. Any change to the status shape must be repeated in each of the
        ''' eleven status classes.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusGestolen
        
        ''' <summary>
        ''' Same Code-plus-text pair used for StatusGestolen. A missing element leaves the parent
        ''' property Nothing, not an instance with empty members.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusKeuring
        
        ''' <summary>
        ''' Same Code-plus-text pair for StatusKeuring. Code and Value are set independently, and
        ''' nothing keeps them consistent.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusOngeldig
        
        ''' <summary>
        ''' Same Code-plus-text pair for StatusOngeldig, stored as received.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusRTL
        
        ''' <summary>
        ''' Same Code-plus-text pair for StatusRTL. Its class name simply joins the parent name and
        ''' the element name.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusSloop
        
        ''' <summary>
        ''' Same Code-plus-text pair for StatusSloop. No validation happens on either member.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusVervallen
        
        ''' <summary>
        ''' Same Code-plus-text pair for StatusVervallen.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusVervanging
        
        ''' <summary>
        ''' Same Code-plus-text pair for StatusVervanging.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigStatussenStatusVerkoop
        
        ''' <summary>
        ''' Same Code-plus-text pair for StatusVerkoop, the last of the eleven status classes.
        ''' </summary>
        Private codeField As VoertuigStatus
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As VoertuigStatus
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
                ' Stores the text as given, like every status Value setter above.
                Me.valueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class Milieu
        
        ''' <summary>
        ''' Mixes reference children, Emissiecode and Energielabel, which are left out when Nothing,
        ''' with two Decimal children. Those Decimals cannot be Nothing, so each one is paired with
        ''' a Specified flag that marks whether it is present.
        ''' </summary>
        Private emissiecodeField As EmissiecodeExtended
        
        ''' <summary>
        ''' Meaningful only while emissieDeeltjesFieldSpecified is True. Otherwise it keeps whatever
        ''' was last stored, 0 on a new instance.
        ''' </summary>
        Private emissieDeeltjesField As Decimal
        
        ''' <summary>
        ''' XmlSerializer links a Boolean property named EmissieDeeltjesSpecified to EmissieDeeltjes
        ''' by name. When the flag is False, the element is not written. On reading, the flag is set
        ''' True only if the element was present. Example: EmissieDeeltjes = 0.005D with the flag
        ''' False writes nothing, while the same value with the flag True writes the element with
        ''' text 0.005.
        ''' </summary>
        Private emissieDeeltjesFieldSpecified As Boolean
        
        Private energielabelField As BSECodeExtended
        
        ''' <summary>
        ''' Backing value for CO2Gecombineerd. It is only written while
        ''' cO2GecombineerdFieldSpecified is True.
        ''' </summary>
        Private cO2GecombineerdField As Decimal
        
        ''' <summary>
        ''' Follows the same convention as the emission flag. After reading a message without
        ''' CO2Gecombineerd, the value is 0 and this flag is False, so check the flag before
        ''' treating 0 as a measured figure.
        ''' </summary>
        Private cO2GecombineerdFieldSpecified As Boolean
        
        Private verwerkingsstatusField As String
        
        Public Property Emissiecode() As EmissiecodeExtended
            Get
                Return Me.emissiecodeField
            End Get
            Set
                Me.emissiecodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this does not set EmissieDeeltjesSpecified. Callers must set both, or the value
        ''' is dropped on writing without any error.
        ''' </summary>
        Public Property EmissieDeeltjes() As Decimal
            Get
                Return Me.emissieDeeltjesField
            End Get
            Set
                Me.emissieDeeltjesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still reads it by
        ''' naming convention to decide whether EmissieDeeltjes is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmissieDeeltjesSpecified() As Boolean
            Get
                Return Me.emissieDeeltjesFieldSpecified
            End Get
            Set
                Me.emissieDeeltjesFieldSpecified = value
            End Set
        End Property
        
        Public Property Energielabel() As BSECodeExtended
            Get
                Return Me.energielabelField
            End Get
            Set
                Me.energielabelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a value here leaves CO2GecombineerdSpecified unchanged. Set the flag as well,
        ''' or the element stays out of the XML.
        ''' </summary>
        Public Property CO2Gecombineerd() As Decimal
            Get
                Return Me.cO2GecombineerdField
            End Get
            Set
                Me.cO2GecombineerdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Excluded from the XML by XmlIgnore and used only to decide whether CO2Gecombineerd is
        ''' written or was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CO2GecombineerdSpecified() As Boolean
            Get
                Return Me.cO2GecombineerdFieldSpecified
            End Get
            Set
                Me.cO2GecombineerdFieldSpecified = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class MassaExtended
        
        ''' <summary>
        ''' A mass figure paired with its Bron source. The number is kept as a String because
        ''' XmlSerializer maps xsd nonNegativeInteger to string. Callers must convert it themselves:
        ''' Integer.Parse on text 1350 gives 1350.
        ''' </summary>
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
        ''' DataType names the schema type of the text for the serializer. The property itself
        ''' stores any string it is given, including text that is not a number.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class GewichtsgegevensKenteken
        
        ''' <summary>
        ''' Ten mass figures, each a MassaExtended with its own Bron, so values in one record can
        ''' come from different sources. No relation between them is enforced here. For example,
        ''' empty mass plus load capacity is never checked against the maximum mass.
        ''' </summary>
        Private asdrukVoorField As MassaExtended
        
        Private asdrukAchterField As MassaExtended
        
        Private laadvermogenField As MassaExtended
        
        ''' <summary>
        ''' The maximum mass has two entries here, MaximumMassaVoertuig and
        ''' MaximumMassaVoertuigTechnisch. They are separate children, so either may be present
        ''' without the other.
        ''' </summary>
        Private maximumMassaVoertuigField As MassaExtended
        
        Private maximumMassaVoertuigTechnischField As MassaExtended
        
        Private massaLeegVoertuigField As MassaExtended
        
        ''' <summary>
        ''' The four trailer and axle limits from here down are independent optional children. Each
        ''' one is written only when its reference is not Nothing.
        ''' </summary>
        Private maximumMassaAanhangerGeremdField As MassaExtended
        
        Private maximumMassaAanhangerOngeremdField As MassaExtended
        
        Private maximumMassaAutonomeAanhangerGeremdField As MassaExtended
        
        Private maximumMassaMiddenasGeremdField As MassaExtended
        
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' Returns the stored reference. It is Nothing when the element was absent, so a reader
        ''' must check it before reading Value or Bron.
        ''' </summary>
        Public Property AsdrukVoor() As MassaExtended
            Get
                Return Me.asdrukVoorField
            End Get
            Set
                Me.asdrukVoorField = value
            End Set
        End Property
        
        Public Property AsdrukAchter() As MassaExtended
            Get
                Return Me.asdrukAchterField
            End Get
            Set
                Me.asdrukAchterField = value
            End Set
        End Property
        
        Public Property Laadvermogen() As MassaExtended
            Get
                Return Me.laadvermogenField
            End Get
            Set
                Me.laadvermogenField = value
            End Set
        End Property
        
        Public Property MaximumMassaVoertuig() As MassaExtended
            Get
                Return Me.maximumMassaVoertuigField
            End Get
            Set
                Me.maximumMassaVoertuigField = value
            End Set
        End Property
        
        Public Property MaximumMassaVoertuigTechnisch() As MassaExtended
            Get
                Return Me.maximumMassaVoertuigTechnischField
            End Get
            Set
                Me.maximumMassaVoertuigTechnischField = value
            End Set
        End Property
        
        Public Property MassaLeegVoertuig() As MassaExtended
            Get
                Return Me.massaLeegVoertuigField
            End Get
            Set
                Me.massaLeegVoertuigField = value
            End Set
        End Property
        
        Public Property MaximumMassaAanhangerGeremd() As MassaExtended
            Get
                Return Me.maximumMassaAanhangerGeremdField
            End Get
            Set
                Me.maximumMassaAanhangerGeremdField = value
            End Set
        End Property
        
        Public Property MaximumMassaAanhangerOngeremd() As MassaExtended
            Get
                Return Me.maximumMassaAanhangerOngeremdField
            End Get
            Set
                Me.maximumMassaAanhangerOngeremdField = value
            End Set
        End Property
        
        Public Property MaximumMassaAutonomeAanhangerGeremd() As MassaExtended
            Get
                Return Me.maximumMassaAutonomeAanhangerGeremdField
            End Get
            Set
                Me.maximumMassaAutonomeAanhangerGeremdField = value
            End Set
        End Property
        
        Public Property MaximumMassaMiddenasGeremd() As MassaExtended
            Get
                Return Me.maximumMassaMiddenasGeremdField
            End Get
            Set
                Me.maximumMassaMiddenasGeremdField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class BrandstofEnKleur
        
        ''' <summary>
        ''' Six child elements, each of its own inline class. Voertuigsoort, Brandstof and
        ''' BrandstofNeven carry typed Code attributes, while Inrichtingscode and Kleur use plain
        ''' string codes. Only the typed ones are limited to what their types can hold.
        ''' </summary>
        Private voertuigsoortField As BrandstofEnKleurVoertuigsoort
        
        Private inrichtingscodeField As BrandstofEnKleurInrichtingscode
        
        Private brandstofField As BrandstofEnKleurBrandstof
        
        Private brandstofNevenField As BrandstofEnKleurBrandstofNeven
        
        Private kleurField As BrandstofEnKleurKleur
        
        Private kleurNevenField As BrandstofEnKleurKleurNeven
        
        Private verwerkingsstatusField As String
        
        ''' <summary>
        ''' Written first among the six children, since the serializer follows declaration order
        ''' when writing.
        ''' </summary>
        Public Property Voertuigsoort() As BrandstofEnKleurVoertuigsoort
            Get
                Return Me.voertuigsoortField
            End Get
            Set
                Me.voertuigsoortField = value
            End Set
        End Property
        
        Public Property Inrichtingscode() As BrandstofEnKleurInrichtingscode
            Get
                Return Me.inrichtingscodeField
            End Get
            Set
                Me.inrichtingscodeField = value
            End Set
        End Property
        
        Public Property Brandstof() As BrandstofEnKleurBrandstof
            Get
                Return Me.brandstofField
            End Get
            Set
                Me.brandstofField = value
            End Set
        End Property
        
        Public Property BrandstofNeven() As BrandstofEnKleurBrandstofNeven
            Get
                Return Me.brandstofNevenField
            End Get
            Set
                Me.brandstofNevenField = value
            End Set
        End Property
        
        Public Property Kleur() As BrandstofEnKleurKleur
            Get
                Return Me.kleurField
            End Get
            Set
                Me.kleurField = value
            End Set
        End Property
        
        Public Property KleurNeven() As BrandstofEnKleurKleurNeven
            Get
                Return Me.kleurNevenField
            End Get
            Set
                Me.kleurNevenField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class BrandstofEnKleurVoertuigsoort
        
        ''' <summary>
        ''' Code is typed Voertuigsoort. Unlike Inrichtingscode, Brandstof, BrandstofNeven and
        ''' Kleur, this class has no Bron attribute.
        ''' </summary>
        Private codeField As Voertuigsoort
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As Voertuigsoort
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class BrandstofEnKleurInrichtingscode
        
        ''' <summary>
        ''' Code is a free string here, so any code in the message is stored without being matched
        ''' against a fixed set. Bron records the source next to it.
        ''' </summary>
        Private codeField As String
        
        Private bronField As String
        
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
        
        ''' <summary>
        ''' Independent of Code. Both attributes are written on the same element and omitted when
        ''' Nothing.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class BrandstofEnKleurBrandstof
        
        ''' <summary>
        ''' Brandstof and BrandstofNeven have identical members and share the Brandstofcode type for
        ''' Code, yet they are separate classes. An instance of one cannot be assigned to the other
        ''' property without copying its fields.
        ''' </summary>
        Private codeField As Brandstofcode
        
        Private bronField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As Brandstofcode
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class BrandstofEnKleurBrandstofNeven
        
        ''' <summary>
        ''' Matches BrandstofEnKleurBrandstof member for member, for the secondary fuel entry.
        ''' Leaving BrandstofNeven Nothing simply omits that element.
        ''' </summary>
        Private codeField As Brandstofcode
        
        Private bronField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As Brandstofcode
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Bron() As String
            Get
                Return Me.bronField
            End Get
            Set
                Me.bronField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class BrandstofEnKleurKleur
        
        ''' <summary>
        ''' Like Inrichtingscode, Kleur keeps Code and Bron as plain strings, so any colour code and
        ''' source pass through unchecked.
        ''' </summary>
        Private codeField As String
        
        Private bronField As String
        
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
        ''' The colour text sits beside the Code and Bron attributes on the same element and is
        ''' stored as given.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Stores the value as given, like every setter in these classes. Nothing here
                ' validates or copies it.
                Me.valueField = value
            End Set
        End Property
    End Class
    
End Namespace
