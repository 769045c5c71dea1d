Option Explicit On
Option Strict Off

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace nl.vwe.xmlmode_easyRV
    ''' <summary>
    ''' cRV_XMLOut is not MustInherit, so a bare instance can be created and serialized too. The
    ''' four XmlInclude entries let XmlSerializer accept a derived reply where cRV_XMLOut is
    ''' declared. It writes an xsi:type attribute so the concrete class is restored on reading. A
    ''' new subclass needs its own entry here, or serializing it through a base reference throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLOutVersturen)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLOutOpvragen)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLOutVersturenV2)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLOutOpvragenV2)), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cRV_XMLOut

        ''' <summary>
        ''' Same cClient type as cRV_XMLIn.client, so one filled-in cClient instance can be placed
        ''' in either kind of message.
        ''' </summary>
        Private clientField As cClient

        Private loginresultField As cLoginResult

        ''' <summary>
        ''' No code here creates this array, so it stays Nothing until a caller or the deserializer
        ''' assigns one.
        ''' </summary>
        Private nieuwsberichtenField() As CNieuwsBericht

        '''<remarks/>
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set(ByVal value As cClient)
                ' Replacing client swaps the whole authentication, session and reference group at
                ' once; old and new values are not merged.
                Me.clientField = value
            End Set
        End Property

        '''<remarks/>
        Public Property loginresult() As cLoginResult
            Get
                Return Me.loginresultField
            End Get
            Set(ByVal value As cLoginResult)
                ' Stores the reference as given; the serializer omits the loginresult element
                ' while it is Nothing.
                Me.loginresultField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("nieuwsbericht", IsNullable:=False)> _
        Public Property nieuwsberichten() As CNieuwsBericht()
            Get
                ' Returns the stored array itself, so changing its elements changes this object.
                ' It is serialized as a nieuwsberichten wrapper with one nieuwsbericht child per
                ' entry. IsNullable:=False means no xsi:nil element is produced for a Nothing
                ' entry.
                Return Me.nieuwsberichtenField
            End Get
            Set(ByVal value As CNieuwsBericht())
                ' Keeps the caller's array without copying it. Assigning Nothing leaves the
                ' nieuwsberichten element out of the output.
                Me.nieuwsberichtenField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cClient

        ''' <summary>
        ''' Each of the three parts is optional to the serializer: a Nothing reference is simply
        ''' left out of the XML.
        ''' </summary>
        Private authenticatieField As cAuthenticatie

        ''' <summary>
        ''' Kept apart from authenticatie, so a message can carry a session, credentials, or both.
        ''' </summary>
        Private sessieField As cSessie

        Private referentieField As cClientReferentie

        '''<remarks/>
        Public Property authenticatie() As cAuthenticatie
            Get
                Return Me.authenticatieField
            End Get
            Set(ByVal value As cAuthenticatie)
                Me.authenticatieField = value
            End Set
        End Property

        '''<remarks/>
        Public Property sessie() As cSessie
            Get
                ' Hands back the same cSessie instance, so setting its sessionkey changes this
                ' client directly.
                Return Me.sessieField
            End Get
            Set(ByVal value As cSessie)
                Me.sessieField = value
            End Set
        End Property

        '''<remarks/>
        Public Property referentie() As cClientReferentie
            Get
                Return Me.referentieField
            End Get
            Set(ByVal value As cClientReferentie)
                Me.referentieField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cAuthenticatie

        ''' <summary>
        ''' cAuthenticatie can hold reseller credentials, end-user credentials and a direct login at
        ''' the same time. Nothing here checks which combination is filled in.
        ''' </summary>
        Private resellerField As cReseller

        Private eindgebruikerField As cEindgebruiker

        ''' <summary>
        ''' Held as String, so leading zeros or letters in extranetnummer come back unchanged after
        ''' a serialize and deserialize.
        ''' </summary>
        Private extranetnummerField As String

        Private inlognaamField As String

        ''' <summary>
        ''' The password is stored and serialized as ordinary element text; only XML escaping is
        ''' applied to whatever string is set.
        ''' </summary>
        Private wachtwoordField As String

        Private easykeycodeField As String

        '''<remarks/>
        Public Property reseller() As cReseller
            Get
                Return Me.resellerField
            End Get
            Set(ByVal value As cReseller)
                ' Assigning Nothing removes only the reseller element; the other credential
                ' members are untouched.
                Me.resellerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property eindgebruiker() As cEindgebruiker
            Get
                Return Me.eindgebruikerField
            End Get
            Set(ByVal value As cEindgebruiker)
                Me.eindgebruikerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property extranetnummer() As String
            Get
                Return Me.extranetnummerField
            End Get
            Set(ByVal value As String)
                Me.extranetnummerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property inlognaam() As String
            Get
                Return Me.inlognaamField
            End Get
            Set(ByVal value As String)
                Me.inlognaamField = value
            End Set
        End Property

        '''<remarks/>
        Public Property wachtwoord() As String
            Get
                Return Me.wachtwoordField
            End Get
            Set(ByVal value As String)
                Me.wachtwoordField = value
            End Set
        End Property

        '''<remarks/>
        Public Property easykeycode() As String
            Get
                Return Me.easykeycodeField
            End Get
            Set(ByVal value As String)
                Me.easykeycodeField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cReseller

        ''' <summary>
        ''' cReseller and cEindgebruiker share klantnummer, inlognaam and wachtwoord; only
        ''' cEindgebruiker adds easykeycode.
        ''' </summary>
        Private klantnummerField As String

        Private inlognaamField As String

        Private wachtwoordField As String

        '''<remarks/>
        Public Property klantnummer() As String
            Get
                Return Me.klantnummerField
            End Get
            Set(ByVal value As String)
                Me.klantnummerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property inlognaam() As String
            Get
                Return Me.inlognaamField
            End Get
            Set(ByVal value As String)
                Me.inlognaamField = value
            End Set
        End Property

        '''<remarks/>
        Public Property wachtwoord() As String
            Get
                Return Me.wachtwoordField
            End Get
            Set(ByVal value As String)
                Me.wachtwoordField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cEindgebruiker

        Private klantnummerField As String

        Private inlognaamField As String

        Private wachtwoordField As String

        ''' <summary>
        ''' Has the same element name as cAuthenticatie.easykeycode, but the two are set
        ''' independently; filling one does not fill the other.
        ''' </summary>
        Private easykeycodeField As String

        '''<remarks/>
        Public Property klantnummer() As String
            Get
                Return Me.klantnummerField
            End Get
            Set(ByVal value As String)
                Me.klantnummerField = value
            End Set
        End Property

        '''<remarks/>
        Public Property inlognaam() As String
            Get
                Return Me.inlognaamField
            End Get
            Set(ByVal value As String)
                Me.inlognaamField = value
            End Set
        End Property

        '''<remarks/>
        Public Property wachtwoord() As String
            Get
                Return Me.wachtwoordField
            End Get
            Set(ByVal value As String)
                Me.wachtwoordField = value
            End Set
        End Property

        '''<remarks/>
        Public Property easykeycode() As String
            Get
                Return Me.easykeycodeField
            End Get
            Set(ByVal value As String)
                Me.easykeycodeField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cSessie

        ''' <summary>
        ''' Only member of cSessie. An instance with a Nothing sessionkey still writes an empty
        ''' sessie element, while a Nothing cSessie writes none.
        ''' </summary>
        Private sessionkeyField As String

        '''<remarks/>
        Public Property sessionkey() As String
            Get
                Return Me.sessionkeyField
            End Get
            Set(ByVal value As String)
                Me.sessionkeyField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cClientReferentie

        ''' <summary>
        ''' Free-form text passed through the serializer without any interpretation.
        ''' </summary>
        Private infoField As String

        '''<remarks/>
        Public Property info() As String
            Get
                Return Me.infoField
            End Get
            Set(ByVal value As String)
                Me.infoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cRV_XMLOutOpvragenV2
        Inherits cRV_XMLOut


        ''' <summary>
        ''' The serializer writes base-class members before subclass members. The element order here
        ''' is therefore client, loginresult, nieuwsberichten, transactie, technischegegevens,
        ''' roetmeet.
        ''' </summary>
        Private transactieField As cTransactieOutput

        ''' <summary>
        ''' The V2 classes use cTechGegV2, while cRV_XMLOutOpvragen and cRV_XMLOutVersturen use
        ''' cTechGeg. This field type is the only difference between a V2 class and its counterpart.
        ''' </summary>
        Private technischegegevensField As cTechGegV2

        ''' <summary>
        ''' Written as repeated elements with no wrapper, unlike nieuwsberichten in the base class.
        ''' </summary>
        Private roetmeetField() As cRoetmeet

        '''<remarks/>
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set(ByVal value As cTransactieOutput)
                Me.transactieField = value
            End Set
        End Property

        '''<remarks/>
        Public Property technischegegevens() As cTechGegV2
            Get
                Return Me.technischegegevensField
            End Get
            Set(ByVal value As cTechGegV2)
                Me.technischegegevensField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("roetmeet")> _
        Public Property roetmeet() As cRoetmeet()
            Get
                ' XmlElement without a wrapper means an array of two entries writes two sibling
                ' roetmeet elements directly inside the parent. Nothing or an empty array writes
                ' none.
                Return Me.roetmeetField
            End Get
            Set(ByVal value As cRoetmeet())
                Me.roetmeetField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cRV_XMLOutVersturenV2
        Inherits cRV_XMLOut


        ''' <summary>
        ''' voertuig is the one extra member compared with cRV_XMLOutOpvragenV2. It is written right
        ''' after the inherited elements and before transactie.
        ''' </summary>
        Private voertuigField As cVoertuigInput

        Private transactieField As cTransactieOutput

        Private technischegegevensField As cTechGegV2

        Private roetmeetField() As cRoetmeet

        '''<remarks/>
        Public Property voertuig() As cVoertuigInput
            Get
                Return Me.voertuigField
            End Get
            Set(ByVal value As cVoertuigInput)
                Me.voertuigField = value
            End Set
        End Property

        '''<remarks/>
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set(ByVal value As cTransactieOutput)
                Me.transactieField = value
            End Set
        End Property

        '''<remarks/>
        Public Property technischegegevens() As cTechGegV2
            Get
                Return Me.technischegegevensField
            End Get
            Set(ByVal value As cTechGegV2)
                Me.technischegegevensField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("roetmeet")> _
        Public Property roetmeet() As cRoetmeet()
            Get
                Return Me.roetmeetField
            End Get
            Set(ByVal value As cRoetmeet())
                ' Stores the reference as given; later changes to the caller's array show up in
                ' this object.
                Me.roetmeetField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cRV_XMLOutOpvragen
        Inherits cRV_XMLOut


        ''' <summary>
        ''' Same member set as cRV_XMLOutOpvragenV2 except for the cTechGeg type of
        ''' technischegegevens. The two classes share only cRV_XMLOut as a base, so neither converts
        ''' to the other.
        ''' </summary>
        Private transactieField As cTransactieOutput

        Private technischegegevensField As cTechGeg

        Private roetmeetField() As cRoetmeet

        '''<remarks/>
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set(ByVal value As cTransactieOutput)
                Me.transactieField = value
            End Set
        End Property

        '''<remarks/>
        Public Property technischegegevens() As cTechGeg
            Get
                Return Me.technischegegevensField
            End Get
            Set(ByVal value As cTechGeg)
                Me.technischegegevensField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("roetmeet")> _
        Public Property roetmeet() As cRoetmeet()
            Get
                Return Me.roetmeetField
            End Get
            Set(ByVal value As cRoetmeet())
                Me.roetmeetField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cRV_XMLOutVersturen
        Inherits cRV_XMLOut


        ''' <summary>
        ''' Matches cRV_XMLOutVersturenV2 member for member apart from cTechGeg. Declaration order
        ''' again fixes the element order after the inherited members.
        ''' </summary>
        Private voertuigField As cVoertuigInput

        Private transactieField As cTransactieOutput

        Private technischegegevensField As cTechGeg

        Private roetmeetField() As cRoetmeet

        '''<remarks/>
        Public Property voertuig() As cVoertuigInput
            Get
                Return Me.voertuigField
            End Get
            Set(ByVal value As cVoertuigInput)
                Me.voertuigField = value
            End Set
        End Property

        '''<remarks/>
        Public Property transactie() As cTransactieOutput
            Get
                Return Me.transactieField
            End Get
            Set(ByVal value As cTransactieOutput)
                Me.transactieField = value
            End Set
        End Property

        '''<remarks/>
        Public Property technischegegevens() As cTechGeg
            Get
                Return Me.technischegegevensField
            End Get
            Set(ByVal value As cTechGeg)
                Me.technischegegevensField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("roetmeet")> _
        Public Property roetmeet() As cRoetmeet()
            Get
                Return Me.roetmeetField
            End Get
            Set(ByVal value As cRoetmeet())
                Me.roetmeetField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cTransOpvraging

        ''' <summary>
        ''' Both query values are strings, so formatting such as dashes or leading zeros in kenteken
        ''' passes through exactly as set.
        ''' </summary>
        Private referentieidhenField As String

        Private kentekenField As String

        '''<remarks/>
        Public Property referentieidhen() As String
            Get
                Return Me.referentieidhenField
            End Get
            Set(ByVal value As String)
                Me.referentieidhenField = value
            End Set
        End Property

        '''<remarks/>
        Public Property kenteken() As String
            Get
                Return Me.kentekenField
            End Get
            Set(ByVal value As String)
                Me.kentekenField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLInOpvragen)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(cRV_XMLInVersturen))> _
    Public MustInherit Class cRV_XMLIn

        ''' <summary>
        ''' This is the only member of a MustInherit base, which cannot be created directly.
        ''' Serializing therefore needs a concrete subclass such as cRV_XMLInOpvragen. The
        ''' XmlInclude attributes let the serializer handle that subclass through a cRV_XMLIn
        ''' reference.
        ''' </summary>
        Private clientField As cClient

        '''<remarks/>
        Public Property client() As cClient
            Get
                Return Me.clientField
            End Get
            Set(ByVal value As cClient)
                Me.clientField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     Serializable(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.xmlMode.net/rv/")> _
    Public Class cRV_XMLInOpvragen
        Inherits cRV_XMLIn


        ''' <summary>
        ''' Holds the query this subclass adds; it is written after the inherited client element.
        ''' </summary>
        Private transactieopvragingField As cTransOpvraging

        '''<remarks/>
        Public Property transactieopvraging() As cTransOpvraging
            Get
                Return Me.transactieopvragingField
            End Get
            Set(ByVal value As cTransOpvraging)
                Me.transactieopvragingField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False)> _
    Public Class VersturenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw results array from the asynchronous call; Result reads only element 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend constructor, so only code in the same assembly creates these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, _
                 ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base stores the error, cancellation flag and user state that
            ' RaiseExceptionIfNecessary checks later.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference unchecked. A Nothing or empty array only fails when Result
            ' is read, with NullReferenceException or IndexOutOfRangeException.
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cRV_XMLOutVersturen
            Get
                ' This check must run before the cast. If the call failed it throws a
                ' TargetInvocationException wrapping Error, and if it was cancelled it throws an
                ' InvalidOperationException. So Result never returns data from a failed or
                ' cancelled call.
                Me.RaiseExceptionIfNecessary()
                ' Casts element 0; an object of another type throws InvalidCastException and a
                ' Nothing element gives Nothing. With results = {reply}, Result returns that
                ' reply.
                Return CType(Me.results(0), cRV_XMLOutVersturen)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False)> _
    Public Class OpvragenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same pattern as VersturenCompletedEventArgs; only the type that Result casts element 0
        ''' to differs.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, _
                 ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cRV_XMLOutOpvragen
            Get
                ' Throws for a failed or cancelled call before any cast. A handler that wants to
                ' avoid the exception checks Error and Cancelled first.
                Me.RaiseExceptionIfNecessary()
                ' Casts to cRV_XMLOutOpvragen. A cRV_XMLOutOpvragenV2 in element 0 would throw
                ' InvalidCastException here, since the two share only cRV_XMLOut.
                Return CType(Me.results(0), cRV_XMLOutOpvragen)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False)> _
    Public Class VersturenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, _
                 ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored unchecked, as in the other args classes; problems with the array appear only
            ' when Result is read.
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cRV_XMLOutVersturenV2
            Get
                ' Raises the stored error or cancellation before the array is touched.
                Me.RaiseExceptionIfNecessary()
                ' Returns the cRV_XMLOutVersturenV2 reply; a cRV_XMLOutVersturen in element 0
                ' would not cast, as the two share only cRV_XMLOut.
                Return CType(Me.results(0), cRV_XMLOutVersturenV2)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Runtime.InteropServices.ComVisibleAttribute(False)> _
    Public Class OpvragenV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, _
                 ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array exactly as passed.
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As cRV_XMLOutOpvragenV2
            Get
                Me.RaiseExceptionIfNecessary()
                ' Casts element 0 to cRV_XMLOutOpvragenV2, the type whose technischegegevens is
                ' cTechGegV2.
                Return CType(Me.results(0), cRV_XMLOutOpvragenV2)
            End Get
        End Property
    End Class

End Namespace
