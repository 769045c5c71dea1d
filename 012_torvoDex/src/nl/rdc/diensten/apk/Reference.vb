' Data classes that the .NET XmlSerializer maps to and from XML in the urn:apkserver namespace,
' for messages exchanged with a SOAP service. One group of classes nests an AlgemeneGegevens block
' beside its own string fields. The wrappers RV_Aanvraag, Overzicht_keuringen,
' Raadplegen_roetgegevens and Aanvraag_ng_steekproef each hold exactly one object from that group.
' The other group nests AlgemeneGegevensAntwoord and MeldingtextAntwoord, and some of those
' classes add lists typed as subclasses of Array, whose items reach the caller only as raw
' XmlElement nodes. Every property is a plain field accessor with no checks, so values pass
' through unchanged and unset references stay Nothing.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.apk
    
    ''' <summary>
    ''' Outermost object for this exchange: it carries only a RAADPLEGENVOERTUIGGEGEVENS instance,
    ''' so a caller builds and fills that inner object and assigns it here before serializing the
    ''' whole graph. The attributes mark the class as generated, allow binary serialization, make
    ''' the debugger step over its accessors and keep it hidden from COM. They also place its XML
    ''' type in urn:apkserver, the namespace used by every class in this file except Array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class RV_Aanvraag
        
        ''' <summary>
        ''' Holds the nested object. While it is Nothing, XmlSerializer writes no element for it, so
        ''' the wrapper serializes as an empty shell. The property shares its name with its type,
        ''' and the XML element takes the property name by default.
        ''' </summary>
        Private rAADPLEGENVOERTUIGGEGEVENSField As RAADPLEGENVOERTUIGGEGEVENS
        
        '''<remarks/>
        Public Property RAADPLEGENVOERTUIGGEGEVENS() As RAADPLEGENVOERTUIGGEGEVENS
            Get
                ' Returns the stored reference, which is Nothing until a caller or the
                ' deserializer assigns it.
                Return Me.rAADPLEGENVOERTUIGGEGEVENSField
            End Get
            Set
                ' Keeps the reference rather than a copy, so edits made to the assigned object
                ' afterwards still appear when this wrapper is serialized.
                Me.rAADPLEGENVOERTUIGGEGEVENSField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class RAADPLEGENVOERTUIGGEGEVENS
        
        ''' <summary>
        ''' Shared block of type AlgemeneGegevens, also used by OVERZICHTKEURINGEN,
        ''' RAADPLEGENROETGEGEVENS and AANVRAAGNIETGEZIENESTEEKPROEF. Because nothing here copies
        ''' it, one instance can be assigned to several of these objects, and a change to it shows
        ''' up in all of them.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' Free-form string with no length or format check, so whatever text is assigned reaches
        ''' the XML as given. Any normalising of spacing or case has to happen before assignment.
        ''' </summary>
        Private kENTEKENField As String
        
        ''' <summary>
        ''' Plain string that is serialized as set. It is Nothing by default, in which case the
        ''' element is left out of the XML instead of being written empty.
        ''' </summary>
        Private mELDCODEField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                ' Returns Nothing if the block was never assigned. Reading RDCNUMMER through it
                ' without a check then fails with a null reference.
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AlgemeneGegevens
        
        ''' <summary>
        ''' Also present in AlgemeneGegevensAntwoord, which repeats RDCNUMMER and REFERENTIE but
        ''' neither WACHTWOORD field. Those two fields are the only overlap between the outgoing and
        ''' returned blocks.
        ''' </summary>
        Private rDCNUMMERField As String
        
        ''' <summary>
        ''' Stored and written exactly like every other string here. The class applies no masking,
        ''' hashing or clearing, so the value set is what appears in the serialized XML and in any
        ''' binary-serialized copy.
        ''' </summary>
        Private wACHTWOORD1Field As String
        
        ''' <summary>
        ''' Same handling as WACHTWOORD1: an independent string with no link to it. A caller that
        ''' fills only one of the two leaves the other as Nothing, and that element is then omitted.
        ''' </summary>
        Private wACHTWOORD2Field As String
        
        ''' <summary>
        ''' Carried unchanged into the XML. The returned block has a field of the same name, which
        ''' holds whatever the reply contains; nothing here compares the two values.
        ''' </summary>
        Private rEFERENTIEField As String
        
        '''<remarks/>
        Public Property RDCNUMMER() As String
            Get
                Return Me.rDCNUMMERField
            End Get
            Set
                Me.rDCNUMMERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WACHTWOORD1() As String
            Get
                Return Me.wACHTWOORD1Field
            End Get
            Set
                Me.wACHTWOORD1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WACHTWOORD2() As String
            Get
                Return Me.wACHTWOORD2Field
            End Get
            Set
                Me.wACHTWOORD2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REFERENTIE() As String
            Get
                Return Me.rEFERENTIEField
            End Get
            Set
                Me.rEFERENTIEField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OVERZICHTKEURINGENANTWOORD
        
        ''' <summary>
        ''' Reply-side block holding only RDCNUMMER and REFERENTIE. It is Nothing if the incoming
        ''' XML lacks the element, so check it before reading either field.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' The message text sits one level deeper, in MELDING.MELDINGTEXT. A missing MELDING
        ''' element leaves this reference Nothing, so both levels need a check before the text is
        ''' read.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord
        
        ''' <summary>
        ''' Typed as OverzichtKeuringenArray, which declares no members of its own. Its entries are
        ''' available only as XmlElement nodes in the inherited Any property, and each caller must
        ''' read their child elements and values by hand.
        ''' </summary>
        Private oVERZICHTField As OverzichtKeuringenArray
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                ' Returns Nothing when the reply had no such element; the deserializer never
                ' creates an empty placeholder for it.
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OVERZICHT() As OverzichtKeuringenArray
            Get
                Return Me.oVERZICHTField
            End Get
            Set
                Me.oVERZICHTField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' Same element name and type as in AlgemeneGegevens, so the reply value deserializes into
        ''' this separate class. The caller compares the two objects if a match matters.
        ''' </summary>
        Private rDCNUMMERField As String
        
        ''' <summary>
        ''' Reply copy of REFERENTIE, kept as an uninterpreted string. It is Nothing when the
        ''' element is absent.
        ''' </summary>
        Private rEFERENTIEField As String
        
        '''<remarks/>
        Public Property RDCNUMMER() As String
            Get
                Return Me.rDCNUMMERField
            End Get
            Set
                Me.rDCNUMMERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REFERENTIE() As String
            Get
                Return Me.rEFERENTIEField
            End Get
            Set
                Me.rEFERENTIEField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class MeldingtextAntwoord
        
        ''' <summary>
        ''' Single string holding the reply's message text. It is Nothing if the element is missing
        ''' and an empty string if the element is present but empty.
        ''' </summary>
        Private mELDINGTEXTField As String
        
        '''<remarks/>
        Public Property MELDINGTEXT() As String
            Get
                Return Me.mELDINGTEXTField
            End Get
            Set
                Me.mELDINGTEXTField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OverzichtKeuringenArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.xmlsoap.org/soap/encoding/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OverzichtKeuringenArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MotorGegevensArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AdresGegevensArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AdviescodeArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BrandstofArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CusumStandArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EinddatumSoorterkenningArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BlokkadedatumsoorterkenningArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(HerorientatiedatumSoorterkenningArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReparatiecodeArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AfkeurcodeArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AfkeuraantalArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReparatieaantalArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(KwaliteitsKlasseArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StatusErkenningArray)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SoortErkenningArray)),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class Array
        
        ''' <summary>
        ''' Within this namespace, Array means this class and not System.Array, so the subclasses
        ''' are not .NET arrays and cannot be indexed or enumerated directly. The class declares no
        ''' other element members, so XmlAnyElement gathers every child element into this field in
        ''' document order, and items are read only from here. Array is typed in the SOAP encoding
        ''' namespace and names every subclass declared in this file through XmlInclude, so a
        ''' serializer working from Array can recognise them.
        ''' </summary>
        Private anyField() As System.Xml.XmlElement
        
        ''' <summary>
        ''' Raw text of the namespace-qualified arrayType attribute. Nothing here parses an item
        ''' type or length out of it, so a caller that needs the item count gets it from the length
        ''' of Any instead.
        ''' </summary>
        Private arrayTypeField As String
        
        ''' <summary>
        ''' Offset attribute kept as text, not as a number. It is written only when offsetSpecified
        ''' is True, and a caller that wants a numeric offset must parse it, which can fail.
        ''' </summary>
        Private offsetField As String
        
        ''' <summary>
        ''' Defaults to False, so the offset attribute is left out of the XML unless a caller sets
        ''' offsetSpecified to True, even when offset holds a value. When reading, XmlSerializer
        ''' sets this flag only if the attribute was present.
        ''' </summary>
        Private offsetFieldSpecified As Boolean
        
        ''' <summary>
        ''' Mapped to the xsd:ID data type. Together with href it lets one element refer to another,
        ''' but this class resolves no such references, so a referring element keeps only its href
        ''' string.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' Mapped to xsd:anyURI and stored as a plain string. Nothing here follows it to the
        ''' element that carries the matching id.
        ''' </summary>
        Private hrefField As String
        
        ''' <summary>
        ''' Collects every attribute that is not bound to arrayType, offset, id or href. Those
        ''' attributes are kept on read and written back on output, instead of being lost.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAnyElementAttribute()>  _
        Public Property Any() As System.Xml.XmlElement()
            Get
                ' Returns the node array itself, not a copy, so changes made to its elements alter
                ' what is later serialized.
                Return Me.anyField
            End Get
            Set
                Me.anyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Qualified)>  _
        Public Property arrayType() As String
            Get
                Return Me.arrayTypeField
            End Get
            Set
                Me.arrayTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Qualified)>  _
        Public Property offset() As String
            Get
                Return Me.offsetField
            End Get
            Set
                Me.offsetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property offsetSpecified() As Boolean
            Get
                ' Not serialized, because XmlIgnore is set. It only gates whether offset is
                ' written or was read.
                Return Me.offsetFieldSpecified
            End Get
            Set
                Me.offsetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="anyURI")>  _
        Public Property href() As String
            Get
                Return Me.hrefField
            End Get
            Set
                Me.hrefField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class MotorGegevensArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AdresGegevensArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class HerorientatiedatumSoorterkenningArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class BlokkadedatumsoorterkenningArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class EinddatumSoorterkenningArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class CusumStandArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class KwaliteitsKlasseArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class StatusErkenningArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class SoortErkenningArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AfkeuraantalArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AfkeurcodeArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class ReparatieaantalArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class ReparatiecodeArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AdviescodeArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class BrandstofArray
        Inherits Array
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class OVERZICHTKEURINGEN
        
        ''' <summary>
        ''' Nested AlgemeneGegevens block, the same type used by the other outgoing classes. Nothing
        ''' here ensures it is set before serialization.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' Starts as "0000" and not Nothing, and the class has no DefaultValue attribute, so
        ''' TIJDMELDING is always written unless a caller sets it to Nothing. When this class is
        ''' deserialized from XML without the element, the constructor value "0000" remains.
        ''' </summary>
        Private tIJDMELDINGField As String = "0000"
        
        ''' <summary>
        ''' Unlike TIJDMELDING this field has no initial value, so the element is omitted until a
        ''' caller sets it. The two fields therefore behave differently when left alone.
        ''' </summary>
        Private dATUMMELDINGField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TIJDMELDING() As String
            Get
                ' Returns "0000" on a fresh instance, never Nothing, unless Nothing was assigned
                ' explicitly.
                Return Me.tIJDMELDINGField
            End Get
            Set
                Me.tIJDMELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DATUMMELDING() As String
            Get
                Return Me.dATUMMELDINGField
            End Get
            Set
                Me.dATUMMELDINGField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class Overzicht_keuringen
        
        ''' <summary>
        ''' Sole member of this wrapper. The inner object must be assigned before serialization, or
        ''' the wrapper is written with no child element.
        ''' </summary>
        Private oVERZICHTKEURINGENField As OVERZICHTKEURINGEN
        
        '''<remarks/>
        Public Property OVERZICHTKEURINGEN() As OVERZICHTKEURINGEN
            Get
                Return Me.oVERZICHTKEURINGENField
            End Get
            Set
                Me.oVERZICHTKEURINGENField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class RAADPLEGENROETGEGEVENSANTWOORD
        
        ''' <summary>
        ''' Reply-side block with RDCNUMMER and REFERENTIE only. It is Nothing if the element is
        ''' missing from the reply.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' Nested message object, read as MELDING.MELDINGTEXT. Check both levels for Nothing.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord
        
        ''' <summary>
        ''' Reply copy of KENTEKEN as a separate string. Nothing here checks it against the value
        ''' that was sent.
        ''' </summary>
        Private kENTEKENField As String
        
        ''' <summary>
        ''' Same name as the field in RAADPLEGENROETGEGEVENS. Both are strings, so any ordering or
        ''' arithmetic on them needs an explicit parse by the caller.
        ''' </summary>
        Private vOLGNUMMERLAATSTEMOTORField As String
        
        ''' <summary>
        ''' Plain string with no interpretation here. The same field appears in
        ''' AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD and BEVESTIGINGSTEEKPROEFANTWOORD.
        ''' </summary>
        Private tRANSACTIECODERDWField As String
        
        ''' <summary>
        ''' List typed as MotorGegevensArray. Entries arrive as raw XmlElement nodes in its Any
        ''' property, and this reference is Nothing when the reply has no such element.
        ''' </summary>
        Private mOTORGEGEVENSField As MotorGegevensArray
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VOLGNUMMERLAATSTEMOTOR() As String
            Get
                Return Me.vOLGNUMMERLAATSTEMOTORField
            End Get
            Set
                Me.vOLGNUMMERLAATSTEMOTORField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MOTORGEGEVENS() As MotorGegevensArray
            Get
                Return Me.mOTORGEGEVENSField
            End Get
            Set
                Me.mOTORGEGEVENSField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class RAADPLEGENROETGEGEVENS
        
        ''' <summary>
        ''' Nested AlgemeneGegevens block. It can be the same instance that is assigned to other
        ''' outgoing objects, since the property stores the reference.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' Free-form string, written as assigned without validation.
        ''' </summary>
        Private kENTEKENField As String
        
        ''' <summary>
        ''' Plain string, omitted from the XML while Nothing.
        ''' </summary>
        Private mELDCODEField As String
        
        ''' <summary>
        ''' Initialised to a single space rather than Nothing, so the element is always written
        ''' unless a caller assigns Nothing. When this class is deserialized from XML without the
        ''' element, the space remains.
        ''' </summary>
        Private vOLGNUMMERLAATSTEMOTORField As String = " "
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VOLGNUMMERLAATSTEMOTOR() As String
            Get
                ' Returns the single-space default on a fresh instance, so a test for Nothing does
                ' not show whether a caller ever set it.
                Return Me.vOLGNUMMERLAATSTEMOTORField
            End Get
            Set
                Me.vOLGNUMMERLAATSTEMOTORField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class Raadplegen_roetgegevens
        
        ''' <summary>
        ''' Sole member of the wrapper; it stays Nothing until assigned, and the wrapper is written
        ''' empty in that case.
        ''' </summary>
        Private rAADPLEGENROETGEGEVENSField As RAADPLEGENROETGEGEVENS
        
        '''<remarks/>
        Public Property RAADPLEGENROETGEGEVENS() As RAADPLEGENROETGEGEVENS
            Get
                Return Me.rAADPLEGENROETGEGEVENSField
            End Get
            Set
                Me.rAADPLEGENROETGEGEVENSField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD
        
        ''' <summary>
        ''' Reply-side block with RDCNUMMER and REFERENTIE. It is Nothing when absent.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' Nested message object, read as MELDING.MELDINGTEXT after checking both levels.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord
        
        ''' <summary>
        ''' Reply copy of KENTEKEN, kept as returned.
        ''' </summary>
        Private kENTEKENField As String
        
        ''' <summary>
        ''' Same name as the field in AANVRAAGNIETGEZIENESTEEKPROEF. Here it is a separate string
        ''' filled from the reply, not linked to the value that was sent.
        ''' </summary>
        Private pASNUMMERKEURMEESTERField As String
        
        ''' <summary>
        ''' Plain string, Nothing when the element is missing.
        ''' </summary>
        Private mELDCODEField As String
        
        ''' <summary>
        ''' Kept as text, so leading zeros and non-digit content are preserved. Any arithmetic needs
        ''' an explicit parse that can fail on empty or Nothing values.
        ''' </summary>
        Private kILOMETERSTANDField As String
        
        ''' <summary>
        ''' Date kept as an unparsed string with no default. It differs from
        ''' OVERZICHTKEURINGEN.DATUMMELDING only in which class owns it.
        ''' </summary>
        Private dATUMMELDINGField As String
        
        ''' <summary>
        ''' Unlike OVERZICHTKEURINGEN.TIJDMELDING, this field has no "0000" default. It is Nothing
        ''' when the reply omits it.
        ''' </summary>
        Private tIJDMELDINGField As String
        
        ''' <summary>
        ''' Uninterpreted string, Nothing when absent.
        ''' </summary>
        Private tRANSACTIECODERDWField As String
        
        ''' <summary>
        ''' Date kept as text. Comparing two such values as strings orders them by characters, not
        ''' by calendar date.
        ''' </summary>
        Private vERVALDATUMKEURINGField As String
        
        ''' <summary>
        ''' Plain string with no mapping here to any set of allowed values.
        ''' </summary>
        Private sOORTERKENNINGField As String
        
        ''' <summary>
        ''' List typed as AdviescodeArray, with its entries available only as XmlElement nodes in
        ''' Any. It is Nothing when the reply has no such element.
        ''' </summary>
        Private aDVIESCODEField As AdviescodeArray
        
        ''' <summary>
        ''' List typed as ReparatiecodeArray. Nothing here pairs its n-th entry with the n-th entry
        ''' of REPARATIEAANTAL, so any pairing is left to the caller, and the two lengths can
        ''' differ.
        ''' </summary>
        Private rEPARATIECODEField As ReparatiecodeArray
        
        ''' <summary>
        ''' Count list typed as ReparatieaantalArray. Its entries are raw XmlElement nodes whose
        ''' text must be parsed to obtain numbers.
        ''' </summary>
        Private rEPARATIEAANTALField As ReparatieaantalArray
        
        ''' <summary>
        ''' Count list typed as AfkeuraantalArray. Like REPARATIEAANTAL, it is separate from its
        ''' code list, AFKEURCODE.
        ''' </summary>
        Private aFKEURAANTALField As AfkeuraantalArray
        
        ''' <summary>
        ''' List typed as AfkeurcodeArray. It is read independently of AFKEURAANTAL, so matching the
        ''' two lists by position is the caller's task.
        ''' </summary>
        Private aFKEURCODEField As AfkeurcodeArray
        
        ''' <summary>
        ''' Plain string, Nothing when the reply omits it.
        ''' </summary>
        Private sTEEKPROEFField As String
        
        ''' <summary>
        ''' Kept as text, with no parsing into a date or time here.
        ''' </summary>
        Private eINDEQUARANTAINETIJDField As String
        
        ''' <summary>
        ''' Plain string, Nothing when absent.
        ''' </summary>
        Private kORTEMELDINGRDWField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PASNUMMERKEURMEESTER() As String
            Get
                Return Me.pASNUMMERKEURMEESTERField
            End Get
            Set
                Me.pASNUMMERKEURMEESTERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KILOMETERSTAND() As String
            Get
                Return Me.kILOMETERSTANDField
            End Get
            Set
                Me.kILOMETERSTANDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DATUMMELDING() As String
            Get
                Return Me.dATUMMELDINGField
            End Get
            Set
                Me.dATUMMELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TIJDMELDING() As String
            Get
                Return Me.tIJDMELDINGField
            End Get
            Set
                Me.tIJDMELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VERVALDATUMKEURING() As String
            Get
                Return Me.vERVALDATUMKEURINGField
            End Get
            Set
                Me.vERVALDATUMKEURINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SOORTERKENNING() As String
            Get
                Return Me.sOORTERKENNINGField
            End Get
            Set
                Me.sOORTERKENNINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ADVIESCODE() As AdviescodeArray
            Get
                Return Me.aDVIESCODEField
            End Get
            Set
                Me.aDVIESCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REPARATIECODE() As ReparatiecodeArray
            Get
                Return Me.rEPARATIECODEField
            End Get
            Set
                Me.rEPARATIECODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REPARATIEAANTAL() As ReparatieaantalArray
            Get
                Return Me.rEPARATIEAANTALField
            End Get
            Set
                Me.rEPARATIEAANTALField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AFKEURAANTAL() As AfkeuraantalArray
            Get
                Return Me.aFKEURAANTALField
            End Get
            Set
                Me.aFKEURAANTALField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AFKEURCODE() As AfkeurcodeArray
            Get
                Return Me.aFKEURCODEField
            End Get
            Set
                Me.aFKEURCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property STEEKPROEF() As String
            Get
                Return Me.sTEEKPROEFField
            End Get
            Set
                Me.sTEEKPROEFField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EINDEQUARANTAINETIJD() As String
            Get
                Return Me.eINDEQUARANTAINETIJDField
            End Get
            Set
                Me.eINDEQUARANTAINETIJDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KORTEMELDINGRDW() As String
            Get
                Return Me.kORTEMELDINGRDWField
            End Get
            Set
                Me.kORTEMELDINGRDWField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AANVRAAGNIETGEZIENESTEEKPROEF
        
        ''' <summary>
        ''' Nested AlgemeneGegevens block, the same type as in the other outgoing classes, stored by
        ''' reference.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' Plain string. The reply class AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD has a field of the
        ''' same name, but no link between the two exists here.
        ''' </summary>
        Private pASNUMMERKEURMEESTERField As String
        
        ''' <summary>
        ''' Stored and serialized as a plain string, the same way the WACHTWOORD fields are, with no
        ''' masking or clearing by this class.
        ''' </summary>
        Private pINCODEKEURMEESTERField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PASNUMMERKEURMEESTER() As String
            Get
                Return Me.pASNUMMERKEURMEESTERField
            End Get
            Set
                Me.pASNUMMERKEURMEESTERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PINCODEKEURMEESTER() As String
            Get
                Return Me.pINCODEKEURMEESTERField
            End Get
            Set
                Me.pINCODEKEURMEESTERField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class Aanvraag_ng_steekproef
        
        ''' <summary>
        ''' Sole member of this wrapper; it must be assigned before serialization, or no child
        ''' element is written.
        ''' </summary>
        Private aANVRAAGNIETGEZIENESTEEKPROEFField As AANVRAAGNIETGEZIENESTEEKPROEF
        
        '''<remarks/>
        Public Property AANVRAAGNIETGEZIENESTEEKPROEF() As AANVRAAGNIETGEZIENESTEEKPROEF
            Get
                Return Me.aANVRAAGNIETGEZIENESTEEKPROEFField
            End Get
            Set
                Me.aANVRAAGNIETGEZIENESTEEKPROEFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class BEVESTIGINGSTEEKPROEFANTWOORD
        
        ''' <summary>
        ''' Reply-side block with RDCNUMMER and REFERENTIE, Nothing when absent. Unlike the other
        ''' reply classes with lists, this class has only scalar fields besides its two nested
        ''' objects.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' Nested message object, read as MELDING.MELDINGTEXT after checking both levels for
        ''' Nothing.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord
        
        ''' <summary>
        ''' Reply copy of KENTEKEN, a separate string from any value sent.
        ''' </summary>
        Private kENTEKENField As String
        
        ''' <summary>
        ''' Plain string, Nothing when the element is missing.
        ''' </summary>
        Private mELDCODEField As String
        
        ''' <summary>
        ''' Uninterpreted string, also present in the other two reply classes that carry
        ''' TRANSACTIECODERDW.
        ''' </summary>
        Private tRANSACTIECODERDWField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property
    End Class
    
End Namespace
