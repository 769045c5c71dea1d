' Defines the XML-serializable data types for a vehicle-scan request and its answer, plus the
' event arguments that deliver an asynchronous answer. A request (opvragenVoertuigscanMSI or
' opvragenVoertuigscanFSI) carries a Referentie attribute and a VoertuigscanQuery of the same
' variant. That query holds vehicle identifiers, optional switches and a Gegevens object whose
' non-empty properties make up the data blocks. Each answer class echoes the query and adds a
' Voertuigscan result of the same variant. The MSI and FSI branches run in parallel with no shared
' members, so a change to a common block must be made in both. The XML shape comes entirely from
' XmlSerializer attributes: attributes versus elements, "Specified" flags that decide whether
' value-typed members are written, and XmlInclude lists that let base-typed members carry either
' variant.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class Jaarkilometrage
        Inherits [empty]
        
        ''' <summary>
        ''' Backing store for StartDatum. It has no Specified partner, so the serializer always
        ''' writes this attribute; if it is never set, the Date default (January 1 of year 1) goes
        ''' out.
        ''' </summary>
        Private startDatumField As Date
        
        ''' <summary>
        ''' Backing store for EindDatum. Unlike StartDatum, it is written only when
        ''' eindDatumFieldSpecified is True.
        ''' </summary>
        Private eindDatumField As Date
        
        ''' <summary>
        ''' Controls whether EindDatum is emitted. On deserialization it is True only when the
        ''' incoming element had the attribute, so False means EindDatum just holds the Date
        ''' default.
        ''' </summary>
        Private eindDatumFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property StartDatum() As Date
            Get
                ' The DataType "date" mapping writes only the calendar day, so any time of day is
                ' lost on the round trip. A value of 14:30 comes back as midnight of the same day.
                Return Me.startDatumField
            End Get
            Set
                ' Storing a value has no side effects; it does not touch the Specified flags of
                ' this class.
                Me.startDatumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property EindDatum() As Date
            Get
                ' Read EindDatumSpecified before trusting this value, because an absent attribute
                ' and an explicit default date look the same here.
                Return Me.eindDatumField
            End Get
            Set
                ' Assigning a date alone does not make it appear in the XML; EindDatumSpecified
                ' must also be set to True.
                Me.eindDatumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EindDatumSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML. The serializer still finds it by the
                ' "Specified" name suffix and uses it as the presence switch for EindDatum.
                Return Me.eindDatumFieldSpecified
            End Get
            Set
                ' The flag and the date are independent, so setting this True without assigning
                ' EindDatum writes the default date.
                Me.eindDatumFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class Taxatie
        Inherits [empty]
        
        ''' <summary>
        ''' Kept as a String because the nonNegativeInteger XML type maps to text here, so any
        ''' numeric parsing or range checks are up to the caller. For example, "125000" passes
        ''' through as that exact text.
        ''' </summary>
        Private kilometerstandField As String
        
        ''' <summary>
        ''' Backing store for TaxatieDatum. It is written only when taxatieDatumFieldSpecified is
        ''' True.
        ''' </summary>
        Private taxatieDatumField As Date
        
        ''' <summary>
        ''' Presence switch for TaxatieDatum, following the same "Specified" convention as
        ''' Jaarkilometrage.EindDatum.
        ''' </summary>
        Private taxatieDatumFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="nonNegativeInteger")>  _
        Public Property Kilometerstand() As String
            Get
                ' A Nothing value leaves the Kilometerstand attribute out of the XML entirely,
                ' because the serializer skips null attributes.
                Return Me.kilometerstandField
            End Get
            Set
                Me.kilometerstandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property TaxatieDatum() As Date
            Get
                ' As with the other "date" members, only the day survives serialization.
                Return Me.taxatieDatumField
            End Get
            Set
                ' Set TaxatieDatumSpecified as well, or this value is not sent.
                Me.taxatieDatumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TaxatieDatumSpecified() As Boolean
            Get
                ' Set by the serializer when the incoming XML carried TaxatieDatum, and ignored as
                ' an element of its own.
                Return Me.taxatieDatumFieldSpecified
            End Get
            Set
                ' Turning this off drops TaxatieDatum from the output without clearing the stored
                ' date.
                Me.taxatieDatumFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GegevensblokkenMSI)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GegevensblokkenFSI))>  _
    Partial Public Class Gegevensblokken
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class GegevensblokkenMSI
        Inherits Gegevensblokken
        
        ''' <summary>
        ''' The block fields hold references, so any property left Nothing is left out of the XML
        ''' rather than written as an empty element. Which blocks appear depends only on which
        ''' properties are filled.
        ''' </summary>
        Private voertuiggegevensField As [empty]
        
        Private registratiegegevensField As [empty]
        
        ''' <summary>
        ''' The MSI and FSI block classes declare their own copies of this and the other shared
        ''' blocks, because the base Gegevensblokken has no members.
        ''' </summary>
        Private brandstofEnKleurField As [empty]
        
        Private gewichtsgegevensField As [empty]
        
        Private milieugegevensField As [empty]
        
        Private kentekenNieuwwaardeField As [empty]
        
        ''' <summary>
        ''' Property declaration order sets the order of child elements in the XML, so reordering
        ''' these members changes the document the serializer produces.
        ''' </summary>
        Private technischespecificatieField As [empty]
        
        Private prijsModelTypeField As [empty]
        
        Private preferenteUitvoeringenlijstField As [empty]
        
        Private preferenteUitvoeringField As [empty]
        
        Private detailPreferenteUitvoeringField As [empty]
        
        Private prijsPreferenteUitvoeringField As [empty]
        
        Private optiesPreferenteUitvoeringField As [empty]
        
        ''' <summary>
        ''' The only block here with a type defined in this file. Its Kilometerstand and
        ''' TaxatieDatum follow the null and Specified rules of Taxatie.
        ''' </summary>
        Private taxatieField As Taxatie
        
        '''<remarks/>
        Public Property Voertuiggegevens() As [empty]
            Get
                ' All the getters in this class return the stored reference directly, so changes
                ' made through a returned object show up in the serialized output.
                Return Me.voertuiggegevensField
            End Get
            Set
                ' Assigning Nothing removes the Voertuiggegevens element from the next
                ' serialization.
                Me.voertuiggegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Registratiegegevens() As [empty]
            Get
                Return Me.registratiegegevensField
            End Get
            Set
                Me.registratiegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BrandstofEnKleur() As [empty]
            Get
                Return Me.brandstofEnKleurField
            End Get
            Set
                Me.brandstofEnKleurField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gewichtsgegevens() As [empty]
            Get
                Return Me.gewichtsgegevensField
            End Get
            Set
                Me.gewichtsgegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Milieugegevens() As [empty]
            Get
                Return Me.milieugegevensField
            End Get
            Set
                Me.milieugegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KentekenNieuwwaarde() As [empty]
            Get
                Return Me.kentekenNieuwwaardeField
            End Get
            Set
                Me.kentekenNieuwwaardeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Technischespecificatie() As [empty]
            Get
                Return Me.technischespecificatieField
            End Get
            Set
                Me.technischespecificatieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrijsModelType() As [empty]
            Get
                Return Me.prijsModelTypeField
            End Get
            Set
                Me.prijsModelTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreferenteUitvoeringenlijst() As [empty]
            Get
                Return Me.preferenteUitvoeringenlijstField
            End Get
            Set
                Me.preferenteUitvoeringenlijstField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreferenteUitvoering() As [empty]
            Get
                Return Me.preferenteUitvoeringField
            End Get
            Set
                Me.preferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DetailPreferenteUitvoering() As [empty]
            Get
                Return Me.detailPreferenteUitvoeringField
            End Get
            Set
                Me.detailPreferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrijsPreferenteUitvoering() As [empty]
            Get
                Return Me.prijsPreferenteUitvoeringField
            End Get
            Set
                Me.prijsPreferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OptiesPreferenteUitvoering() As [empty]
            Get
                Return Me.optiesPreferenteUitvoeringField
            End Get
            Set
                Me.optiesPreferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Taxatie() As Taxatie
            Get
                ' Taxatie is the last element written for the MSI blocks, because it is the last
                ' property declared.
                Return Me.taxatieField
            End Get
            Set
                Me.taxatieField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class GegevensblokkenFSI
        Inherits Gegevensblokken
        
        ''' <summary>
        ''' The FSI block class repeats every MSI block and adds Voertuigstatussen, Kentekensignalen
        ''' and Jaarkilometrage. Code that fills blocks generically has to handle the two classes
        ''' separately.
        ''' </summary>
        Private voertuiggegevensField As [empty]
        
        Private registratiegegevensField As [empty]
        
        Private brandstofEnKleurField As [empty]
        
        Private gewichtsgegevensField As [empty]
        
        Private milieugegevensField As [empty]
        
        ''' <summary>
        ''' One of the FSI-only blocks; it falls between Milieugegevens and KentekenNieuwwaarde in
        ''' the element order.
        ''' </summary>
        Private voertuigstatussenField As [empty]
        
        ''' <summary>
        ''' The second FSI-only block, written directly after Voertuigstatussen when it is filled.
        ''' </summary>
        Private kentekensignalenField As [empty]
        
        Private kentekenNieuwwaardeField As [empty]
        
        Private technischespecificatieField As [empty]
        
        Private prijsModelTypeField As [empty]
        
        Private preferenteUitvoeringenlijstField As [empty]
        
        Private preferenteUitvoeringField As [empty]
        
        Private detailPreferenteUitvoeringField As [empty]
        
        Private prijsPreferenteUitvoeringField As [empty]
        
        Private optiesPreferenteUitvoeringField As [empty]
        
        ''' <summary>
        ''' Same Taxatie type as in the MSI blocks, so both variants share its attribute layout.
        ''' </summary>
        Private taxatieField As Taxatie
        
        ''' <summary>
        ''' Jaarkilometrage appears only in the FSI variant. It inherits from the same base as
        ''' Taxatie and carries a StartDatum that is always written and an optional EindDatum.
        ''' </summary>
        Private jaarkilometrageField As Jaarkilometrage
        
        '''<remarks/>
        Public Property Voertuiggegevens() As [empty]
            Get
                Return Me.voertuiggegevensField
            End Get
            Set
                Me.voertuiggegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Registratiegegevens() As [empty]
            Get
                Return Me.registratiegegevensField
            End Get
            Set
                Me.registratiegegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BrandstofEnKleur() As [empty]
            Get
                Return Me.brandstofEnKleurField
            End Get
            Set
                Me.brandstofEnKleurField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Gewichtsgegevens() As [empty]
            Get
                Return Me.gewichtsgegevensField
            End Get
            Set
                Me.gewichtsgegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Milieugegevens() As [empty]
            Get
                Return Me.milieugegevensField
            End Get
            Set
                Me.milieugegevensField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Voertuigstatussen() As [empty]
            Get
                ' Returns Nothing unless the block was present in the deserialized XML or set by
                ' the caller.
                Return Me.voertuigstatussenField
            End Get
            Set
                Me.voertuigstatussenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Kentekensignalen() As [empty]
            Get
                Return Me.kentekensignalenField
            End Get
            Set
                Me.kentekensignalenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KentekenNieuwwaarde() As [empty]
            Get
                Return Me.kentekenNieuwwaardeField
            End Get
            Set
                Me.kentekenNieuwwaardeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Technischespecificatie() As [empty]
            Get
                Return Me.technischespecificatieField
            End Get
            Set
                Me.technischespecificatieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrijsModelType() As [empty]
            Get
                Return Me.prijsModelTypeField
            End Get
            Set
                Me.prijsModelTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreferenteUitvoeringenlijst() As [empty]
            Get
                Return Me.preferenteUitvoeringenlijstField
            End Get
            Set
                Me.preferenteUitvoeringenlijstField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreferenteUitvoering() As [empty]
            Get
                Return Me.preferenteUitvoeringField
            End Get
            Set
                Me.preferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DetailPreferenteUitvoering() As [empty]
            Get
                Return Me.detailPreferenteUitvoeringField
            End Get
            Set
                Me.detailPreferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrijsPreferenteUitvoering() As [empty]
            Get
                Return Me.prijsPreferenteUitvoeringField
            End Get
            Set
                Me.prijsPreferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OptiesPreferenteUitvoering() As [empty]
            Get
                Return Me.optiesPreferenteUitvoeringField
            End Get
            Set
                Me.optiesPreferenteUitvoeringField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Taxatie() As Taxatie
            Get
                Return Me.taxatieField
            End Get
            Set
                Me.taxatieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Jaarkilometrage() As Jaarkilometrage
            Get
                ' A missing Jaarkilometrage element deserializes to Nothing here, so callers must
                ' test for it before reading its dates.
                Return Me.jaarkilometrageField
            End Get
            Set
                Me.jaarkilometrageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/commontypes")>  _
    Partial Public Class VGSOptiesleutelExtended
        
        ''' <summary>
        ''' Ingangsdatum has no Specified flag, so it is always written as an attribute with only
        ''' the day part.
        ''' </summary>
        Private ingangsdatumField As Date
        
        ''' <summary>
        ''' Serialized as the text content of the element itself, not as a child element. An option
        ''' key "X" with a start date becomes one element holding "X" with Ingangsdatum as its
        ''' attribute.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
        Public Property Ingangsdatum() As Date
            Get
                ' This type sits in the commontypes XML namespace instead of the voertuigscan
                ' namespace used by the other types in this file.
                Return Me.ingangsdatumField
            End Get
            Set
                Me.ingangsdatumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                ' A Nothing value produces an element with no text, but the Ingangsdatum attribute
                ' is still written.
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoertuigscanQueryMSI)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoertuigscanQueryFSI))>  _
    Partial Public Class VoertuigscanQuery
        
        ''' <summary>
        ''' RDCNummer is a nonNegativeInteger carried as a String, so the serializer passes the text
        ''' through and leaves any number checks to the caller.
        ''' </summary>
        Private rDCNummerField As String
        
        ''' <summary>
        ''' Kenteken, Meldcode and Chassisnummer are plain strings; each one left Nothing is omitted
        ''' from the query XML.
        ''' </summary>
        Private kentekenField As String
        
        Private meldcodeField As String
        
        Private chassisnummerField As String
        
        ''' <summary>
        ''' Backing store for AlternatieveBron. Because Boolean defaults to False, a False value is
        ''' written only when alternatieveBronFieldSpecified is True.
        ''' </summary>
        Private alternatieveBronField As Boolean
        
        ''' <summary>
        ''' Presence switch for AlternatieveBron. Leaving it False omits the element, which is
        ''' different from sending an explicit false.
        ''' </summary>
        Private alternatieveBronFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing store for MaximumKwaliteitsfactor. With its Specified flag off, even a
        ''' meaningful value such as 3 is not sent.
        ''' </summary>
        Private maximumKwaliteitsfactorField As Integer
        
        ''' <summary>
        ''' Presence switch for MaximumKwaliteitsfactor. With the flag on and the value still 0, the
        ''' element is written with 0.
        ''' </summary>
        Private maximumKwaliteitsfactorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Points to a type in the commontypes namespace, so this element's content is qualified
        ''' differently from its siblings.
        ''' </summary>
        Private vGSOptiesleutelField As VGSOptiesleutelExtended
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property RDCNummer() As String
            Get
                ' The XmlInclude attributes on VoertuigscanQuery let this base type stand for an
                ' MSI or FSI query; the serializer tags such instances with their derived type.
                Return Me.rDCNummerField
            End Get
            Set
                Me.rDCNummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set
                Me.kentekenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Meldcode() As String
            Get
                Return Me.meldcodeField
            End Get
            Set
                Me.meldcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Chassisnummer() As String
            Get
                Return Me.chassisnummerField
            End Get
            Set
                Me.chassisnummerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AlternatieveBron() As Boolean
            Get
                Return Me.alternatieveBronField
            End Get
            Set
                ' Assigning True here is not enough to send it; AlternatieveBronSpecified must
                ' also be True.
                Me.alternatieveBronField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AlternatieveBronSpecified() As Boolean
            Get
                Return Me.alternatieveBronFieldSpecified
            End Get
            Set
                ' On deserialization the serializer sets this True only when the incoming query
                ' contained AlternatieveBron.
                Me.alternatieveBronFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MaximumKwaliteitsfactor() As Integer
            Get
                Return Me.maximumKwaliteitsfactorField
            End Get
            Set
                ' The value is kept even when the Specified flag is off, but it is not serialized.
                Me.maximumKwaliteitsfactorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MaximumKwaliteitsfactorSpecified() As Boolean
            Get
                Return Me.maximumKwaliteitsfactorFieldSpecified
            End Get
            Set
                ' Clearing this flag suppresses the element without resetting the stored integer.
                Me.maximumKwaliteitsfactorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VGSOptiesleutel() As VGSOptiesleutelExtended
            Get
                ' Nothing here leaves the VGSOptiesleutel element out of the query.
                Return Me.vGSOptiesleutelField
            End Get
            Set
                Me.vGSOptiesleutelField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigscanQueryMSI
        Inherits VoertuigscanQuery
        
        ''' <summary>
        ''' The type is fixed to GegevensblokkenMSI, so an MSI query can only carry MSI blocks and
        ''' the FSI-only blocks cannot be attached to it.
        ''' </summary>
        Private gegevensField As GegevensblokkenMSI
        
        '''<remarks/>
        Public Property Gegevens() As GegevensblokkenMSI
            Get
                Return Me.gegevensField
            End Get
            Set
                ' All block selection for an MSI query goes through this one object; replacing it
                ' discards every block set on the previous instance.
                Me.gegevensField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class VoertuigscanQueryFSI
        Inherits VoertuigscanQuery
        
        ''' <summary>
        ''' The FSI counterpart, typed to GegevensblokkenFSI, so the extra FSI blocks are reachable
        ''' only through an FSI query.
        ''' </summary>
        Private gegevensField As GegevensblokkenFSI
        
        '''<remarks/>
        Public Property Gegevens() As GegevensblokkenFSI
            Get
                Return Me.gegevensField
            End Get
            Set
                ' Assigning Nothing removes the whole Gegevens element from the FSI query.
                Me.gegevensField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class opvragenVoertuigscan
        
        ''' <summary>
        ''' Referentie is an XML attribute on the request root, and both request variants inherit
        ''' it.
        ''' </summary>
        Private referentieField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Referentie() As String
            Get
                ' A Nothing reference leaves the attribute out of the request.
                Return Me.referentieField
            End Get
            Set
                Me.referentieField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class opvragenVoertuigscanFSI
        Inherits opvragenVoertuigscan
        
        ''' <summary>
        ''' AnonymousType marks this class as the inline element type of the FSI request, so it has
        ''' no named schema type of its own. The query it holds must be the FSI variant.
        ''' </summary>
        Private voertuigscanQueryField As VoertuigscanQueryFSI
        
        '''<remarks/>
        Public Property VoertuigscanQuery() As VoertuigscanQueryFSI
            Get
                Return Me.voertuigscanQueryField
            End Get
            Set
                ' The request has no other members apart from Referentie, so this query is the
                ' whole body of the call.
                Me.voertuigscanQueryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class opvragenVoertuigscanFSIAntw
        Inherits opvragenVoertuigscanAntw
        
        ''' <summary>
        ''' The answer repeats the query as an FSI-typed object next to the result, so a caller can
        ''' match results to the identifiers that were sent.
        ''' </summary>
        Private voertuigscanQueryField As VoertuigscanQueryFSI
        
        ''' <summary>
        ''' Holds the FSI result. It stays Nothing if the answer XML has no Voertuigscan element.
        ''' </summary>
        Private voertuigscanField As VoertuigscanFSI
        
        '''<remarks/>
        Public Property VoertuigscanQuery() As VoertuigscanQueryFSI
            Get
                Return Me.voertuigscanQueryField
            End Get
            Set
                Me.voertuigscanQueryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Voertuigscan() As VoertuigscanFSI
            Get
                ' Check this for Nothing before use, since the answer may carry only the echoed
                ' query.
                Return Me.voertuigscanField
            End Get
            Set
                Me.voertuigscanField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class opvragenVoertuigscanMSI
        Inherits opvragenVoertuigscan
        
        ''' <summary>
        ''' MSI counterpart of the FSI request body. It accepts only a VoertuigscanQueryMSI, which
        ''' in turn only holds MSI blocks.
        ''' </summary>
        Private voertuigscanQueryField As VoertuigscanQueryMSI
        
        '''<remarks/>
        Public Property VoertuigscanQuery() As VoertuigscanQueryMSI
            Get
                Return Me.voertuigscanQueryField
            End Get
            Set
                Me.voertuigscanQueryField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://nsp.rdc.nl/RDC/voertuigscan")>  _
    Partial Public Class opvragenVoertuigscanMSIAntw
        Inherits opvragenVoertuigscanAntw
        
        ''' <summary>
        ''' The echoed query in an MSI answer, typed to the MSI query class.
        ''' </summary>
        Private voertuigscanQueryField As VoertuigscanQueryMSI
        
        ''' <summary>
        ''' Holds the MSI result, with the same Nothing-when-absent behavior as the FSI answer.
        ''' </summary>
        Private voertuigscanField As VoertuigscanMSI
        
        '''<remarks/>
        Public Property VoertuigscanQuery() As VoertuigscanQueryMSI
            Get
                Return Me.voertuigscanQueryField
            End Get
            Set
                Me.voertuigscanQueryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Voertuigscan() As VoertuigscanMSI
            Get
                ' Returns the deserialized result object directly, with no copy made.
                Return Me.voertuigscanField
            End Get
            Set
                Me.voertuigscanField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class opvragenVoertuigscanFSICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values handed back by the asynchronous call; index 0 is the answer object that
        ''' Result reads.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts construction to this assembly. The error, cancel flag and caller state
        ''' go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class must receive the exception and cancel flag, because Result depends on
            ' them through RaiseExceptionIfNecessary.
            MyBase.New(exception, cancelled, userState)
            ' The array is stored as given, without a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As opvragenVoertuigscanFSIAntw
            Get
                ' Throws before touching the array: if the call failed, Error comes back wrapped
                ' in a TargetInvocationException, and if it was cancelled, an
                ' InvalidOperationException is thrown. A handler should check Error and Cancelled
                ' first.
                Me.RaiseExceptionIfNecessary
                ' The cast expects the first element to be an FSI answer; any other type throws an
                ' InvalidCastException here.
                Return CType(Me.results(0),opvragenVoertuigscanFSIAntw)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class opvragenVoertuigscanMSICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same storage as the FSI event arguments, with index 0 expected to hold the MSI answer.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Mirrors the FSI constructor; only code in this assembly creates these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As opvragenVoertuigscanMSIAntw
            Get
                ' Reading Result after a failed or cancelled call throws instead of returning a
                ' value, exactly as in the FSI variant.
                Me.RaiseExceptionIfNecessary
                ' The cast succeeds only when the first element is an opvragenVoertuigscanMSIAntw.
                Return CType(Me.results(0),opvragenVoertuigscanMSIAntw)
            End Get
        End Property
    End Class
    
End Namespace
