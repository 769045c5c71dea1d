''' <summary>
''' One soot measurement (cRoetmeet) of the VWE RV answer, as clsVweRV.prpAntwRoetmeet hands it to COM clients.
''' </summary>
<ComClass(clsVweRoetmeet.ClassId, clsVweRoetmeet.InterfaceId, clsVweRoetmeet.EventsId)> _
Public Class clsVweRoetmeet

    ''' <summary>
    ''' The three GUIDs give the class, its COM interface and its COM event interface a fixed
    ''' identity through the ComClass attribute; COM clients that are bound to these values stop
    ''' finding the class if they change, so keep them as they are when editing.
    ''' </summary>
    Public Const ClassId As String = "F900602D-F8A4-4375-B7B1-3F403F4A2E82"
    Public Const InterfaceId As String = "93DCC500-0B2E-4F1F-B1FF-8BC898DFD3B6"
    Public Const EventsId As String = "D6C70D62-E731-4F7F-9BFA-59F5E01DA11F"

    ''' <summary>
    ''' The string fields start as "" rather than Nothing, so an object made by the parameterless
    ''' constructor or from Nothing gives "" for every text property and 0 for every number.
    ''' </summary>
    Private varAntwmotorcode As String = ""
    Private varAntwvermogen As Integer
    Private varAntwverschilspec As String = ""
    Private varAntwplaatscode As String = ""
    Private varAntwolietemperatuurog As Integer
    Private varAntwolietemperatuurtest As Integer
    Private varAntwtoerenstationairog As Integer
    Private varAntwtoerenstationairbg As Integer
    Private varAntwtoerenafregelingog As Integer
    Private varAntwtoerenafregelingbg As Integer
    Private varAntwroetuitstoot As Single

    ''' <summary>
    ''' The parameterless constructor lets COM clients create the class; the values then stay empty.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Copies the values of one measurement; Nothing leaves them empty.
    ''' </summary>
    Public Sub New(ByVal parAntw As nl.vwe.xmlmode_easyRV.cRoetmeet)
        ' Leaving before the With block matters: reading any member of a Nothing measurement would
        ' throw a NullReferenceException.
        If parAntw Is Nothing Then Exit Sub
        With parAntw
            ' Each value is taken over once here and no field keeps parAntw, so after construction
            ' the object no longer depends on the cRoetmeet it came from.
            varAntwmotorcode = .motorcode
            varAntwvermogen = .vermogen
            varAntwverschilspec = .verschilspec
            varAntwplaatscode = .plaatscode
            varAntwolietemperatuurog = .olietemperatuurog
            varAntwolietemperatuurtest = .olietemperatuurtest
            varAntwtoerenstationairog = .toerenstationairog
            varAntwtoerenstationairbg = .toerenstationairbg
            varAntwtoerenafregelingog = .toerenafregelingog
            varAntwtoerenafregelingbg = .toerenafregelingbg
            varAntwroetuitstoot = .roetuitstoot
        End With
    End Sub

    ''' <summary>
    ''' The properties below are read-only and only return the fields filled in the constructor, so
    ''' a COM client sees one fixed measurement and cannot change it.
    ''' </summary>
    Public ReadOnly Property prpMotorcode() As String
        Get
            Return varAntwmotorcode
        End Get
    End Property

    Public ReadOnly Property prpVermogen() As Integer
        Get
            Return varAntwvermogen
        End Get
    End Property

    Public ReadOnly Property prpVerschilspec() As String
        Get
            Return varAntwverschilspec
        End Get
    End Property

    Public ReadOnly Property prpPlaatscode() As String
        Get
            Return varAntwplaatscode
        End Get
    End Property

    Public ReadOnly Property prpOlietemperatuurog() As Integer
        Get
            Return varAntwolietemperatuurog
        End Get
    End Property

    Public ReadOnly Property prpOlietemperatuurtest() As Integer
        Get
            Return varAntwolietemperatuurtest
        End Get
    End Property

    Public ReadOnly Property prpToerenstationairog() As Integer
        Get
            Return varAntwtoerenstationairog
        End Get
    End Property

    Public ReadOnly Property prpToerenstationairbg() As Integer
        Get
            Return varAntwtoerenstationairbg
        End Get
    End Property

    Public ReadOnly Property prpToerenafregelingog() As Integer
        Get
            Return varAntwtoerenafregelingog
        End Get
    End Property

    Public ReadOnly Property prpToerenafregelingbg() As Integer
        Get
            Return varAntwtoerenafregelingbg
        End Get
    End Property

    Public ReadOnly Property prpRoetuitstoot() As Single
        Get
            Return varAntwroetuitstoot
        End Get
    End Property

End Class
