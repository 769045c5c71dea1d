' Groups six values into a COM-visible object: five strings (kenteken, meldcode, merk, modeltype,
' chassisnummer) and the integer kilometerstand, each with its own read/write property. It can be
' filled in one step through the six-argument constructor, or field by field after the
' parameterless one. Nothing is validated or derived, so each getter returns exactly what was last
' stored.
Imports System.Math
Imports <xmlns:ns="http://vwe.nl/diensten/nap/">
Imports <xmlns:SOAP="http://schemas.xmlsoap.org/soap/envelope/">
Imports <xmlns:xsd="http://www.w3.org/2001/XMLSchema-instance">

<ComClass(clsAntwVoertuigSimple.ClassId, clsAntwVoertuigSimple.InterfaceId, clsAntwVoertuigSimple.EventsId)> _
Public Class clsAntwVoertuigSimple

    Public Const ClassId As String = "946EBB3A-EE0A-4A2F-9B2F-146AAA2F8981"
    Public Const InterfaceId As String = "30C22D9A-4302-4B36-B36D-BE4A320C7686"
    Public Const EventsId As String = "C18B9DA6-F7A4-4454-953D-FB5E08527AC1"

    Private varAntwkenteken As String = ""
    Private varAntwmeldcode As String = ""
    Private varAntwmerk As String = ""
    Private varAntwmodeltype As String = ""
    Private varAntwchassisnummer As String = ""
    ''' <summary>
    ''' Has no initializer, so it reads 0 until it is set. The string fields differ: they start as
    ''' empty strings rather than Nothing.
    ''' </summary>
    Private varAntwkilometerstand As Integer

    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Argument order matters because five of the parameters share the String type. Swapping merk
    ''' and modeltype, for example, still compiles and stores each value under the other property.
    ''' </summary>
    Public Sub New(ByVal parAntwkenteken As String, _
        ByVal parAntwmeldcode As String, ByVal parAntwmerk As String, ByVal parAntwmodeltype As String, ByVal parAntwchassisnummer As String, _
        ByVal parAntwkilometerstand As Integer)

        varAntwkenteken = parAntwkenteken
        varAntwmeldcode = parAntwmeldcode
        varAntwmerk = parAntwmerk
        varAntwmodeltype = parAntwmodeltype
        varAntwchassisnummer = parAntwchassisnummer
        varAntwkilometerstand = parAntwkilometerstand

    End Sub

    Public Property kenteken() As String
        Get
            kenteken = varAntwkenteken
        End Get
        Set(ByVal value As String)
            ' The setters store the value exactly as given, including Nothing. A caller that
            ' relies on the empty-string default must pass "" itself.
            varAntwkenteken = value
        End Set
    End Property
    Public Property meldcode() As String
        Get
            meldcode = varAntwmeldcode
        End Get
        Set(ByVal value As String)
            varAntwmeldcode = value
        End Set
    End Property
    Public Property merk() As String
        Get
            merk = varAntwmerk
        End Get
        Set(ByVal value As String)
            varAntwmerk = value
        End Set
    End Property
    Public Property modeltype() As String
        Get
            modeltype = varAntwmodeltype
        End Get
        Set(ByVal value As String)
            varAntwmodeltype = value
        End Set
    End Property
    Public Property chassisnummer() As String
        Get
            chassisnummer = varAntwchassisnummer
        End Get
        Set(ByVal value As String)
            varAntwchassisnummer = value
        End Set
    End Property
    Public Property kilometerstand() As Integer
        Get
            kilometerstand = varAntwkilometerstand
        End Get
        Set(ByVal value As Integer)
            varAntwkilometerstand = value
        End Set
    End Property
End Class
