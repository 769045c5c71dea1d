' Holds the answer data of a transaction in four separate COM-visible classes, each a plain
' container with one field per value and a read/write property over it. None of the four inherits
' from another; each redeclares its own fields, and their field sets nest.
' clsAntwTransactieOutputBase has seven values, clsAntwTransactieOutputV2 adds
' datumtijdeerstetoelating, clsAntwTransactieOutputV1 also adds wachttijd, and
' clsAntwTransactieOutput also adds vervaldatumkeuring. A caller fills an object either in one go
' through the parameterised constructor or through the empty constructor plus property setters. No
' member validates, converts or derives anything, so values come out exactly as they went in.
Imports System.Runtime.InteropServices

''' <summary>
''' ComClass exposes this class to COM under the three GUID constants declared just below, so COM
''' clients bind to these exact values. Changing a GUID, or reusing one from another class, breaks
''' that binding. InterfaceShadows:=True is set here and on clsAntwTransactieOutput but not on the
''' V1 and V2 classes.
''' </summary>
<ComClass(clsAntwTransactieOutputBase.ClassId, clsAntwTransactieOutputBase.InterfaceId, clsAntwTransactieOutputBase.EventsId, InterfaceShadows:=True)> _
Public Class clsAntwTransactieOutputBase
    ''' <summary>
    ''' Each of the four classes has its own ClassId, InterfaceId and EventsId triple, and none of
    ''' the twelve values repeats across the file.
    ''' </summary>
    Public Const ClassId As String = "D1D56E9A-D23B-4219-8971-960E3D6FDE3C"
    Public Const InterfaceId As String = "E40398E8-3BC1-48A0-B498-6026BC0D9942"
    Public Const EventsId As String = "636A8190-9D8D-4E9C-A674-3C15B9C9D200"

#Region "Private variables"
    ''' <summary>
    ''' The fields are Protected rather than Private, so a subclass can read and write them directly
    ''' without the properties. A field that is never assigned keeps the language default: Nothing
    ''' for String, False for Boolean and Date.MinValue for Date.
    ''' </summary>
    Protected varAntwstatuscode As String
    Protected varAntwkortemelding As String
    Protected varAntwextramelding As String
    Protected varAntwreferentieidhen As String
    Protected varAntwisteruggemeldrdw As Boolean
    Protected varAntwdatumtijdregistratierdw As Date
    Protected varAntwtransactiecoderdw As String
#End Region

#Region "publieke toegang tot klasse voor instance creation"
    ''' <summary>
    ''' Because the class also declares a parameterised constructor, VB supplies no implicit
    ''' parameterless one, so this empty New is what allows creation without arguments, as a COM
    ''' client does.
    ''' </summary>
    Public Sub New()
        ' Lege constructor (daarom hier niet nodig, maar voor de duidelijkheid)
    End Sub

    ''' <summary>
    ''' Copies each argument unchanged into its field, with no checks, so a Nothing or empty string
    ''' is stored as is. The argument order matches the field declaration order above.
    ''' </summary>
    Public Sub New(ByVal parAntwstatuscode As String, _
                    ByVal parAntwkortemelding As String, _
                    ByVal parAntwextramelding As String, _
                    ByVal parAntwreferentieidhen As String, _
                    ByVal parAntwisteruggemeldrdw As Boolean, _
                    ByVal parAntwdatumtijdregistratierdw As Date, _
                    ByVal parAntwtransactiecoderdw As String)

        ' Constructor met parameters
        varAntwstatuscode = parAntwstatuscode
        varAntwkortemelding = parAntwkortemelding
        varAntwextramelding = parAntwextramelding
        varAntwreferentieidhen = parAntwreferentieidhen
        varAntwisteruggemeldrdw = parAntwisteruggemeldrdw
        varAntwdatumtijdregistratierdw = parAntwdatumtijdregistratierdw
        varAntwtransactiecoderdw = parAntwtransactiecoderdw

    End Sub
#End Region

#Region "public properties"
    ''' <summary>
    ''' Each property below is a direct pass-through to one field. A Set after construction simply
    ''' overwrites what the constructor stored.
    ''' </summary>
    Public Property statuscode() As String
        Get
            Return varAntwstatuscode
        End Get
        Set(ByVal value As String)
            varAntwstatuscode = value
        End Set
    End Property

    Public Property kortemelding() As String
        Get
            Return varAntwkortemelding
        End Get
        Set(ByVal value As String)
            varAntwkortemelding = value
        End Set
    End Property

    Public Property extramelding() As String
        Get
            Return varAntwextramelding
        End Get
        Set(ByVal value As String)
            varAntwextramelding = value
        End Set
    End Property

    Public Property referentieidhen() As String
        Get
            Return varAntwreferentieidhen
        End Get
        Set(ByVal value As String)
            varAntwreferentieidhen = value
        End Set
    End Property

    ''' <summary>
    ''' An object built with the empty constructor reports False here until set, which cannot be
    ''' told apart from an explicitly stored False.
    ''' </summary>
    Public Property isteruggemeldrdw() As Boolean
        Get
            Return varAntwisteruggemeldrdw
        End Get
        Set(ByVal value As Boolean)
            varAntwisteruggemeldrdw = value
        End Set
    End Property

    ''' <summary>
    ''' Left unset, this returns Date.MinValue, and callers cannot distinguish that from a real
    ''' value of the same date.
    ''' </summary>
    Public Property datumtijdregistratierdw() As Date
        Get
            Return varAntwdatumtijdregistratierdw
        End Get
        Set(ByVal value As Date)
            varAntwdatumtijdregistratierdw = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the seven values. clsAntwTransactieOutputBase stops here, while the three classes
    ''' below repeat these seven and add more.
    ''' </summary>
    Public Property transactiecoderdw() As String
        Get
            Return varAntwtransactiecoderdw
        End Get
        Set(ByVal value As String)
            varAntwtransactiecoderdw = value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' Has its own GUID triple and, unlike clsAntwTransactieOutputBase, sets no InterfaceShadows.
''' </summary>
<ComClass(clsAntwTransactieOutputV2.ClassId, clsAntwTransactieOutputV2.InterfaceId, clsAntwTransactieOutputV2.EventsId)> _
Public Class clsAntwTransactieOutputV2
    Public Const ClassId As String = "3080859F-6E2B-41DA-AB0C-A48E72BF9A54"
    Public Const InterfaceId As String = "2859B9C8-84A7-4C82-BDBF-4021A1BC1AA7"
    Public Const EventsId As String = "8F2A5F83-8F82-46B7-877A-E2C2804DE927"

#Region "Private variables"
    ''' <summary>
    ''' The only value this class holds beyond the seven shared ones. It is declared apart from
    ''' them, before the common block.
    ''' </summary>
    Protected varAntwdatumtijdeerstetoelating As Date

    Protected varAntwstatuscode As String
    Protected varAntwkortemelding As String
    Protected varAntwextramelding As String
    Protected varAntwreferentieidhen As String
    Protected varAntwisteruggemeldrdw As Boolean
    Protected varAntwdatumtijdregistratierdw As Date
    Protected varAntwtransactiecoderdw As String
#End Region

#Region "publieke toegang tot klasse voor instance creation"
    ''' <summary>
    ''' Still required alongside the eight-argument constructor below, for the same reason as in
    ''' clsAntwTransactieOutputBase: no implicit parameterless constructor exists once another one
    ''' is declared.
    ''' </summary>
    Public Sub New()
        ' Lege constructor (daarom hier niet nodig, maar voor de duidelijkheid)
    End Sub

    'M93 geen versie toegevoegd
    Public Sub New(ByVal parAntwstatuscode As String, _
                    ByVal parAntwkortemelding As String, _
                    ByVal parAntwextramelding As String, _
                    ByVal parAntwreferentieidhen As String, _
                    ByVal parAntwisteruggemeldrdw As Boolean, _
                    ByVal parAntwdatumtijdregistratierdw As Date, _
                    ByVal parAntwdatumtijdeerstetoelating As Date, _
                    ByVal parAntwtransactiecoderdw As String)

        ' Constructor met parameters
        varAntwstatuscode = parAntwstatuscode
        varAntwkortemelding = parAntwkortemelding
        varAntwextramelding = parAntwextramelding
        varAntwreferentieidhen = parAntwreferentieidhen
        varAntwisteruggemeldrdw = parAntwisteruggemeldrdw
        varAntwdatumtijdregistratierdw = parAntwdatumtijdregistratierdw
        ' The 6th and 7th constructor arguments are both Date, so a caller who swaps them compiles
        ' without error. In that case datumtijdregistratierdw and datumtijdeerstetoelating
        ' silently end up holding each other's values.
        varAntwdatumtijdeerstetoelating = parAntwdatumtijdeerstetoelating
        varAntwtransactiecoderdw = parAntwtransactiecoderdw

    End Sub
#End Region

#Region "public properties"
    ''' <summary>
    ''' Same pass-through pattern as in clsAntwTransactieOutputBase, with no validation on any
    ''' setter.
    ''' </summary>
    Public Property statuscode() As String
        Get
            Return varAntwstatuscode
        End Get
        Set(ByVal value As String)
            varAntwstatuscode = value
        End Set
    End Property

    Public Property kortemelding() As String
        Get
            Return varAntwkortemelding
        End Get
        Set(ByVal value As String)
            varAntwkortemelding = value
        End Set
    End Property

    Public Property extramelding() As String
        Get
            Return varAntwextramelding
        End Get
        Set(ByVal value As String)
            varAntwextramelding = value
        End Set
    End Property

    Public Property referentieidhen() As String
        Get
            Return varAntwreferentieidhen
        End Get
        Set(ByVal value As String)
            varAntwreferentieidhen = value
        End Set
    End Property

    Public Property isteruggemeldrdw() As Boolean
        Get
            Return varAntwisteruggemeldrdw
        End Get
        Set(ByVal value As Boolean)
            varAntwisteruggemeldrdw = value
        End Set
    End Property

    Public Property datumtijdregistratierdw() As Date
        Get
            Return varAntwdatumtijdregistratierdw
        End Get
        Set(ByVal value As Date)
            varAntwdatumtijdregistratierdw = value
        End Set
    End Property

    Public Property transactiecoderdw() As String
        Get
            Return varAntwtransactiecoderdw
        End Get
        Set(ByVal value As String)
            varAntwtransactiecoderdw = value
        End Set
    End Property

    ''' <summary>
    ''' Unset, this reads as Date.MinValue, just like datumtijdregistratierdw.
    ''' </summary>
    Public Property datumtijdeerstetoelating() As Date
        Get
            Return varAntwdatumtijdeerstetoelating
        End Get
        Set(ByVal value As Date)
            varAntwdatumtijdeerstetoelating = value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' clsAntwTransactieOutputV1 carries more values than clsAntwTransactieOutputV2: it holds all eight
''' V2 values plus wachttijd. It has its own GUID triple and no InterfaceShadows.
''' </summary>
<ComClass(clsAntwTransactieOutputV1.ClassId, clsAntwTransactieOutputV1.InterfaceId, clsAntwTransactieOutputV1.EventsId)> _
Public Class clsAntwTransactieOutputV1
    Public Const ClassId As String = "E2C26654-19BA-488A-9E8B-8D2BFEF4AB96"
    Public Const InterfaceId As String = "05AFD850-A64C-4E94-8764-077B1E723924"
    Public Const EventsId As String = "08B6C336-619C-4123-B7BE-8E58F9516EBE"

#Region "Private variables"
    ''' <summary>
    ''' Stored as a String, not a number or time span, so no format is enforced or parsed anywhere
    ''' in this class.
    ''' </summary>
    Protected varAntwwachttijd As String
    Protected varAntwdatumtijdeerstetoelating As Date

    Protected varAntwstatuscode As String
    Protected varAntwkortemelding As String
    Protected varAntwextramelding As String
    Protected varAntwreferentieidhen As String
    Protected varAntwisteruggemeldrdw As Boolean
    Protected varAntwdatumtijdregistratierdw As Date
    Protected varAntwtransactiecoderdw As String
#End Region

#Region "publieke toegang tot klasse voor instance creation"
    ''' <summary>
    ''' Needed for argument-free creation because the nine-argument constructor suppresses the
    ''' implicit one.
    ''' </summary>
    Public Sub New()
        ' Lege constructor (daarom hier niet nodig, maar voor de duidelijkheid)
    End Sub

    'M93 geen versie toegevoegd
    Public Sub New(ByVal parAntwstatuscode As String, _
                    ByVal parAntwkortemelding As String, _
                    ByVal parAntwextramelding As String, _
                    ByVal parAntwreferentieidhen As String, _
                    ByVal parAntwisteruggemeldrdw As Boolean, _
                    ByVal parAntwdatumtijdregistratierdw As Date, _
                    ByVal parAntwdatumtijdeerstetoelating As Date, _
                    ByVal parAntwtransactiecoderdw As String, _
                    ByVal parAntwwachttijd As String)

        ' Constructor met parameters
        varAntwstatuscode = parAntwstatuscode
        varAntwkortemelding = parAntwkortemelding
        varAntwextramelding = parAntwextramelding
        varAntwreferentieidhen = parAntwreferentieidhen
        varAntwisteruggemeldrdw = parAntwisteruggemeldrdw
        varAntwdatumtijdregistratierdw = parAntwdatumtijdregistratierdw
        ' Arguments 6 and 7 are adjacent Date values, and arguments 8 and 9 are adjacent Strings
        ' (transactiecoderdw, then wachttijd). A swap within either pair compiles and stores the
        ' values in the wrong fields.
        varAntwdatumtijdeerstetoelating = parAntwdatumtijdeerstetoelating
        varAntwtransactiecoderdw = parAntwtransactiecoderdw
        ' wachttijd is the last parameter even though its field is declared first, so positional
        ' callers must follow the parameter list, not the field order.
        varAntwwachttijd = parAntwwachttijd

    End Sub
#End Region

#Region "public properties"
    Public Property statuscode() As String
        Get
            Return varAntwstatuscode
        End Get
        Set(ByVal value As String)
            varAntwstatuscode = value
        End Set
    End Property

    Public Property kortemelding() As String
        Get
            Return varAntwkortemelding
        End Get
        Set(ByVal value As String)
            varAntwkortemelding = value
        End Set
    End Property

    Public Property extramelding() As String
        Get
            Return varAntwextramelding
        End Get
        Set(ByVal value As String)
            varAntwextramelding = value
        End Set
    End Property

    Public Property referentieidhen() As String
        Get
            Return varAntwreferentieidhen
        End Get
        Set(ByVal value As String)
            varAntwreferentieidhen = value
        End Set
    End Property

    Public Property isteruggemeldrdw() As Boolean
        Get
            Return varAntwisteruggemeldrdw
        End Get
        Set(ByVal value As Boolean)
            varAntwisteruggemeldrdw = value
        End Set
    End Property

    Public Property datumtijdregistratierdw() As Date
        Get
            Return varAntwdatumtijdregistratierdw
        End Get
        Set(ByVal value As Date)
            varAntwdatumtijdregistratierdw = value
        End Set
    End Property

    Public Property transactiecoderdw() As String
        Get
            Return varAntwtransactiecoderdw
        End Get
        Set(ByVal value As String)
            varAntwtransactiecoderdw = value
        End Set
    End Property

    ''' <summary>
    ''' Same as in clsAntwTransactieOutputV2: a plain Date pass-through that defaults to
    ''' Date.MinValue.
    ''' </summary>
    Public Property datumtijdeerstetoelating() As Date
        Get
            Return varAntwdatumtijdeerstetoelating
        End Get
        Set(ByVal value As Date)
            varAntwdatumtijdeerstetoelating = value
        End Set
    End Property

    ' M84 / Rel 6.5
    Public Property wachttijd() As String
        Get
            ' Returns Nothing when neither the constructor nor the setter has supplied a value.
            Return varAntwwachttijd
        End Get
        Set(ByVal value As String)
            varAntwwachttijd = value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' The largest of the four containers, with ten values: the nine of clsAntwTransactieOutputV1 plus
''' vervaldatumkeuring. Like clsAntwTransactieOutputBase, it sets InterfaceShadows:=True.
''' </summary>
<ComClass(clsAntwTransactieOutput.ClassId, clsAntwTransactieOutput.InterfaceId, clsAntwTransactieOutput.EventsId, InterfaceShadows:=True)> _
Public Class clsAntwTransactieOutput
    Public Const ClassId As String = "814472CC-38D5-4B09-A9B0-E93F0CDE2EDC"
    Public Const InterfaceId As String = "96DE26E0-BDF9-4E4C-AE61-2B16C8A29C67"
    Public Const EventsId As String = "54763DC4-E639-4F86-BE34-88F3C7428AB4"

#Region "Private variables"
    ''' <summary>
    ''' The only value not found in any other class here. It is declared first in the field list.
    ''' </summary>
    Protected varAntwvervaldatumkeuring As Date

    Protected varAntwwachttijd As String
    Protected varAntwdatumtijdeerstetoelating As Date

    Protected varAntwstatuscode As String
    Protected varAntwkortemelding As String
    Protected varAntwextramelding As String
    Protected varAntwreferentieidhen As String
    Protected varAntwisteruggemeldrdw As Boolean
    Protected varAntwdatumtijdregistratierdw As Date
    Protected varAntwtransactiecoderdw As String
#End Region

#Region "publieke toegang tot klasse voor instance creation"
    ''' <summary>
    ''' Required for argument-free and COM creation, since the ten-argument constructor removes the
    ''' implicit parameterless one.
    ''' </summary>
    Public Sub New()
        ' Lege constructor (daarom hier niet nodig, maar voor de duidelijkheid)
    End Sub

    'M93 geen versie toegevoegd
    Public Sub New(ByVal parAntwstatuscode As String, _
                    ByVal parAntwkortemelding As String, _
                    ByVal parAntwextramelding As String, _
                    ByVal parAntwreferentieidhen As String, _
                    ByVal parAntwisteruggemeldrdw As Boolean, _
                    ByVal parAntwdatumtijdregistratierdw As Date, _
                    ByVal parAntwdatumtijdeerstetoelating As Date, _
                    ByVal parAntwvervaldatumkeuring As Date, _
                    ByVal parAntwtransactiecoderdw As String, _
                    ByVal parAntwwachttijd As String)

        ' Constructor met parameters
        varAntwstatuscode = parAntwstatuscode
        varAntwkortemelding = parAntwkortemelding
        varAntwextramelding = parAntwextramelding
        varAntwreferentieidhen = parAntwreferentieidhen
        varAntwisteruggemeldrdw = parAntwisteruggemeldrdw
        varAntwdatumtijdregistratierdw = parAntwdatumtijdregistratierdw
        varAntwdatumtijdeerstetoelating = parAntwdatumtijdeerstetoelating
        ' Positionally, arguments 6, 7 and 8 are three consecutive Dates: registration, then first
        ' admission (eerstetoelating), then vervaldatumkeuring. Arguments 9 and 10 are
        ' transactiecoderdw and wachttijd. Passing the dates as A, B, C stores A, B and C in that
        ' order, and any permutation still compiles, so the order must be checked by hand.
        varAntwvervaldatumkeuring = parAntwvervaldatumkeuring
        varAntwtransactiecoderdw = parAntwtransactiecoderdw
        ' The assignment order has no effect, because each field is written exactly once from its
        ' own parameter.
        varAntwwachttijd = parAntwwachttijd

    End Sub
#End Region

#Region "public properties"
    Public Property statuscode() As String
        Get
            Return varAntwstatuscode
        End Get
        Set(ByVal value As String)
            varAntwstatuscode = value
        End Set
    End Property

    Public Property kortemelding() As String
        Get
            Return varAntwkortemelding
        End Get
        Set(ByVal value As String)
            varAntwkortemelding = value
        End Set
    End Property

    Public Property extramelding() As String
        Get
            Return varAntwextramelding
        End Get
        Set(ByVal value As String)
            varAntwextramelding = value
        End Set
    End Property

    Public Property referentieidhen() As String
        Get
            Return varAntwreferentieidhen
        End Get
        Set(ByVal value As String)
            varAntwreferentieidhen = value
        End Set
    End Property

    Public Property isteruggemeldrdw() As Boolean
        Get
            Return varAntwisteruggemeldrdw
        End Get
        Set(ByVal value As Boolean)
            varAntwisteruggemeldrdw = value
        End Set
    End Property

    Public Property datumtijdregistratierdw() As Date
        Get
            Return varAntwdatumtijdregistratierdw
        End Get
        Set(ByVal value As Date)
            varAntwdatumtijdregistratierdw = value
        End Set
    End Property

    Public Property transactiecoderdw() As String
        Get
            Return varAntwtransactiecoderdw
        End Get
        Set(ByVal value As String)
            varAntwtransactiecoderdw = value
        End Set
    End Property

    Public Property datumtijdeerstetoelating() As Date
        Get
            Return varAntwdatumtijdeerstetoelating
        End Get
        Set(ByVal value As Date)
            varAntwdatumtijdeerstetoelating = value
        End Set
    End Property

    ' M84 / Rel 6.5
    Public Property wachttijd() As String
        Get
            Return varAntwwachttijd
        End Get
        Set(ByVal value As String)
            varAntwwachttijd = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other Date properties, this returns Date.MinValue until a value is supplied, and
    ''' its setter accepts any Date unchecked.
    ''' </summary>
    Public Property vervaldatumkeuring() As Date
        Get
            Return varAntwvervaldatumkeuring
        End Get
        Set(ByVal value As Date)
            varAntwvervaldatumkeuring = value
        End Set
    End Property
#End Region

End Class
