Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Message wrappers and EventArgs of the RDC APK service (ACCAPKv1) that Reference.vb lacks.
Namespace nl.rdc.diensten.apk

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class Melden_Apk
        
        ''' <summary>
        ''' Holds SOAP message shapes mapped by XmlSerializer to types in the urn:apkserver
        ''' namespace, plus AsyncCompletedEventArgs subclasses that hand typed replies to callers
        ''' once an asynchronous call ends. Every class whose name ends in ANTWOORD carries an
        ''' AlgemeneGegevensAntwoord, a MeldingtextAntwoord and a KORTEMELDINGRDW string. Each other
        ''' message class except Melden_Apk carries an AlgemeneGegevens header, and Melden_Apk
        ''' reaches one through its nested MELDENAPK. No member validates, trims or converts
        ''' anything: setters store, getters return, and the serializer turns each public read/write
        ''' property into an element.
        ''' </summary>
        Private mELDENAPKField As MELDENAPK
        
        ''' <summary>
        ''' Melden_Apk adds nothing beyond this one property, so the whole payload sits one level
        ''' down in MELDENAPK. If the property is left Nothing, XmlSerializer writes no MELDENAPK
        ''' element and the message goes out without any content.
        ''' </summary>
        Public Property MELDENAPK() As MELDENAPK
            Get
                ' Returns the stored reference itself, so changes made through the returned object
                ' also show up in this wrapper.
                Return Me.mELDENAPKField
            End Get
            Set
                ' Stores the reference without copying it, so the caller and this wrapper share
                ' the same MELDENAPK object afterwards.
                Me.mELDENAPKField = value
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
    Public Class MELDENAPK
        
        ''' <summary>
        ''' The AlgemeneGegevens header travels inside MELDENAPK rather than on Melden_Apk itself.
        ''' Any code that fills headers generically must therefore go one level deeper for this
        ''' message than for Raadplegen_Apk or Wijzigen_Pin.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' This field is an Integer here, while Wijzigen_adr_Keurmeester, Wijzigen_Pin and
        ''' MELDENAPKANTWOORD declare PASNUMMERKEURMEESTER as String. Copying the value between
        ''' these classes needs an explicit conversion. Because Option Strict is Off, an implicit
        ''' one would compile silently and fail only at run time on non-numeric text.
        ''' </summary>
        Private pASNUMMERKEURMEESTERField As Integer
        
        ''' <summary>
        ''' Kept as a plain String and passed through unchanged. Nothing in the class hides it from
        ''' the XML output or from binary serialization under the Serializable attribute.
        ''' </summary>
        Private pINCODEKEURMEESTERField As String
        
        ''' <summary>
        ''' When this String is Nothing, XmlSerializer leaves the KENTEKEN element out instead of
        ''' writing an empty one.
        ''' </summary>
        Private kENTEKENField As String
        
        ''' <summary>
        ''' MELDCODE is a String here and on every other class in this namespace that declares it,
        ''' so a value can be copied between them without any conversion.
        ''' </summary>
        Private mELDCODEField As String
        
        ''' <summary>
        ''' Declared as BevestigingMelding; whatever that type serializes to goes under the
        ''' BEVESTIGINGMELDING element name.
        ''' </summary>
        Private bEVESTIGINGMELDINGField As BevestigingMelding
        
        ''' <summary>
        ''' KILOMETERSTAND is text, not a number, in both MELDENAPK and MELDENAPKANTWOORD. No range
        ''' or digit check happens here, so whatever string is set is what the serializer writes.
        ''' </summary>
        Private kILOMETERSTANDField As String
        
        ''' <summary>
        ''' Declared as LichtZwaar, but exposed on the wire under the longer property name
        ''' LICHTZWAARINDICATIE.
        ''' </summary>
        Private lICHTZWAARINDICATIEField As LichtZwaar
        
        ''' <summary>
        ''' The ADVIESCODE slots are numbered 1 to 5 and typed String, unlike the Integer slots
        ''' numbered 1 to 12 below. A null slot is left out of the XML, while an unset Integer slot
        ''' is not.
        ''' </summary>
        Private aDVIESCODE1Field As String
        
        Private aDVIESCODE2Field As String
        
        Private aDVIESCODE3Field As String
        
        Private aDVIESCODE4Field As String
        
        Private aDVIESCODE5Field As String
        
        ''' <summary>
        ''' Each of the AFKEURAANTAL, AFKEURCODE, REPARATIEAANTAL and REPARATIECODE groups has
        ''' exactly twelve Integer slots, numbered 1 to 12. A thirteenth entry has nowhere to go:
        ''' adding one means a new field, a new property and a matching schema change.
        ''' </summary>
        Private aFKEURAANTAL1Field As Integer
        
        Private aFKEURAANTAL2Field As Integer
        
        Private aFKEURAANTAL3Field As Integer
        
        Private aFKEURAANTAL4Field As Integer
        
        Private aFKEURAANTAL5Field As Integer
        
        Private aFKEURAANTAL6Field As Integer
        
        Private aFKEURAANTAL7Field As Integer
        
        Private aFKEURAANTAL8Field As Integer
        
        Private aFKEURAANTAL9Field As Integer
        
        Private aFKEURAANTAL10Field As Integer
        
        Private aFKEURAANTAL11Field As Integer
        
        Private aFKEURAANTAL12Field As Integer
        
        ''' <summary>
        ''' An unset Integer slot holds 0, and XmlSerializer always writes value-type properties
        ''' that have no matching Specified flag. If only AFKEURCODE1 = 5 and AFKEURAANTAL1 = 2 are
        ''' filled, the XML still carries AFKEURCODE2 to AFKEURCODE12 and AFKEURAANTAL2 to
        ''' AFKEURAANTAL12, each with the value 0.
        ''' </summary>
        Private aFKEURCODE1Field As Integer
        
        Private aFKEURCODE2Field As Integer
        
        Private aFKEURCODE3Field As Integer
        
        Private aFKEURCODE4Field As Integer
        
        Private aFKEURCODE5Field As Integer
        
        Private aFKEURCODE6Field As Integer
        
        Private aFKEURCODE7Field As Integer
        
        Private aFKEURCODE8Field As Integer
        
        Private aFKEURCODE9Field As Integer
        
        Private aFKEURCODE10Field As Integer
        
        Private aFKEURCODE11Field As Integer
        
        Private aFKEURCODE12Field As Integer
        
        ''' <summary>
        ''' The REPARATIEAANTAL slots follow the same numbering as the other Integer groups. A
        ''' receiver cannot tell a slot that was deliberately set to 0 from one that was never
        ''' touched.
        ''' </summary>
        Private rEPARATIEAANTAL1Field As Integer
        
        Private rEPARATIEAANTAL2Field As Integer
        
        Private rEPARATIEAANTAL3Field As Integer
        
        Private rEPARATIEAANTAL4Field As Integer
        
        Private rEPARATIEAANTAL5Field As Integer
        
        Private rEPARATIEAANTAL6Field As Integer
        
        Private rEPARATIEAANTAL7Field As Integer
        
        Private rEPARATIEAANTAL8Field As Integer
        
        Private rEPARATIEAANTAL9Field As Integer
        
        Private rEPARATIEAANTAL10Field As Integer
        
        Private rEPARATIEAANTAL11Field As Integer
        
        Private rEPARATIEAANTAL12Field As Integer
        
        ''' <summary>
        ''' REPARATIECODE1 to REPARATIECODE12 are the last members declared. In MELDENAPKANTWOORD,
        ''' REPARATIECODE comes back as one property of type ReparatiecodeArray instead of twelve
        ''' numbered properties.
        ''' </summary>
        Private rEPARATIECODE1Field As Integer
        
        Private rEPARATIECODE2Field As Integer
        
        Private rEPARATIECODE3Field As Integer
        
        Private rEPARATIECODE4Field As Integer
        
        Private rEPARATIECODE5Field As Integer
        
        Private rEPARATIECODE6Field As Integer
        
        Private rEPARATIECODE7Field As Integer
        
        Private rEPARATIECODE8Field As Integer
        
        Private rEPARATIECODE9Field As Integer
        
        Private rEPARATIECODE10Field As Integer
        
        Private rEPARATIECODE11Field As Integer
        
        Private rEPARATIECODE12Field As Integer
        
        ''' <summary>
        ''' The element name comes from this property name, ALGEMENEGEGEVENS, not from the type name
        ''' AlgemeneGegevens. Renaming the property would rename the XML element.
        ''' </summary>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because an Integer cannot be Nothing, this element is always written. A message sent
        ''' before a value is assigned carries 0 rather than leaving the element out.
        ''' </summary>
        Public Property PASNUMMERKEURMEESTER() As Integer
            Get
                Return Me.pASNUMMERKEURMEESTERField
            End Get
            Set
                Me.pASNUMMERKEURMEESTERField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only read and written through this property. The class keeps no history, so the next Set
        ''' overwrites the earlier value.
        ''' </summary>
        Public Property PINCODEKEURMEESTER() As String
            Get
                Return Me.pINCODEKEURMEESTERField
            End Get
            Set
                Me.pINCODEKEURMEESTERField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter and setter pass the String through exactly as given, without trimming or
        ''' changing case.
        ''' </summary>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain pass-through. Equal MELDCODE strings on a request and on its reply are not checked
        ''' for equality anywhere in this class.
        ''' </summary>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer needs both the Get and the Set. A property that is read-only is skipped
        ''' by XmlSerializer, so the BEVESTIGINGMELDING element would disappear.
        ''' </summary>
        Public Property BEVESTIGINGMELDING() As BevestigingMelding
            Get
                Return Me.bEVESTIGINGMELDINGField
            End Get
            Set
                Me.bEVESTIGINGMELDINGField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Keeping this as String lets the caller send text with leading zeros or separators
        ''' unchanged. Nothing here parses or normalises it.
        ''' </summary>
        Public Property KILOMETERSTAND() As String
            Get
                Return Me.kILOMETERSTANDField
            End Get
            Set
                Me.kILOMETERSTANDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Exposes the LichtZwaar value under the element name LICHTZWAARINDICATIE.
        ''' </summary>
        Public Property LICHTZWAARINDICATIE() As LichtZwaar
            Get
                Return Me.lICHTZWAARINDICATIEField
            End Get
            Set
                Me.lICHTZWAARINDICATIEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ADVIESCODE1 is the first of five String slots. Nothing stops a caller from filling slot
        ''' 3 while leaving slots 1 and 2 Nothing; the serializer then writes only ADVIESCODE3.
        ''' </summary>
        Public Property ADVIESCODE1() As String
            Get
                Return Me.aDVIESCODE1Field
            End Get
            Set
                Me.aDVIESCODE1Field = value
            End Set
        End Property
        
        Public Property ADVIESCODE2() As String
            Get
                Return Me.aDVIESCODE2Field
            End Get
            Set
                Me.aDVIESCODE2Field = value
            End Set
        End Property
        
        Public Property ADVIESCODE3() As String
            Get
                Return Me.aDVIESCODE3Field
            End Get
            Set
                Me.aDVIESCODE3Field = value
            End Set
        End Property
        
        Public Property ADVIESCODE4() As String
            Get
                Return Me.aDVIESCODE4Field
            End Get
            Set
                Me.aDVIESCODE4Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' ADVIESCODE5 is the last String slot; this group has no sixth member.
        ''' </summary>
        Public Property ADVIESCODE5() As String
            Get
                Return Me.aDVIESCODE5Field
            End Get
            Set
                Me.aDVIESCODE5Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of twelve Integer slots, read and written with no bounds check. Negative numbers
        ''' are accepted and serialized as they are.
        ''' </summary>
        Public Property AFKEURAANTAL1() As Integer
            Get
                Return Me.aFKEURAANTAL1Field
            End Get
            Set
                Me.aFKEURAANTAL1Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL2() As Integer
            Get
                Return Me.aFKEURAANTAL2Field
            End Get
            Set
                Me.aFKEURAANTAL2Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL3() As Integer
            Get
                Return Me.aFKEURAANTAL3Field
            End Get
            Set
                Me.aFKEURAANTAL3Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL4() As Integer
            Get
                Return Me.aFKEURAANTAL4Field
            End Get
            Set
                Me.aFKEURAANTAL4Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL5() As Integer
            Get
                Return Me.aFKEURAANTAL5Field
            End Get
            Set
                Me.aFKEURAANTAL5Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL6() As Integer
            Get
                Return Me.aFKEURAANTAL6Field
            End Get
            Set
                Me.aFKEURAANTAL6Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL7() As Integer
            Get
                Return Me.aFKEURAANTAL7Field
            End Get
            Set
                Me.aFKEURAANTAL7Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL8() As Integer
            Get
                Return Me.aFKEURAANTAL8Field
            End Get
            Set
                Me.aFKEURAANTAL8Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL9() As Integer
            Get
                Return Me.aFKEURAANTAL9Field
            End Get
            Set
                Me.aFKEURAANTAL9Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL10() As Integer
            Get
                Return Me.aFKEURAANTAL10Field
            End Get
            Set
                Me.aFKEURAANTAL10Field = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL11() As Integer
            Get
                Return Me.aFKEURAANTAL11Field
            End Get
            Set
                Me.aFKEURAANTAL11Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' AFKEURAANTAL12 is the last slot of its group, matching the last AFKEURCODE slot in
        ''' number.
        ''' </summary>
        Public Property AFKEURAANTAL12() As Integer
            Get
                Return Me.aFKEURAANTAL12Field
            End Get
            Set
                Me.aFKEURAANTAL12Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' AFKEURCODE1 shares its slot number with AFKEURAANTAL1. The class does not link the two,
        ''' so setting one leaves the other at whatever it held.
        ''' </summary>
        Public Property AFKEURCODE1() As Integer
            Get
                Return Me.aFKEURCODE1Field
            End Get
            Set
                Me.aFKEURCODE1Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE2() As Integer
            Get
                Return Me.aFKEURCODE2Field
            End Get
            Set
                Me.aFKEURCODE2Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE3() As Integer
            Get
                Return Me.aFKEURCODE3Field
            End Get
            Set
                Me.aFKEURCODE3Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE4() As Integer
            Get
                Return Me.aFKEURCODE4Field
            End Get
            Set
                Me.aFKEURCODE4Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE5() As Integer
            Get
                Return Me.aFKEURCODE5Field
            End Get
            Set
                Me.aFKEURCODE5Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE6() As Integer
            Get
                Return Me.aFKEURCODE6Field
            End Get
            Set
                Me.aFKEURCODE6Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE7() As Integer
            Get
                Return Me.aFKEURCODE7Field
            End Get
            Set
                Me.aFKEURCODE7Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE8() As Integer
            Get
                Return Me.aFKEURCODE8Field
            End Get
            Set
                Me.aFKEURCODE8Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE9() As Integer
            Get
                Return Me.aFKEURCODE9Field
            End Get
            Set
                Me.aFKEURCODE9Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE10() As Integer
            Get
                Return Me.aFKEURCODE10Field
            End Get
            Set
                Me.aFKEURCODE10Field = value
            End Set
        End Property
        
        Public Property AFKEURCODE11() As Integer
            Get
                Return Me.aFKEURCODE11Field
            End Get
            Set
                Me.aFKEURCODE11Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Closes the AFKEURCODE group at slot 12.
        ''' </summary>
        Public Property AFKEURCODE12() As Integer
            Get
                Return Me.aFKEURCODE12Field
            End Get
            Set
                Me.aFKEURCODE12Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Starts the twelve REPARATIEAANTAL slots. Like the rest, an unset slot reaches the XML as
        ''' 0.
        ''' </summary>
        Public Property REPARATIEAANTAL1() As Integer
            Get
                Return Me.rEPARATIEAANTAL1Field
            End Get
            Set
                Me.rEPARATIEAANTAL1Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL2() As Integer
            Get
                Return Me.rEPARATIEAANTAL2Field
            End Get
            Set
                Me.rEPARATIEAANTAL2Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL3() As Integer
            Get
                Return Me.rEPARATIEAANTAL3Field
            End Get
            Set
                Me.rEPARATIEAANTAL3Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL4() As Integer
            Get
                Return Me.rEPARATIEAANTAL4Field
            End Get
            Set
                Me.rEPARATIEAANTAL4Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL5() As Integer
            Get
                Return Me.rEPARATIEAANTAL5Field
            End Get
            Set
                Me.rEPARATIEAANTAL5Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL6() As Integer
            Get
                Return Me.rEPARATIEAANTAL6Field
            End Get
            Set
                Me.rEPARATIEAANTAL6Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL7() As Integer
            Get
                Return Me.rEPARATIEAANTAL7Field
            End Get
            Set
                Me.rEPARATIEAANTAL7Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL8() As Integer
            Get
                Return Me.rEPARATIEAANTAL8Field
            End Get
            Set
                Me.rEPARATIEAANTAL8Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL9() As Integer
            Get
                Return Me.rEPARATIEAANTAL9Field
            End Get
            Set
                Me.rEPARATIEAANTAL9Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL10() As Integer
            Get
                Return Me.rEPARATIEAANTAL10Field
            End Get
            Set
                Me.rEPARATIEAANTAL10Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL11() As Integer
            Get
                Return Me.rEPARATIEAANTAL11Field
            End Get
            Set
                Me.rEPARATIEAANTAL11Field = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL12() As Integer
            Get
                Return Me.rEPARATIEAANTAL12Field
            End Get
            Set
                Me.rEPARATIEAANTAL12Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Starts the twelve REPARATIECODE slots, numbered like the REPARATIEAANTAL slots above.
        ''' </summary>
        Public Property REPARATIECODE1() As Integer
            Get
                Return Me.rEPARATIECODE1Field
            End Get
            Set
                Me.rEPARATIECODE1Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE2() As Integer
            Get
                Return Me.rEPARATIECODE2Field
            End Get
            Set
                Me.rEPARATIECODE2Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE3() As Integer
            Get
                Return Me.rEPARATIECODE3Field
            End Get
            Set
                Me.rEPARATIECODE3Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE4() As Integer
            Get
                Return Me.rEPARATIECODE4Field
            End Get
            Set
                Me.rEPARATIECODE4Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE5() As Integer
            Get
                Return Me.rEPARATIECODE5Field
            End Get
            Set
                Me.rEPARATIECODE5Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE6() As Integer
            Get
                Return Me.rEPARATIECODE6Field
            End Get
            Set
                Me.rEPARATIECODE6Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE7() As Integer
            Get
                Return Me.rEPARATIECODE7Field
            End Get
            Set
                Me.rEPARATIECODE7Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE8() As Integer
            Get
                Return Me.rEPARATIECODE8Field
            End Get
            Set
                Me.rEPARATIECODE8Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE9() As Integer
            Get
                Return Me.rEPARATIECODE9Field
            End Get
            Set
                Me.rEPARATIECODE9Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE10() As Integer
            Get
                Return Me.rEPARATIECODE10Field
            End Get
            Set
                Me.rEPARATIECODE10Field = value
            End Set
        End Property
        
        Public Property REPARATIECODE11() As Integer
            Get
                Return Me.rEPARATIECODE11Field
            End Get
            Set
                Me.rEPARATIECODE11Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' REPARATIECODE12 is the last property of MELDENAPK, so it closes the element list the
        ''' serializer writes for this type.
        ''' </summary>
        Public Property REPARATIECODE12() As Integer
            Get
                Return Me.rEPARATIECODE12Field
            End Get
            Set
                Me.rEPARATIECODE12Field = value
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
    Public Class MELDENAPKANTWOORD
        
        ''' <summary>
        ''' Reply header of type AlgemeneGegevensAntwoord, a different type from the
        ''' AlgemeneGegevens used on the request side. A header object cannot be passed back and
        ''' forth between a request and a reply without mapping it.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' MELDING is typed MeldingtextAntwoord and is declared on every ANTWOORD class here. Code
        ''' that reads replies can therefore read it the same way for each operation.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord
        
        ''' <summary>
        ''' Filled by deserialization from the reply XML. If the reply has no KENTEKEN element, the
        ''' field stays Nothing.
        ''' </summary>
        Private kENTEKENField As String
        
        ''' <summary>
        ''' PASNUMMERKEURMEESTER is String in this reply but Integer in the MELDENAPK request.
        ''' Comparing the two needs a conversion, for example Integer 42 against the String "42".
        ''' </summary>
        Private pASNUMMERKEURMEESTERField As String
        
        Private mELDCODEField As String
        
        ''' <summary>
        ''' KILOMETERSTAND stays text in the reply too, so no numeric parsing happens while reading
        ''' the response.
        ''' </summary>
        Private kILOMETERSTANDField As String
        
        ''' <summary>
        ''' DATUMMELDING is stored as a String, not a Date. Any parsing into a date is left to the
        ''' caller, and this class enforces no format.
        ''' </summary>
        Private dATUMMELDINGField As String
        
        ''' <summary>
        ''' TIJDMELDING is also kept as raw text, separate from DATUMMELDING. Combining the two into
        ''' one moment is up to the caller.
        ''' </summary>
        Private tIJDMELDINGField As String
        
        ''' <summary>
        ''' TRANSACTIECODERDW in this reply is a String of the same name and type as the field on
        ''' Bevstiging_steekproef, so it can be copied straight across.
        ''' </summary>
        Private tRANSACTIECODERDWField As String
        
        ''' <summary>
        ''' VERVALDATUMKEURING is an unparsed String here and in RAADPLEGENAPKANTWOORD.
        ''' </summary>
        Private vERVALDATUMKEURINGField As String
        
        Private sOORTERKENNINGField As String
        
        ''' <summary>
        ''' Where MELDENAPK sends numbered flat properties, this reply groups each list into one
        ''' property of a separate array type: AdviescodeArray, ReparatiecodeArray and so on.
        ''' </summary>
        Private aDVIESCODEField As AdviescodeArray
        
        Private rEPARATIECODEField As ReparatiecodeArray
        
        Private rEPARATIEAANTALField As ReparatieaantalArray
        
        Private aFKEURAANTALField As AfkeuraantalArray
        
        Private aFKEURCODEField As AfkeurcodeArray
        
        ''' <summary>
        ''' STEEKPROEF arrives as a String. The class gives it no fixed set of values and performs
        ''' no check on it.
        ''' </summary>
        Private sTEEKPROEFField As String
        
        Private eINDEQUARANTAINETIJDField As String
        
        ''' <summary>
        ''' KORTEMELDINGRDW closes the member list here and in every other ANTWOORD class in this
        ''' namespace.
        ''' </summary>
        Private kORTEMELDINGRDWField As String
        
        ''' <summary>
        ''' A reply whose ALGEMENEGEGEVENS element is missing leaves this property Nothing. Callers
        ''' should test it before reading members through it.
        ''' </summary>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the MeldingtextAntwoord exactly as deserialized. A reply with no MELDING element
        ''' yields Nothing.
        ''' </summary>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        Public Property PASNUMMERKEURMEESTER() As String
            Get
                Return Me.pASNUMMERKEURMEESTERField
            End Get
            Set
                Me.pASNUMMERKEURMEESTERField = value
            End Set
        End Property
        
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        Public Property KILOMETERSTAND() As String
            Get
                Return Me.kILOMETERSTANDField
            End Get
            Set
                Me.kILOMETERSTANDField = value
            End Set
        End Property
        
        Public Property DATUMMELDING() As String
            Get
                Return Me.dATUMMELDINGField
            End Get
            Set
                Me.dATUMMELDINGField = value
            End Set
        End Property
        
        Public Property TIJDMELDING() As String
            Get
                Return Me.tIJDMELDINGField
            End Get
            Set
                Me.tIJDMELDINGField = value
            End Set
        End Property
        
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property
        
        Public Property VERVALDATUMKEURING() As String
            Get
                Return Me.vERVALDATUMKEURINGField
            End Get
            Set
                Me.vERVALDATUMKEURINGField = value
            End Set
        End Property
        
        Public Property SOORTERKENNING() As String
            Get
                Return Me.sOORTERKENNINGField
            End Get
            Set
                Me.sOORTERKENNINGField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the AdviescodeArray object itself. Its shape is set by that type, not
        ''' by this class.
        ''' </summary>
        Public Property ADVIESCODE() As AdviescodeArray
            Get
                Return Me.aDVIESCODEField
            End Get
            Set
                Me.aDVIESCODEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The REPARATIECODE, REPARATIEAANTAL, AFKEURAANTAL and AFKEURCODE properties follow the
        ''' same pattern: one member per group, each with its own array type.
        ''' </summary>
        Public Property REPARATIECODE() As ReparatiecodeArray
            Get
                Return Me.rEPARATIECODEField
            End Get
            Set
                Me.rEPARATIECODEField = value
            End Set
        End Property
        
        Public Property REPARATIEAANTAL() As ReparatieaantalArray
            Get
                Return Me.rEPARATIEAANTALField
            End Get
            Set
                Me.rEPARATIEAANTALField = value
            End Set
        End Property
        
        Public Property AFKEURAANTAL() As AfkeuraantalArray
            Get
                Return Me.aFKEURAANTALField
            End Get
            Set
                Me.aFKEURAANTALField = value
            End Set
        End Property
        
        Public Property AFKEURCODE() As AfkeurcodeArray
            Get
                Return Me.aFKEURCODEField
            End Get
            Set
                Me.aFKEURCODEField = value
            End Set
        End Property
        
        Public Property STEEKPROEF() As String
            Get
                Return Me.sTEEKPROEFField
            End Get
            Set
                Me.sTEEKPROEFField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EINDEQUARANTAINETIJD is handled the same way as the other date-like fields, as a String
        ''' with no conversion.
        ''' </summary>
        Public Property EINDEQUARANTAINETIJD() As String
            Get
                Return Me.eINDEQUARANTAINETIJDField
            End Get
            Set
                Me.eINDEQUARANTAINETIJDField = value
            End Set
        End Property
        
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
    Public Class Raadplegen_Apk
        
        ''' <summary>
        ''' Raadplegen_Apk sends only a header, a KENTEKEN and a MELDCODE, the smallest set of
        ''' fields any message here carries with those two identifiers.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        Private kENTEKENField As String
        
        Private mELDCODEField As String
        
        ''' <summary>
        ''' The XML element name is ALGEMENEGEGEVENS, the same name the other header-carrying
        ''' request classes use.
        ''' </summary>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        ''' <summary>
        ''' MELDCODE travels next to KENTEKEN, and both are Strings that may each be Nothing
        ''' independently.
        ''' </summary>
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
    Public Class RAADPLEGENAPKANTWOORD
        
        ''' <summary>
        ''' RAADPLEGENAPKANTWOORD returns the common reply trio plus KENTEKEN and
        ''' VERVALDATUMKEURING, which is the answer type that raadplegenApkCompletedEventArgs.Result
        ''' returns.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        Private mELDINGField As MeldingtextAntwoord
        
        Private kENTEKENField As String
        
        Private vERVALDATUMKEURINGField As String
        
        Private kORTEMELDINGRDWField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same String handling as VERVALDATUMKEURING in MELDENAPKANTWOORD, so both replies can be
        ''' read with the same code.
        ''' </summary>
        Public Property VERVALDATUMKEURING() As String
            Get
                Return Me.vERVALDATUMKEURINGField
            End Get
            Set
                Me.vERVALDATUMKEURINGField = value
            End Set
        End Property
        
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
    Public Class RAADPLEGENVOERTUIGGEGEVENSANTWOORD
        
        ''' <summary>
        ''' The raadplegenVoertuiggegevensCompletedEventArgs.Result property is typed as this class.
        ''' It adds KENTEKEN and MELDCODE to the common reply members.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        Private mELDINGField As MeldingtextAntwoord
        
        Private kENTEKENField As String
        
        Private mELDCODEField As String
        
        Private kORTEMELDINGRDWField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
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
    Public Class Opvragen_KI
        
        ''' <summary>
        ''' Opvragen_KI carries nothing but the AlgemeneGegevens header. Whatever the server needs
        ''' for this call must therefore be inside that header.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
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
    Public Class OPVRAGENKEURINGSINSTANTIEANTWOORD
        
        ''' <summary>
        ''' Reply typed by opvragenKeuringsinstantieCompletedEventArgs.Result. It holds only the
        ''' three members that every ANTWOORD class shares.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        Private mELDINGField As MeldingtextAntwoord
        
        Private kORTEMELDINGRDWField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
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
    Public Class Wijzigen_adr_Keurmeester
        
        ''' <summary>
        ''' Header for the Wijzigen_adr_Keurmeester message, set through the ALGEMENEGEGEVENS
        ''' property like in the other request classes.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        ''' <summary>
        ''' String here, Integer in MELDENAPK. Copying a value into MELDENAPK.PASNUMMERKEURMEESTER
        ''' needs a numeric conversion that fails on text that is not a number.
        ''' </summary>
        Private pASNUMMERKEURMEESTERField As String
        
        ''' <summary>
        ''' Sent exactly as set. An empty PINCODEKEURMEESTER and a missing one produce different
        ''' XML: an empty element versus no element at all.
        ''' </summary>
        Private pINCODEKEURMEESTERField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property PASNUMMERKEURMEESTER() As String
            Get
                Return Me.pASNUMMERKEURMEESTERField
            End Get
            Set
                Me.pASNUMMERKEURMEESTERField = value
            End Set
        End Property
        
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
    Public Class WIJZIGENADRESGEGEVENSKEURMEESTERANTWOORD
        
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        Private mELDINGField As MeldingtextAntwoord
        
        Private kORTEMELDINGRDWField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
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
    Public Class Wijzigen_Pin
        
        ''' <summary>
        ''' Header for the Wijzigen_Pin message. Together with PASNUMMERKEURMEESTER it is set up the
        ''' same way as in Wijzigen_adr_Keurmeester.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        Private pASNUMMERKEURMEESTERField As String
        
        ''' <summary>
        ''' PINCODEKEURMEESTER and NIEUWEPINCODE are separate fields. The class never checks that
        ''' they differ or that either one is set.
        ''' </summary>
        Private pINCODEKEURMEESTERField As String
        
        ''' <summary>
        ''' NIEUWEPINCODE is the only member that Wijzigen_Pin adds beyond the fields of
        ''' Wijzigen_adr_Keurmeester.
        ''' </summary>
        Private nIEUWEPINCODEField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property PASNUMMERKEURMEESTER() As String
            Get
                Return Me.pASNUMMERKEURMEESTERField
            End Get
            Set
                Me.pASNUMMERKEURMEESTERField = value
            End Set
        End Property
        
        Public Property PINCODEKEURMEESTER() As String
            Get
                Return Me.pINCODEKEURMEESTERField
            End Get
            Set
                Me.pINCODEKEURMEESTERField = value
            End Set
        End Property
        
        Public Property NIEUWEPINCODE() As String
            Get
                Return Me.nIEUWEPINCODEField
            End Get
            Set
                Me.nIEUWEPINCODEField = value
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
    Public Class WIJZIGENPINCODEANTWOORD
        
        ''' <summary>
        ''' The reply typed by wijzigenPincodeCompletedEventArgs.Result. A caller has to inspect
        ''' MELDING or KORTEMELDINGRDW to learn the outcome, because the class carries no success
        ''' flag.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        Private mELDINGField As MeldingtextAntwoord
        
        Private kORTEMELDINGRDWField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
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
    Public Class Bevstiging_steekproef
        
        ''' <summary>
        ''' Bevstiging_steekproef is used under that exact name. It sends a header, KENTEKEN,
        ''' MELDCODE and a TRANSACTIECODERDW string.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens
        
        Private kENTEKENField As String
        
        Private mELDCODEField As String
        
        ''' <summary>
        ''' TRANSACTIECODERDW has the same name and String type as the field in MELDENAPKANTWOORD,
        ''' so the value can be copied over without conversion.
        ''' </summary>
        Private tRANSACTIECODERDWField As String
        
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set
                Me.kENTEKENField = value
            End Set
        End Property
        
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set
                Me.mELDCODEField = value
            End Set
        End Property
        
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class aanvraagnietgezieneSteekproefCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw result array of the finished call. Index 0 is the only slot any Result
        ''' getter here reads.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to the same assembly. The caller supplies the outcome values,
        ''' and AsyncCompletedEventArgs exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor must get the exception and the cancelled flag, because
            ' RaiseExceptionIfNecessary in the Result getter depends on them.
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the caller's array, not a copy. Later changes to that array
            ' show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, and an InvalidOperationException when it was cancelled. So
                ' Result never hands out a reply from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' CType turns element 0 into the reply type. An element of another type throws
                ' InvalidCastException, and a null array throws NullReferenceException. A Nothing
                ' element is returned as Nothing.
                Return CType(Me.results(0),AANVRAAGNIETGEZIENESTEEKPROEFANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class bevestigingSteekproefCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other completion classes: one array whose element 0 holds a
        ''' BEVESTIGINGSTEEKPROEFANTWOORD.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As BEVESTIGINGSTEEKPROEFANTWOORD
            Get
                ' The check for errors and cancellation comes before reading the array, so a
                ' failed call never reaches the cast below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BEVESTIGINGSTEEKPROEFANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class meldenApkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' For meldenApk the array's element 0 is expected to hold a MELDENAPKANTWOORD.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MELDENAPKANTWOORD
            Get
                ' Reading Result on a failed meldenApk call throws at this point instead of
                ' returning Nothing, so callers should check Error before touching Result.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {reply} with no error and no cancellation returns reply cast
                ' to MELDENAPKANTWOORD. An empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),MELDENAPKANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class opvragenKeuringsinstantieCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the array for opvragenKeuringsinstantie. Only element 0 is ever used.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OPVRAGENKEURINGSINSTANTIEANTWOORD
            Get
                ' Throws when the call failed or was cancelled, before element 0 is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OPVRAGENKEURINGSINSTANTIEANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class overzichtKeuringenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result below is typed OVERZICHTKEURINGENANTWOORD. Element 0 of the stored array must
        ''' hold that type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OVERZICHTKEURINGENANTWOORD
            Get
                ' Same guard as every other Result getter here, so a cancelled call raises
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OVERZICHTKEURINGENANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class raadplegenApkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raadplegenApk outcome, whose element 0 should be a RAADPLEGENAPKANTWOORD.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RAADPLEGENAPKANTWOORD
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast has no fallback. A mismatched element type throws InvalidCastException
                ' to the caller.
                Return CType(Me.results(0),RAADPLEGENAPKANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class raadplegenRoetgegevensCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result below is typed RAADPLEGENROETGEGEVENSANTWOORD, read from element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RAADPLEGENROETGEGEVENSANTWOORD
            Get
                ' Error and cancellation are checked on every read of Result, so reading it twice
                ' after a failure throws twice.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RAADPLEGENROETGEGEVENSANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class raadplegenVoertuiggegevensCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply type for this completion is RAADPLEGENVOERTUIGGEGEVENSANTWOORD, read from
        ''' element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RAADPLEGENVOERTUIGGEGEVENSANTWOORD
            Get
                ' Guards the read of element 0 against failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RAADPLEGENVOERTUIGGEGEVENSANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class wijzigenPincodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result below returns a WIJZIGENPINCODEANTWOORD taken from element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WIJZIGENPINCODEANTWOORD
            Get
                ' Same check-then-cast order as the other completion classes. Swapping the two
                ' lines would let a failed call's array be read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WIJZIGENPINCODEANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class wijzigenadresgegevensKeurmeesterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Last completion class here. Result below returns a
        ''' WIJZIGENADRESGEGEVENSKEURMEESTERANTWOORD taken from element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WIJZIGENADRESGEGEVENSKEURMEESTERANTWOORD
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 cast to the reply type. Nothing in the array comes back as
                ' Nothing, without an error.
                Return CType(Me.results(0),WIJZIGENADRESGEGEVENSKEURMEESTERANTWOORD)
            End Get
        End Property
    End Class

End Namespace
