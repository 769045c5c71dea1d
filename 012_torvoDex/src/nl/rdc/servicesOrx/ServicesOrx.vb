' Holds the XML-serializable request, answer and part classes for one SOAP-style service. All of
' them sit in a single XML namespace, and each property simply reads or writes a private backing
' field with no checks, so the wire shape comes entirely from the System.Xml.Serialization
' attributes. A caller fills a request object such as opnemenInBedrijfsvoorraad, and XmlSerializer
' writes its properties as child elements and Referentie as an attribute. Incoming XML is read
' back into the classes whose names end in Antw, which repeat the identifying fields and add
' result fields; nested parts such as Exporteur, Adres and Aansprakelijkheid arrive as child
' objects. Instances share no state. The only pairing of calls the code relies on is that each
' optional value must be set together with its Specified flag.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.servicesOrx
    
    ''' <summary>
    ''' Address part, reached through Exporteur.AdresExporteur. Unlike the message classes it is a
    ''' named schema type, so several types can reference it. SerializableAttribute lets .NET
    ''' serialization copy the private fields, which is separate from the XML mapping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class Adres
        
        ''' <summary>
        ''' Backing fields keep strings exactly as assigned, with no trimming and no format check on
        ''' postcode or house number. XmlSerializer leaves out the element for a Nothing string and
        ''' writes an empty element for an empty string.
        ''' </summary>
        Private straatField As String
        
        Private huisnummerField As String
        
        Private huisnummerToevoegingField As String
        
        Private postcodeField As String
        
        Private woonplaatsField As String
        
        ''' <summary>
        ''' Holds the value of an optional element. Whether it is written depends on the flag below,
        ''' not on this value.
        ''' </summary>
        Private woonwagenAanBoordVerwijzingField As WoonwagenAanBoordVerwijzing
        
        ''' <summary>
        ''' Companion flag, False by default. A new Adres therefore leaves the element out until a
        ''' caller sets the flag to True.
        ''' </summary>
        Private woonwagenAanBoordVerwijzingFieldSpecified As Boolean
        
        Private landcodeField As String
        
        Public Property Straat() As String
            Get
                Return Me.straatField
            End Get
            Set
                Me.straatField = value
            End Set
        End Property
        
        Public Property Huisnummer() As String
            Get
                Return Me.huisnummerField
            End Get
            Set
                Me.huisnummerField = value
            End Set
        End Property
        
        Public Property HuisnummerToevoeging() As String
            Get
                Return Me.huisnummerToevoegingField
            End Get
            Set
                Me.huisnummerToevoegingField = value
            End Set
        End Property
        
        Public Property Postcode() As String
            Get
                Return Me.postcodeField
            End Get
            Set
                Me.postcodeField = value
            End Set
        End Property
        
        Public Property Woonplaats() As String
            Get
                Return Me.woonplaatsField
            End Get
            Set
                Me.woonplaatsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer pairs this property with WoonwagenAanBoordVerwijzingSpecified by name. For
        ''' example, if you assign a value but leave the flag False, the output has no element; set
        ''' the flag True and the element appears. This setter does not touch the flag, so callers
        ''' must set both.
        ''' </summary>
        Public Property WoonwagenAanBoordVerwijzing() As WoonwagenAanBoordVerwijzing
            Get
                Return Me.woonwagenAanBoordVerwijzingField
            End Get
            Set
                Me.woonwagenAanBoordVerwijzingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The Specified suffix makes XmlSerializer
        ''' consult the flag when writing and set it True when a document being read contains the
        ''' element. Renaming either member silently breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property WoonwagenAanBoordVerwijzingSpecified() As Boolean
            Get
                Return Me.woonwagenAanBoordVerwijzingFieldSpecified
            End Get
            Set
                Me.woonwagenAanBoordVerwijzingFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Keep the property order when editing. XmlSerializer writes child elements in the order
        ''' it finds the public members, here their declaration order, and a receiver that validates
        ''' against an ordered schema may reject reordered output.
        ''' </summary>
        Public Property Landcode() As String
            Get
                Return Me.landcodeField
            End Get
            Set
                Me.landcodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Exporter part used by the four export classes: aanvragenExportKenteken,
    ''' aanvragenExportVerklaring and their Antw counterparts. It is a named type in the service
    ''' namespace, so one definition serves all four.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class Exporteur
        
        Private naamExporteurField As String
        
        ''' <summary>
        ''' The setter stores a reference to the caller's Adres object, so later changes to that
        ''' object still show up when the message is serialized. Nothing leaves the whole address
        ''' block out.
        ''' </summary>
        Private adresExporteurField As Adres
        
        ''' <summary>
        ''' Unlike the optional values in Adres and opnemenInBedrijfsvoorraad, this member has no
        ''' Specified companion, so whether it appears depends only on the value it holds.
        ''' </summary>
        Private soortLegitimatieField As SoortLegitimatie
        
        ''' <summary>
        ''' Legitimation number and country of origin are free text; this class applies no format
        ''' rule to them.
        ''' </summary>
        Private nummerLegitimatieField As String
        
        Private landVanHerkomstLegitimatieField As String
        
        Public Property NaamExporteur() As String
            Get
                Return Me.naamExporteurField
            End Get
            Set
                Me.naamExporteurField = value
            End Set
        End Property
        
        Public Property AdresExporteur() As Adres
            Get
                Return Me.adresExporteurField
            End Get
            Set
                Me.adresExporteurField = value
            End Set
        End Property
        
        Public Property SoortLegitimatie() As SoortLegitimatie
            Get
                Return Me.soortLegitimatieField
            End Get
            Set
                Me.soortLegitimatieField = value
            End Set
        End Property
        
        Public Property NummerLegitimatie() As String
            Get
                Return Me.nummerLegitimatieField
            End Get
            Set
                Me.nummerLegitimatieField = value
            End Set
        End Property
        
        Public Property LandVanHerkomstLegitimatie() As String
            Get
                Return Me.landVanHerkomstLegitimatieField
            End Get
            Set
                Me.landVanHerkomstLegitimatieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Liability part returned in aanvragenAutodemontageAntw and opnemenInBedrijfsvoorraadAntw. A
    ''' single registration moment is split across two Date members, each mapped to a different XML
    ''' schema type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class Aansprakelijkheid
        
        ''' <summary>
        ''' Both Date fields are value types with no Specified flag, so XmlSerializer always writes
        ''' them. An instance that was never filled writes the Date default instead of leaving the
        ''' element out.
        ''' </summary>
        Private registratiedatumAansprakelijkheidField As Date
        
        Private registratietijdAansprakelijkheidField As Date
        
        Private transactieBedrijfsvoorraadField As String
        
        ''' <summary>
        ''' DataType date writes only the calendar day and drops the clock part. For example, a Date
        ''' at 14:30:05 on day D is written as just D, and reading it back gives D at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property RegistratiedatumAansprakelijkheid() As Date
            Get
                Return Me.registratiedatumAansprakelijkheidField
            End Get
            Set
                Me.registratiedatumAansprakelijkheidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType time writes only the clock part, and the day in this Date is not sent. To
        ''' rebuild the full moment, add this value's TimeOfDay to the day from
        ''' RegistratiedatumAansprakelijkheid: day D plus 14:30:05 gives D at 14:30:05.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property RegistratietijdAansprakelijkheid() As Date
            Get
                Return Me.registratietijdAansprakelijkheidField
            End Get
            Set
                Me.registratietijdAansprakelijkheidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text with no DataType, passed through unchanged in both directions.
        ''' </summary>
        Public Property TransactieBedrijfsvoorraad() As String
            Get
                Return Me.transactieBedrijfsvoorraadField
            End Get
            Set
                Me.transactieBedrijfsvoorraadField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Class with no members, so an instance serializes as an empty element. Only presence versus
    ''' Nothing carries information. The GeenTeller properties use it as the alternative to
    ''' Tellerstand.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class [void]
    End Class
    
    ''' <summary>
    ''' AnonymousType:=True maps this class to the inline type of an element rather than to a named
    ''' schema type; the element name is not set here. Every message class below uses the same
    ''' setting, while Adres, Exporteur, Aansprakelijkheid and [void] do not.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenAutodemontageAntw
        
        ''' <summary>
        ''' The five strings starting here identify the parties and the vehicle. They recur in this
        ''' order at the start of most message classes in this namespace.
        ''' </summary>
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        ''' <summary>
        ''' Tellerstand and GeenTeller are alternatives: either a counter reading or an empty
        ''' GeenTeller element. Nothing here enforces that exactly one is set. If both are
        ''' non-Nothing both elements are written, and if both are Nothing neither is.
        ''' </summary>
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        Private chassisnummerField As String
        
        Private aansprakelijkheidField As Aansprakelijkheid
        
        Private rDWMeldingField As String
        
        Private referentieField As String
        
        ''' <summary>
        ''' The schema type nonNegativeInteger is carried as a String, so this class keeps the text
        ''' exactly as assigned (for example "007" stays "007"). Nothing here converts it to a
        ''' number or checks its range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same text handling as RDCNummer. The two numbers are separate elements and are never
        ''' derived from each other in this code.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores the reference it is given. If GeenTeller is also set, both elements
        ''' appear in the output.
        ''' </summary>
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assign New [void]() to send an empty GeenTeller element; Nothing leaves it out. After
        ''' reading, a non-Nothing value means the element was present in the document.
        ''' </summary>
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property
        
        Public Property Chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property shares its name with its type, so the element name equals the type name.
        ''' When present, the nested date and time elements always carry values.
        ''' </summary>
        Public Property Aansprakelijkheid() As Aansprakelijkheid
            Get
                Return Me.aansprakelijkheidField
            End Get
            Set
                Me.aansprakelijkheidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned message text. No code in this namespace reads or interprets it.
        ''' </summary>
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute writes Referentie as an attribute of the message element rather than as a
        ''' child, so it plays no part in element order. Nothing omits the attribute. Every message
        ''' class here declares it the same way.
        ''' </summary>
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
    
    ''' <summary>
    ''' Request class whose first seven members match those of aanvragenAutodemontageAntw, followed
    ''' by the Exporteur part. aanvragenExportKentekenAntw repeats these members and adds Voertuig,
    ''' ExportKenteken and RDWMelding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenExportKenteken
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        ''' <summary>
        ''' The Tellerstand/GeenTeller rule from aanvragenAutodemontageAntw applies here as well:
        ''' neither setter clears the other.
        ''' </summary>
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        ''' <summary>
        ''' The exporter block sits after the counter pair, and the property order decides where it
        ''' appears in the output.
        ''' </summary>
        Private exporteurField As Exporteur
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
            End Set
        End Property
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored reference. Edits made through it change what this message will
        ''' serialize.
        ''' </summary>
        Public Property Exporteur() As Exporteur
            Get
                Return Me.exporteurField
            End Get
            Set
                Me.exporteurField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Answer counterpart of aanvragenExportKenteken. It repeats the request's identifying members
    ''' and inserts Voertuig between GeenTeller and Exporteur.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenExportKentekenAntw
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        ''' <summary>
        ''' Nested vehicle object. Nothing omits the element, and on reading it stays Nothing when
        ''' the element is absent.
        ''' </summary>
        Private voertuigField As VoertuigORX
        
        Private exporteurField As Exporteur
        
        ''' <summary>
        ''' ExportKenteken appears only in this class. Apart from it, aanvragenExportVerklaringAntw
        ''' has the same members in the same order.
        ''' </summary>
        Private exportKentekenField As String
        
        Private rDWMeldingField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
            End Set
        End Property
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property
        
        Public Property Voertuig() As VoertuigORX
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property Exporteur() As Exporteur
            Get
                Return Me.exporteurField
            End Get
            Set
                Me.exporteurField = value
            End Set
        End Property
        
        Public Property ExportKenteken() As String
            Get
                Return Me.exportKentekenField
            End Get
            Set
                Me.exportKentekenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned message text, placed after ExportKenteken and before the Referentie attribute.
        ''' </summary>
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Same members, in the same order, as aanvragenExportKenteken, so the XML of the two differs
    ''' only in the element that wraps them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenExportVerklaring
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        ''' <summary>
        ''' Counter pair with the same either-or use as in the other message classes. Neither setter
        ''' clears the other.
        ''' </summary>
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        Private exporteurField As Exporteur
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
            End Set
        End Property
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property
        
        Public Property Exporteur() As Exporteur
            Get
                Return Me.exporteurField
            End Get
            Set
                Me.exporteurField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attribute, as in the other message classes. Nothing omits it.
        ''' </summary>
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
    
    ''' <summary>
    ''' Answer counterpart of aanvragenExportVerklaring. Its members match
    ''' aanvragenExportKentekenAntw minus ExportKenteken.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class aanvragenExportVerklaringAntw
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        ''' <summary>
        ''' Vehicle object in the same position as in aanvragenExportKentekenAntw: after GeenTeller,
        ''' before Exporteur.
        ''' </summary>
        Private voertuigField As VoertuigORX
        
        Private exporteurField As Exporteur
        
        Private rDWMeldingField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
            End Set
        End Property
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property
        
        Public Property Voertuig() As VoertuigORX
            Get
                Return Me.voertuigField
            End Get
            Set
                Me.voertuigField = value
            End Set
        End Property
        
        Public Property Exporteur() As Exporteur
            Get
                Return Me.exporteurField
            End Get
            Set
                Me.exporteurField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Request class that adds three things after the common identifying members: ControleLetterKb,
    ''' an optional TechnischeEisAfhandelCode governed by a Specified flag, and KentekenVerkocht
    ''' after the counter pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opnemenInBedrijfsvoorraad
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        ''' <summary>
        ''' Text written between KentekenDuplicaatcode and TechnischeEisAfhandelCode. This class
        ''' checks neither its length nor its content.
        ''' </summary>
        Private controleLetterKbField As String
        
        ''' <summary>
        ''' Value of an optional element. It is written only when the flag below is True.
        ''' </summary>
        Private technischeEisAfhandelCodeField As TechnischeEisAfhandelCode
        
        ''' <summary>
        ''' Defaults to False, so a new request omits TechnischeEisAfhandelCode until a caller sets
        ''' the flag.
        ''' </summary>
        Private technischeEisAfhandelCodeFieldSpecified As Boolean
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        Private kentekenVerkochtField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
            End Set
        End Property
        
        Public Property ControleLetterKb() As String
            Get
                Return Me.controleLetterKbField
            End Get
            Set
                Me.controleLetterKbField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired by name with TechnischeEisAfhandelCodeSpecified. Setting a code with the flag
        ''' still False sends no element; setting the flag True sends the code. This setter does not
        ''' touch the flag.
        ''' </summary>
        Public Property TechnischeEisAfhandelCode() As TechnischeEisAfhandelCode
            Get
                Return Me.technischeEisAfhandelCodeField
            End Get
            Set
                Me.technischeEisAfhandelCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. XmlSerializer reads it when writing and sets it
        ''' when reading, because of its Specified suffix.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TechnischeEisAfhandelCodeSpecified() As Boolean
            Get
                Return Me.technischeEisAfhandelCodeFieldSpecified
            End Get
            Set
                Me.technischeEisAfhandelCodeFieldSpecified = value
            End Set
        End Property
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text written after the counter pair and before the Referentie attribute.
        ''' </summary>
        Public Property KentekenVerkocht() As String
            Get
                Return Me.kentekenVerkochtField
            End Get
            Set
                Me.kentekenVerkochtField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Answer counterpart of opnemenInBedrijfsvoorraad. It has no TechnischeEisAfhandelCode; it
    ''' adds Aansprakelijkheid before the counter pair and RDWVoertuigStatusTekst and RDWMelding at
    ''' the end.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opnemenInBedrijfsvoorraadAntw
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private kentekenDuplicaatcodeField As String
        
        Private controleLetterKbField As String
        
        ''' <summary>
        ''' Liability part. Nothing on reading means the element was absent; when the part is
        ''' present, its date and time members always hold values.
        ''' </summary>
        Private aansprakelijkheidField As Aansprakelijkheid
        
        Private tellerstandField As TellerstandSpecificatie
        
        Private geenTellerField As [void]
        
        Private kentekenVerkochtField As String
        
        Private rDWVoertuigStatusTekstField As String
        
        Private rDWMeldingField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        Public Property KentekenDuplicaatcode() As String
            Get
                Return Me.kentekenDuplicaatcodeField
            End Get
            Set
                Me.kentekenDuplicaatcodeField = value
            End Set
        End Property
        
        Public Property ControleLetterKb() As String
            Get
                Return Me.controleLetterKbField
            End Get
            Set
                Me.controleLetterKbField = value
            End Set
        End Property
        
        Public Property Aansprakelijkheid() As Aansprakelijkheid
            Get
                Return Me.aansprakelijkheidField
            End Get
            Set
                Me.aansprakelijkheidField = value
            End Set
        End Property
        
        Public Property Tellerstand() As TellerstandSpecificatie
            Get
                Return Me.tellerstandField
            End Get
            Set
                Me.tellerstandField = value
            End Set
        End Property
        
        Public Property GeenTeller() As [void]
            Get
                Return Me.geenTellerField
            End Get
            Set
                Me.geenTellerField = value
            End Set
        End Property
        
        Public Property KentekenVerkocht() As String
            Get
                Return Me.kentekenVerkochtField
            End Get
            Set
                Me.kentekenVerkochtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned status text. No code in this namespace parses it.
        ''' </summary>
        Public Property RDWVoertuigStatusTekst() As String
            Get
                Return Me.rDWVoertuigStatusTekstField
            End Get
            Set
                Me.rDWVoertuigStatusTekstField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Smallest request shape: the two numbers, Kenteken and the Referentie attribute, with no
    ''' Meldcode and no counter members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenVrijwaringsbewijs
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Answer counterpart of opvragenVrijwaringsbewijs. After the three identifying members it adds
    ''' transaction details, a split registration moment, company details and a document string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenVrijwaringsbewijsAntw
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private transactiecodeMeldingField As String
        
        ''' <summary>
        ''' Date value types with no Specified flags, so both are always written. Never-set
        ''' instances write the Date default.
        ''' </summary>
        Private registratiedatumMeldingField As Date
        
        Private registratietijdMeldingField As Date
        
        Private bedrijfsnaamField As String
        
        Private vestigingsplaatsBedrijfField As String
        
        Private toelichtingVrijwaringsbewijsField As String
        
        Private vrijwaringsbewijsPdfField As String
        
        Private rDWMeldingField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        Public Property TransactiecodeMelding() As String
            Get
                Return Me.transactiecodeMeldingField
            End Get
            Set
                Me.transactiecodeMeldingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only the calendar day is written, as with RegistratiedatumAansprakelijkheid. Combine it
        ''' with RegistratietijdMelding's TimeOfDay to get the full moment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property RegistratiedatumMelding() As Date
            Get
                Return Me.registratiedatumMeldingField
            End Get
            Set
                Me.registratiedatumMeldingField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only the clock part is written. The day part of this Date is ignored when sending.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property RegistratietijdMelding() As Date
            Get
                Return Me.registratietijdMeldingField
            End Get
            Set
                Me.registratietijdMeldingField = value
            End Set
        End Property
        
        Public Property Bedrijfsnaam() As String
            Get
                Return Me.bedrijfsnaamField
            End Get
            Set
                Me.bedrijfsnaamField = value
            End Set
        End Property
        
        Public Property VestigingsplaatsBedrijf() As String
            Get
                Return Me.vestigingsplaatsBedrijfField
            End Get
            Set
                Me.vestigingsplaatsBedrijfField = value
            End Set
        End Property
        
        Public Property ToelichtingVrijwaringsbewijs() As String
            Get
                Return Me.toelichtingVrijwaringsbewijsField
            End Get
            Set
                Me.toelichtingVrijwaringsbewijsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain String with no binary DataType, so XmlSerializer passes the element text through
        ''' unchanged. Any conversion to file bytes happens outside this class.
        ''' </summary>
        Public Property VrijwaringsbewijsPdf() As String
            Get
                Return Me.vrijwaringsbewijsPdfField
            End Get
            Set
                Me.vrijwaringsbewijsPdfField = value
            End Set
        End Property
        
        Public Property RDWMelding() As String
            Get
                Return Me.rDWMeldingField
            End Get
            Set
                Me.rDWMeldingField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Same four members, in the same order, as opvragenVrijwaringsbewijs, so the two requests
    ''' differ only in their wrapping element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC")>  _
    Public Class opvragenBedrijfsvoorraadbewijs
        
        Private rDCNummerField As String
        
        Private rDWBedrijfsnummerField As String
        
        Private kentekenField As String
        
        Private referentieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDWBedrijfsnummer() As String
            Get
                Return Me.rDWBedrijfsnummerField
            End Get
            Set
                Me.rDWBedrijfsnummerField = value
            End Set
        End Property
        
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attribute, as in every other message class here. Nothing omits it.
        ''' </summary>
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
    
End Namespace
