' Holds the outcome of an APK inspection as a COM-visible data object: the inspector's card number
' and PIN, whether the vehicle was approved, the kind of recognition and six yes/no advice flags.
' Values go in through the constructors or the setters and come out through the matching
' properties, with no checks or conversions. clsVweApkSteekproef.prpAntwAPK builds one from a
' service answer with the nine-value constructor, so the airbag/belt flag stays False there. The
' adviezen property is not tied to any field of this object.
Option Explicit On
Imports System.Xml.Serialization
''' <summary>
''' The three GUID constants below fix the COM identity of the class, its interface and its events
''' interface. COM clients registered against them stop finding the class if any of them changes.
''' </summary>
<	Microsoft.VisualBasic.ComClass(clsAntwAPK.ClassId, clsAntwAPK.InterfaceId, clsAntwAPK.EventsId)> _
Public Class clsAntwAPK

	Public Const ClassId As String = "9A755BDF-C168-40BF-A282-615C7A1B00D6"
    Public Const InterfaceId As String = "45A057A2-6C5B-426D-98B1-C21F7787BB7A"
    Public Const EventsId As String = "D0A7AA0F-6DC1-46AC-B38D-28396947C157"
	
    ''' <summary>
    ''' String fields start as "" so a default-built object returns "" rather than Nothing, and the
    ''' Boolean fields start as False.
    ''' </summary>
    Dim varAntwKeurmeesterpasnummer As String = ""
    Dim varAntwKeurmeesterpincode As String = ""
    Dim varAntwGoedgekeurd As Boolean
    Dim varAntwSoorterkenning As String = ""

	Dim varAntwAdviesprofieldiepte As Boolean
	Dim varAntwAdvieslekkageschokdemper As Boolean
	Dim varAntwAdviesgeroestdeel As Boolean
	Dim varAntwAdviesslijtagespeling As Boolean
	Dim varAntwAdviesslijtagemechaniek As Boolean
    Dim varAntwAdviesAirbagGordel As Boolean

	''' <summary>
	''' Leaves every field at its initial value. A public constructor without arguments is what COM
	''' clients and serializers use to create the object.
	''' </summary>
	Public Sub New()

	End Sub

	''' <summary>
	''' Nine-value form: forwards to the full constructor with False for the airbag/belt advice, so
	''' callers that never pass that flag get False.
	''' </summary>
	Sub New(ByVal parAntwKeurmeesterpasnummer As String, ByVal parAntwKeurmeesterpincode As String, ByVal parAntwGoedgekeurd As Boolean, ByVal parAntwSoorterkenning As String, ByVal parAntwAdviesprofieldiepte As Boolean, ByVal parAntwAdvieslekkageschokdemper As Boolean, ByVal parAntwAdviesgeroestdeel As Boolean, ByVal parAntwAdviesslijtagespeling As Boolean, ByVal parAntwAdviesslijtagemechaniek As Boolean)
		Call Me.New(parAntwKeurmeesterpasnummer, parAntwKeurmeesterpincode, parAntwGoedgekeurd, parAntwSoorterkenning, parAntwAdviesprofieldiepte, parAntwAdvieslekkageschokdemper, parAntwAdviesgeroestdeel, parAntwAdviesslijtagespeling, parAntwAdviesslijtagemechaniek, False)
	End Sub

    ''' <summary>
    ''' Copies each argument into its field unchanged. A Nothing string passed here is stored as
    ''' Nothing and replaces the "" default.
    ''' </summary>
    Sub New(ByVal parAntwKeurmeesterpasnummer As String, ByVal parAntwKeurmeesterpincode As String, ByVal parAntwGoedgekeurd As Boolean, ByVal parAntwSoorterkenning As String, ByVal parAntwAdviesprofieldiepte As Boolean, ByVal parAntwAdvieslekkageschokdemper As Boolean, ByVal parAntwAdviesgeroestdeel As Boolean, ByVal parAntwAdviesslijtagespeling As Boolean, ByVal parAntwAdviesslijtagemechaniek As Boolean, ByVal parAntwAdviesAirbagGordel As Boolean)
        MyBase.New()
        varAntwKeurmeesterpasnummer = parAntwKeurmeesterpasnummer
        varAntwKeurmeesterpincode = parAntwKeurmeesterpincode
        varAntwGoedgekeurd = parAntwGoedgekeurd
        varAntwSoorterkenning = parAntwSoorterkenning
        varAntwAdviesprofieldiepte = parAntwAdviesprofieldiepte
        varAntwAdvieslekkageschokdemper = parAntwAdvieslekkageschokdemper
        varAntwAdviesgeroestdeel = parAntwAdviesgeroestdeel
        varAntwAdviesslijtagespeling = parAntwAdviesslijtagespeling
        varAntwAdviesslijtagemechaniek = parAntwAdviesslijtagemechaniek
        varAntwAdviesAirbagGordel = parAntwAdviesAirbagGordel
    End Sub

    'Het pasnummer van de keurmeester die het gekeurd heeft
    Property prpAntwKeurmeesterpasnummer() As String
        Get
            prpAntwKeurmeesterpasnummer = varAntwKeurmeesterpasnummer
        End Get
        Set(ByVal Value As String)
            varAntwKeurmeesterpasnummer = Value
        End Set
    End Property

    'De pincode van de keurmeester die het gekeurd heeft
    Property prpAntwkeurmeesterpincode() As String
        Get
            prpAntwkeurmeesterpincode = varAntwKeurmeesterpincode
        End Get
        Set(ByVal Value As String)
            varAntwKeurmeesterpincode = Value
        End Set
    End Property

    'Boolean die aangeasn of het voertuig goedgekeurd is of niet
    Property prpAntwgoedgekeurd() As Boolean
        Get
            prpAntwgoedgekeurd = varAntwGoedgekeurd
        End Get
        Set(ByVal Value As Boolean)
            varAntwGoedgekeurd = Value
        End Set
    End Property

    ''' <summary>
    ''' The getters and setters from here on read and write their field directly, with no
    ''' validation.
    ''' </summary>
    Property soorterkenning() As String
        Get
            soorterkenning = varAntwSoorterkenning
        End Get
        Set(ByVal Value As String)
            varAntwSoorterkenning = Value
        End Set
    End Property

	Property adviesprofieldiepte() As Boolean
		Get
			adviesprofieldiepte = varAntwAdviesprofieldiepte
		End Get
		Set(ByVal Value As Boolean)
			varAntwAdviesprofieldiepte = Value
		End Set
	End Property
	Property advieslekkageschokdemper() As Boolean
		Get
			advieslekkageschokdemper = varAntwAdvieslekkageschokdemper
		End Get
		Set(ByVal Value As Boolean)
			varAntwAdvieslekkageschokdemper = Value
		End Set
	End Property
	Property adviesgeroestdeel() As Boolean
		Get
			adviesgeroestdeel = varAntwAdviesgeroestdeel
		End Get
		Set(ByVal Value As Boolean)
			varAntwAdviesgeroestdeel = Value
		End Set
	End Property
	Property adviesslijtagespeling() As Boolean
		Get
			adviesslijtagespeling = varAntwAdviesslijtagespeling
		End Get
		Set(ByVal Value As Boolean)
			varAntwAdviesslijtagespeling = Value
		End Set
	End Property
	Property adviesslijtagemechaniek() As Boolean
		Get
			adviesslijtagemechaniek = varAntwAdviesslijtagemechaniek
		End Get
		Set(ByVal Value As Boolean)
			varAntwAdviesslijtagemechaniek = Value
		End Set
    End Property
    Property adviesAirbagGordel() As Boolean
        Get
            adviesAirbagGordel = varAntwAdviesAirbagGordel
        End Get
        Set(ByVal Value As Boolean)
            varAntwAdviesAirbagGordel = Value
        End Set
    End Property

    ''' <summary>
    ''' Each read returns a newly made clsAntwApkAdviezen with code "" and count 0. It is not built
    ''' from this object's fields, so changes made to the returned instance are lost on the next
    ''' read.
    ''' </summary>
    <XmlElement("adviezen")> _
Public ReadOnly Property adviezen() As clsAntwApkAdviezen
        Get
            adviezen = New clsAntwApkAdviezen
        End Get
    End Property
End Class
