' Defines the XML data shapes used with a SOAP service in the namespace urn:orxserver, and the
' argument objects handed to handlers when an asynchronous call to that service finishes. Two
' wrapper classes each hold one inner record: AiD_Vraag holds an ONLINEREGISTRATIEAUTOSINDEMONTAGE
' and ExportMeldingenVraag holds an ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELAREN. Each inner
' record carries an ALGEMENEGEGEVENS block next to its own string fields, while the answer classes
' pair an AlgemeneGegevensAntwoord and a MeldingtextAntwoord with strings. The data classes hold
' no logic: XmlSerializer reads and writes each public property as a child element named after it,
' so renaming a property or changing the namespace attribute changes the XML exchanged. The three
' CompletedEventArgs classes keep the raw result array and expose its first element with the
' answer type, rethrowing any stored error first.
Imports System.CodeDom.Compiler
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.orx

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class MeldingtextAntwoord

        ''' <summary>
        ''' Backing field for MELDINGSNUMMER. It stays Nothing until a caller sets it or
        ''' XmlSerializer fills it from a matching element, and a Nothing value makes the serializer
        ''' leave the element out when writing.
        ''' </summary>
        Private mELDINGSNUMMERField As String

        ''' <summary>
        ''' MELDINGTEXT is kept as an unrestricted string, so this class enforces no length,
        ''' encoding or content rule on it.
        ''' </summary>
        Private mELDINGTEXTField As String

        '''<remarks/>
        Public Property MELDINGSNUMMER() As String
            Get
                Return Me.mELDINGSNUMMERField
            End Get
            Set(ByVal value As String)
                ' Stores the reference exactly as given. An empty string is written as an empty
                ' element, whereas Nothing omits the element altogether.
                Me.mELDINGSNUMMERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MELDINGTEXT() As String
            Get
                Return Me.mELDINGTEXTField
            End Get
            Set(ByVal value As String)
                Me.mELDINGTEXTField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class ONLINEREGISTRATIEAUTOSINDEMONTAGE

        ''' <summary>
        ''' Nested block serialized as the child element ALGEMENEGEGEVENS, with its own properties
        ''' inside. Leaving it Nothing drops the whole block from the XML.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens

        ''' <summary>
        ''' Kept as text rather than a number, so leading zeros and any non-digit characters pass
        ''' through serialization unchanged.
        ''' </summary>
        Private bEDRIJFSNUMMERField As String

        Private kENTEKENField As String

        Private mELDCODEField As String

        ''' <summary>
        ''' Like the other strings here, DUPLICAATCODE has no default value. A new instance sends
        ''' none of these elements until each property is assigned.
        ''' </summary>
        Private dUPLICAATCODEField As String

        ''' <summary>
        ''' Assigned and returned as is. The class does no cross-checking between CHASSISNUMMER and
        ''' KENTEKEN, so keeping them consistent is up to the caller.
        ''' </summary>
        Private cHASSISNUMMERField As String

        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set(ByVal value As AlgemeneGegevens)
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BEDRIJFSNUMMER() As String
            Get
                Return Me.bEDRIJFSNUMMERField
            End Get
            Set(ByVal value As String)
                Me.bEDRIJFSNUMMERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set(ByVal value As String)
                Me.kENTEKENField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set(ByVal value As String)
                Me.mELDCODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DUPLICAATCODE() As String
            Get
                Return Me.dUPLICAATCODEField
            End Get
            Set(ByVal value As String)
                Me.dUPLICAATCODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CHASSISNUMMER() As String
            Get
                Return Me.cHASSISNUMMERField
            End Get
            Set(ByVal value As String)
                Me.cHASSISNUMMERField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class AiD_Vraag

        ''' <summary>
        ''' Sole member of AiD_Vraag, so the wrapper adds exactly one element level around the
        ''' ONLINEREGISTRATIEAUTOSINDEMONTAGE record. If it is left Nothing, the wrapper serializes
        ''' with no child element.
        ''' </summary>
        Private oNLINEREGISTRATIEAUTOSINDEMONTAGEField As ONLINEREGISTRATIEAUTOSINDEMONTAGE

        '''<remarks/>
        Public Property ONLINEREGISTRATIEAUTOSINDEMONTAGE() As ONLINEREGISTRATIEAUTOSINDEMONTAGE
            Get
                Return Me.oNLINEREGISTRATIEAUTOSINDEMONTAGEField
            End Get
            Set(ByVal value As ONLINEREGISTRATIEAUTOSINDEMONTAGE)
                Me.oNLINEREGISTRATIEAUTOSINDEMONTAGEField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENANTWOORD

        ''' <summary>
        ''' The answer header uses AlgemeneGegevensAntwoord, which carries only RDCNUMMER and
        ''' REFERENTIE. This is not the AlgemeneGegevens type used by the records that carry
        ''' BEDRIJFSNUMMER.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord

        ''' <summary>
        ''' When the answer contains no MELDING element, this stays Nothing after deserialization.
        ''' Readers must test it before reaching MELDINGSNUMMER or MELDINGTEXT.
        ''' </summary>
        Private mELDINGField As MeldingtextAntwoord

        Private kENTEKENField As String

        Private cHASSISNUMMERField As String

        ''' <summary>
        ''' Dates travel as strings, so XmlSerializer applies no date parsing or culture formatting.
        ''' Callers must parse DATUMDEEL1 themselves in the format the service sends.
        ''' </summary>
        Private dATUMDEEL1Field As String

        Private tRANSACTIECODERDWField As String

        ''' <summary>
        ''' DATUMREGISTRATIERDW is also a raw string, so comparing or sorting registrations by it
        ''' works character by character unless the caller converts it first.
        ''' </summary>
        Private dATUMREGISTRATIERDWField As String

        ''' <summary>
        ''' This class names the time field TIJDREGISTRATIE, while
        ''' ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD names it TIJDREGISTRATIERDW. The element names
        ''' differ, so mapping code written for one answer does not fit the other.
        ''' </summary>
        Private tIJDREGISTRATIEField As String

        ''' <summary>
        ''' Named KENTEKENEXPORT here but EXPORTKENTEKEN on
        ''' ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELAREN, so the two map to different element
        ''' names.
        ''' </summary>
        Private kENTEKENEXPORTField As String

        Private kORTEMELDINGRDWField As String

        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set(ByVal value As AlgemeneGegevensAntwoord)
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set(ByVal value As MeldingtextAntwoord)
                Me.mELDINGField = value
            End Set
        End Property

        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set(ByVal value As String)
                Me.kENTEKENField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CHASSISNUMMER() As String
            Get
                Return Me.cHASSISNUMMERField
            End Get
            Set(ByVal value As String)
                Me.cHASSISNUMMERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DATUMDEEL1() As String
            Get
                Return Me.dATUMDEEL1Field
            End Get
            Set(ByVal value As String)
                Me.dATUMDEEL1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set(ByVal value As String)
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DATUMREGISTRATIERDW() As String
            Get
                Return Me.dATUMREGISTRATIERDWField
            End Get
            Set(ByVal value As String)
                Me.dATUMREGISTRATIERDWField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TIJDREGISTRATIE() As String
            Get
                Return Me.tIJDREGISTRATIEField
            End Get
            Set(ByVal value As String)
                Me.tIJDREGISTRATIEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property KENTEKENEXPORT() As String
            Get
                Return Me.kENTEKENEXPORTField
            End Get
            Set(ByVal value As String)
                Me.kENTEKENEXPORTField = value
            End Set
        End Property

        '''<remarks/>
        Public Property KORTEMELDINGRDW() As String
            Get
                Return Me.kORTEMELDINGRDWField
            End Get
            Set(ByVal value As String)
                Me.kORTEMELDINGRDWField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class AlgemeneGegevensAntwoord

        ''' <summary>
        ''' Has the same two fields as the answer header in nl.rdc.diensten.tvi, but this class is
        ''' bound to urn:orxserver. The two are distinct types and cannot be assigned to each other.
        ''' </summary>
        Private rDCNUMMERField As String

        Private rEFERENTIEField As String

        '''<remarks/>
        Public Property RDCNUMMER() As String
            Get
                Return Me.rDCNUMMERField
            End Get
            Set(ByVal value As String)
                Me.rDCNUMMERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property REFERENTIE() As String
            Get
                Return Me.rEFERENTIEField
            End Get
            Set(ByVal value As String)
                Me.rEFERENTIEField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELAREN

        ''' <summary>
        ''' Record carried by ExportMeldingenVraag. Its first five members match those of
        ''' ONLINEREGISTRATIEAUTOSINDEMONTAGE, ALGEMENEGEGEVENS through DUPLICAATCODE, but there is
        ''' no shared base class, so values must be copied property by property.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevens

        Private bEDRIJFSNUMMERField As String

        Private kENTEKENField As String

        Private mELDCODEField As String

        Private dUPLICAATCODEField As String

        ''' <summary>
        ''' EXPORTKENTEKEN is independent of KENTEKEN, and nothing in this class copies or compares
        ''' the two values.
        ''' </summary>
        Private eXPORTKENTEKENField As String

        ''' <summary>
        ''' NAAM, STRAAT and WOONPLAATS are free strings with no inner structure, and this class
        ''' splits an address no further than these three fields.
        ''' </summary>
        Private nAAMField As String

        Private sTRAATField As String

        Private wOONPLAATSField As String

        ''' <summary>
        ''' LANDCODE is not checked against any list in this class; whatever string is set is
        ''' serialized.
        ''' </summary>
        Private lANDCODEField As String

        ''' <summary>
        ''' SOORTLEGITIMATIE, LEGITIMATIENUMMER and HERKOMSTLEGITIMATIE are three separate strings
        ''' with no rule tying them together here, so any one of them may be sent without the
        ''' others.
        ''' </summary>
        Private sOORTLEGITIMATIEField As String

        Private lEGITIMATIENUMMERField As String

        Private hERKOMSTLEGITIMATIEField As String

        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevens
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set(ByVal value As AlgemeneGegevens)
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BEDRIJFSNUMMER() As String
            Get
                Return Me.bEDRIJFSNUMMERField
            End Get
            Set(ByVal value As String)
                Me.bEDRIJFSNUMMERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set(ByVal value As String)
                Me.kENTEKENField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MELDCODE() As String
            Get
                Return Me.mELDCODEField
            End Get
            Set(ByVal value As String)
                Me.mELDCODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DUPLICAATCODE() As String
            Get
                Return Me.dUPLICAATCODEField
            End Get
            Set(ByVal value As String)
                Me.dUPLICAATCODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EXPORTKENTEKEN() As String
            Get
                Return Me.eXPORTKENTEKENField
            End Get
            Set(ByVal value As String)
                Me.eXPORTKENTEKENField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NAAM() As String
            Get
                Return Me.nAAMField
            End Get
            Set(ByVal value As String)
                Me.nAAMField = value
            End Set
        End Property

        '''<remarks/>
        Public Property STRAAT() As String
            Get
                Return Me.sTRAATField
            End Get
            Set(ByVal value As String)
                Me.sTRAATField = value
            End Set
        End Property

        '''<remarks/>
        Public Property WOONPLAATS() As String
            Get
                Return Me.wOONPLAATSField
            End Get
            Set(ByVal value As String)
                Me.wOONPLAATSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property LANDCODE() As String
            Get
                Return Me.lANDCODEField
            End Get
            Set(ByVal value As String)
                Me.lANDCODEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SOORTLEGITIMATIE() As String
            Get
                Return Me.sOORTLEGITIMATIEField
            End Get
            Set(ByVal value As String)
                Me.sOORTLEGITIMATIEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property LEGITIMATIENUMMER() As String
            Get
                Return Me.lEGITIMATIENUMMERField
            End Get
            Set(ByVal value As String)
                Me.lEGITIMATIENUMMERField = value
            End Set
        End Property

        '''<remarks/>
        Public Property HERKOMSTLEGITIMATIE() As String
            Get
                Return Me.hERKOMSTLEGITIMATIEField
            End Get
            Set(ByVal value As String)
                Me.hERKOMSTLEGITIMATIEField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class ExportMeldingenVraag

        ''' <summary>
        ''' Sole member of ExportMeldingenVraag. Leaving it Nothing produces a wrapper element with
        ''' no content.
        ''' </summary>
        Private oNLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENField As ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELAREN

        '''<remarks/>
        Public Property ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELAREN() As ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELAREN
            Get
                Return Me.oNLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENField
            End Get
            Set(ByVal value As ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELAREN)
                Me.oNLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:orxserver")> _
    Public Class ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD

        ''' <summary>
        ''' As with the other answer classes, this header is left Nothing if the response lacks the
        ''' element.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord

        Private mELDINGField As MeldingtextAntwoord

        Private kENTEKENField As String

        Private tRANSACTIECODERDWField As String

        Private dATUMREGISTRATIERDWField As String

        ''' <summary>
        ''' Kept as a string like DATUMREGISTRATIERDW, so combining the two into a single point in
        ''' time is the caller's job.
        ''' </summary>
        Private tIJDREGISTRATIERDWField As String

        Private kORTEMELDINGRDWField As String

        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set(ByVal value As AlgemeneGegevensAntwoord)
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set(ByVal value As MeldingtextAntwoord)
                Me.mELDINGField = value
            End Set
        End Property

        '''<remarks/>
        Public Property KENTEKEN() As String
            Get
                Return Me.kENTEKENField
            End Get
            Set(ByVal value As String)
                Me.kENTEKENField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TRANSACTIECODERDW() As String
            Get
                Return Me.tRANSACTIECODERDWField
            End Get
            Set(ByVal value As String)
                Me.tRANSACTIECODERDWField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DATUMREGISTRATIERDW() As String
            Get
                Return Me.dATUMREGISTRATIERDWField
            End Get
            Set(ByVal value As String)
                Me.dATUMREGISTRATIERDWField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TIJDREGISTRATIERDW() As String
            Get
                Return Me.tIJDREGISTRATIERDWField
            End Get
            Set(ByVal value As String)
                Me.tIJDREGISTRATIERDWField = value
            End Set
        End Property

        '''<remarks/>
        Public Property KORTEMELDINGRDW() As String
            Get
                Return Me.kORTEMELDINGRDWField
            End Get
            Set(ByVal value As String)
                Me.kORTEMELDINGRDWField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class bedrijfsVoorraadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw result array from the finished call; Result reads only index 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Declared Friend, so only code inside this assembly creates these arguments. The
        ''' exception, cancelled flag and userState go to the base class, which exposes them as
        ''' Error, Cancelled and UserState and consults them in RaiseExceptionIfNecessary.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD
            Get
                ' Throws before the array is touched: a TargetInvocationException wrapping Error
                ' when the call failed, or InvalidOperationException when it was cancelled. A
                ' failed call therefore never yields a value here.
                Me.RaiseExceptionIfNecessary()
                ' Returns the first array element as the answer type. CType throws
                ' InvalidCastException for an object of another type and passes Nothing through
                ' unchanged.
                Return CType(Me.results(0), ONLINEREGISTRATIEBEDRIJFSVOORRAADANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class exportmeldingenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Same construction as the other completed-argument classes: the state goes to the base
        ''' class, and the array is kept for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENANTWOORD
            Get
                ' Reading Result on a cancelled or failed call throws. Handlers that want to avoid
                ' that exception check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary()
                ' Index 0 holds the ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENANTWOORD. An
                ' empty results array would raise IndexOutOfRangeException here.
                Return CType(Me.results(0), ONLINEREGISTRATIEEXPORTMELDINGENVOORHANDELARENANTWOORD)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class autosindemontageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Stores the result array for later reading through Result, after handing the completion
        ''' state to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD
            Get
                ' Rethrows the stored failure or the cancellation before any cast, so the checks
                ' happen on every read of Result, not once.
                Me.RaiseExceptionIfNecessary()
                ' Casts the first element to ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD; a result
                ' of another type raises InvalidCastException here.
                Return CType(Me.results(0), ONLINEREGISTRATIEAUTOSINDEMONTAGEANTWOORD)
            End Get
        End Property
    End Class

End Namespace
