' Collects the data of one vehicle inspection report through its properties and mtdAddAdvies,
' sends it with mtdAPKMelden through the apk.wsAPK web service proxy, and exposes the answer
' through the prpAntw members. mtdAPKMelden builds a cAPK_XMLInVersturenV3 request from the stored
' fields and the caller's general settings object, then calls VersturenV3. After the call it
' either records a clsVweXmlError in PrpVweXmlError or keeps the parts of the response in the
' varAntw fields. The answer wrappers read those fields, so most of them need a successful send
' first.
Imports System.Web.Services.Protocols

Imports brilariaControls1000.modEnum
Imports brilariaMethods1000.modMsgBox
Imports torvoDex.modOmniXmlUtilities
Imports torvoDex.nl.vwe.diensten

''' <summary>
''' The three GUID constants fix the COM identities of the class, its interface and its events, so
''' COM clients that are already registered depend on them staying unchanged.
''' </summary>
<ComClass(clsVweApkMelden.ClassId, clsVweApkMelden.InterfaceId, clsVweApkMelden.EventsId)> _
Public Class clsVweApkMelden
    Public Const ClassId As String = "079B154A-AF7A-46BA-BE6D-27A8B0709F56"
    Public Const InterfaceId As String = "86CEAA8B-E94B-4F1C-921A-B4497F85F362"
    Public Const EventsId As String = "AA2BD6D2-36D5-445C-A57F-FFA4233C2C6B"
    ''' <summary>
    ''' Passed to mtdSetupVweConnectionProperties as the service name when mtdAPKMelden prepares the
    ''' proxy.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweApk"

    Private varKENTEKEN As String = "", varMELDCODE As String = ""
    Private varMERK As String = "", varMODELTYPE As String = "", varCHASSISNUMMER As String = ""
    Private varKILOMETERSTAND As Integer
    Private varKeurmeesterPasnummer As String = ""
    Private varkeurmeesterpincode As String = ""
    Private varsoorterkenning As String = ""
    Private varAdviesgeroestdeel As Boolean
    Private varAdvieslekkageschokdemper As Boolean
    Private varAdviesprofieldiepte As Boolean
    Private varAdviesslijtagemechaniek As Boolean
    Private varAdviesslijtagespeling As Boolean
    Private varadviespunten As nl.vwe.diensten.apk.Adviespunt
    Private varGOEDGEKEURD As Boolean

    Private varVweXmlError As clsVweXmlError
    Private varAntwApkV2 As nl.vwe.diensten.apk.cApkInvoerV2
    Private varAntwLoginResult As nl.vwe.diensten.apk.cLoginResult
    Private varAntwAFKEURCODE As nl.vwe.diensten.apk.cSessie
    Private varAntwNieuwsBericht() As nl.vwe.diensten.apk.CNieuwsBericht
    Private varAntwClient As nl.vwe.diensten.apk.cClient
    Private varAntwTransactieOutput As nl.vwe.diensten.apk.cTransactieOutput
    Private varAntwVoertuigSimple As nl.vwe.diensten.apk.cVoertuigAPKV3
    Private varAntwTransactieType As String = "", varAntwEINDEQUARANTAINETIJD As String = "", varAntwKENTEKEN As String = "", varAntwKILOMETERSTAND As String = "", varAntwKORTEMELDINGRDW As String = "", varAntwMELDCODE As String = "", varAntwMELDING As nl.rdc.diensten.apk.MeldingtextAntwoord, varAntwPASNUMMERKEURMEESTER As String = "", varAntwREPARATIEAANTAL As nl.rdc.diensten.apk.ReparatieaantalArray, varAntwREPARATIECODE As nl.rdc.diensten.apk.ReparatiecodeArray, varAntwSOORTERKENNING As String = "", varAntwSTEEKPROEF As String = "", varAntwTIJDMELDING As String = "", varAntwTRANSACTIECODERDW As String = "", varAntwVERVALDATUMKEURING As String = ""

    ''' <summary>
    ''' Both advice arrays start with one empty slot, while varAdviesArrayCount starts at 0. The
    ''' count, not the array length, is the number of advice entries.
    ''' </summary>
    Private varAdviesCode() As String = New String(0) {}
    Private varAdviesCount() As Short = New Short(0) {}
    Private varAdviesArrayCount As Integer = 0

    ''' <summary>
    ''' Holds the outcome of the last send. mtdAPKMelden sets it to Nothing on success and to a
    ''' fatal clsVweXmlError otherwise. Every setter in this class skips the assignment when the
    ''' value is unchanged.
    ''' </summary>
    Public Property PrpVweXmlError() As clsVweXmlError
        Get
            PrpVweXmlError = varVweXmlError
        End Get
        Set(ByVal Value As clsVweXmlError)
            If varVweXmlError = Value Then Exit Property
            varVweXmlError = Value
        End Set
    End Property
    Public Property prpKENTEKEN() As String
        Get
            prpKENTEKEN = varKENTEKEN
        End Get
        Set(ByVal Value As String)
            If varKENTEKEN = Value Then Exit Property
            varKENTEKEN = Value
        End Set
    End Property
    Public Property prpMELDCODE() As String
        Get
            prpMELDCODE = varMELDCODE
        End Get
        Set(ByVal Value As String)
            If varMELDCODE = Value Then Exit Property
            varMELDCODE = Value
        End Set
    End Property
    Public Property prpMERK() As String
        Get
            prpMERK = varMERK
        End Get
        Set(ByVal Value As String)
            If varMERK = Value Then Exit Property
            varMERK = Value
        End Set
    End Property
    Public Property prpMODELTYPE() As String
        Get
            prpMODELTYPE = varMODELTYPE
        End Get
        Set(ByVal Value As String)
            If varMODELTYPE = Value Then Exit Property
            varMODELTYPE = Value
        End Set
    End Property
    Public Property prpCHASSISNUMMER() As String
        Get
            prpCHASSISNUMMER = varCHASSISNUMMER
        End Get
        Set(ByVal Value As String)
            If varCHASSISNUMMER = Value Then Exit Property
            varCHASSISNUMMER = Value
        End Set
    End Property

    Public Property prpKILOMETERSTAND() As Integer
        Get
            prpKILOMETERSTAND = varKILOMETERSTAND
        End Get
        Set(ByVal Value As Integer)
            If varKILOMETERSTAND = Value Then Exit Property
            varKILOMETERSTAND = Value
        End Set
    End Property
    Public Property prpKeurmeesterPasnummer() As String
        Get
            prpKeurmeesterPasnummer = varKeurmeesterPasnummer
        End Get
        Set(ByVal Value As String)
            If varKeurmeesterPasnummer = Value Then Exit Property
            varKeurmeesterPasnummer = Value
        End Set
    End Property
    Public Property prpkeurmeesterpincode() As String
        Get
            prpkeurmeesterpincode = varkeurmeesterpincode
        End Get
        Set(ByVal Value As String)
            If varkeurmeesterpincode = Value Then Exit Property
            varkeurmeesterpincode = Value
        End Set
    End Property
    Public Property prpsoorterkenning() As String
        Get
            prpsoorterkenning = varsoorterkenning
        End Get
        Set(ByVal Value As String)
            If varsoorterkenning = Value Then Exit Property
            varsoorterkenning = Value
        End Set
    End Property

    Public Property prpAdviesgeroestdeel As Boolean
        Get
            Return varAdviesgeroestdeel
        End Get
        Set(ByVal value As Boolean)
            If varAdviesgeroestdeel = value Then Exit Property
            varAdviesgeroestdeel = value
        End Set
    End Property
    Public Property prpAdvieslekkageschokdemper As Boolean
        Get
            Return varAdvieslekkageschokdemper
        End Get
        Set(ByVal value As Boolean)
            If varAdvieslekkageschokdemper = value Then Exit Property
            varAdvieslekkageschokdemper = value
        End Set
    End Property
    Public Property prpAdviesprofieldiepte As Boolean
        Get
            Return varAdviesprofieldiepte
        End Get
        Set(ByVal value As Boolean)
            If varAdviesprofieldiepte = value Then Exit Property
            varAdviesprofieldiepte = value
        End Set
    End Property
    Public Property prpAdviesslijtagemechaniek As Boolean
        Get
            Return varAdviesslijtagemechaniek
        End Get
        Set(ByVal value As Boolean)
            If varAdviesslijtagemechaniek = value Then Exit Property
            varAdviesslijtagemechaniek = value
        End Set
    End Property
    Public Property prpAdviesslijtagespeling As Boolean
        Get
            Return varAdviesslijtagespeling
        End Get
        Set(ByVal value As Boolean)
            If varAdviesslijtagespeling = value Then Exit Property
            varAdviesslijtagespeling = value
        End Set
    End Property

    Public Property prpGOEDGEKEURD As Boolean
        Get
            Return varGOEDGEKEURD
        End Get
        Set(ByVal value As Boolean)
            If varGOEDGEKEURD = value Then Exit Property
            varGOEDGEKEURD = value
        End Set
    End Property
    ''' <summary>
    ''' Appends one advice entry and returns the new count. Each call grows both arrays by one
    ''' through ReDim Preserve, so duplicates are kept as separate entries. The first call reuses
    ''' the initial slot: count 0 gives ReDim (0), the entry goes at index 0, and the call returns
    ''' 1. Nothing in this class removes entries.
    ''' </summary>
    Public Function mtdAddAdvies(ByVal parAdviesCode As String, ByVal parAdviesCount As Short) As Integer
        ReDim Preserve varAdviesCode(varAdviesArrayCount)
        ReDim Preserve varAdviesCount(varAdviesArrayCount)
        varAdviesCode(varAdviesArrayCount) = parAdviesCode
        varAdviesCount(varAdviesArrayCount) = parAdviesCount
        varAdviesArrayCount += 1
        Return (varAdviesArrayCount)
    End Function
    ''' <summary>
    ''' Sends one inspection report and stores the answer. The request is filled in order: client
    ''' data from the caller, then vehicle, advice flags, repair points and inspector data. The
    ''' proxy's connection is then set up, and the result is classified after the call.
    ''' </summary>
    Public Sub mtdAPKMelden(ByRef parVweAlgemeen As clsVweXmlAlgemeen)
        Dim varAPKV3 As New apk.wsAPK()
        Dim varAPK_XMLInVersturen As New apk.cAPK_XMLInVersturenV3()
        Dim varAPK_XMLOutVersturen As apk.cAPK_XMLOutVersturenV3 = Nothing

        ' Keeps the caller's general settings object in varVweAlgemeen for later use by this
        ' instance.
        varVweAlgemeen = parVweAlgemeen
        With varAPK_XMLInVersturen
            ' The caller's settings object fills the client section, which carries the
            ' authentication that the answer's client part later echoes back.
            parVweAlgemeen.mtdVweAlgemeenApk(.client)
            .voertuig = New apk.cVoertuigAPKV3()
            With .voertuig
                .chassisnummer = varCHASSISNUMMER
                .kenteken = varKENTEKEN
                ' The distance unit is always sent as kilometres, so prpKILOMETERSTAND must hold a
                ' kilometre reading.
                .afstandseenheidtellerstand = "Kilometers"
                .tellerstand = varKILOMETERSTAND
                .meldcode = varMELDCODE
                .merk = varMERK
                .modeltype = varMODELTYPE
            End With

            .apk = New apk.cApkInvoerV2()
            ' The five advice flags are passed in the order profieldiepte, lekkageschokdemper,
            ' geroestdeel, slijtagespeling, slijtagemechaniek. prpAntwAPK reads them back with the
            ' Get counterpart in the same order, so both calls must change together.
            mtdVweDienstenApkAdviespuntenSet(.apk, varAdviesprofieldiepte, varAdvieslekkageschokdemper, _
                                                varAdviesgeroestdeel, varAdviesslijtagespeling, varAdviesslijtagemechaniek)
            With .apk
                .goedgekeurd = varGOEDGEKEURD
                ' With no advice added the upper bound is -1, which gives an empty array, and the
                ' loop below does not run. With three entries the bound is 2, and indexes 0 to 2
                ' are copied.
                ReDim .reparatiepunten(varAdviesArrayCount - 1)
                For intLoop As Integer = 0 To varAdviesArrayCount - 1
                    .reparatiepunten(intLoop) = New apk.Reparatiepunt()
                    .reparatiepunten(intLoop).aantal = varAdviesCount(intLoop)
                    .reparatiepunten(intLoop).code = varAdviesCode(intLoop)
                Next
                .keurmeesterpasnummer = varKeurmeesterPasnummer
                .keurmeesterpincode = varkeurmeesterpincode
                .soorterkenning = varsoorterkenning
            End With
        End With

        ' A non-empty EasyKey code on the settings object switches the connection setup to its
        ' EasyKey mode.
        Dim blnEasyKey As Boolean = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)
        modOmniXmlUtilities.mtdSetupVweConnectionProperties(varAPKV3, conServiceNameIntern, blnEasyKey)
        ' Clears any error from an earlier send, so that a fresh error set in the catch can be
        ' told apart in the checks below.
        PrpVweXmlError = Nothing
        Try
            ' If VersturenV3 throws, nothing is assigned, and the response variable keeps its
            ' Nothing value from its declaration.
            varAPK_XMLOutVersturen = varAPKV3.VersturenV3(varAPK_XMLInVersturen)
        Catch Execpt As Exception
            If varAPK_XMLOutVersturen IsNot Nothing Then
                If varAPK_XMLOutVersturen.loginresult IsNot Nothing Then
                    PrpVweXmlError = New clsVweXmlError(varAPK_XMLOutVersturen.loginresult.code, varAPK_XMLOutVersturen.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                Else
                    PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
                End If
            Else
                PrpVweXmlError = New clsVweXmlError(-1, Execpt.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        End Try
        ' The final outcome is decided here. With no response, an error already set in the catch
        ' is kept; otherwise "Missend aanroep resultaat" is recorded. A response without a login
        ' result counts as unrecognised. A non-zero login code becomes the error with the
        ' service's own code and message. Only code 0 counts as success.
        If varAPK_XMLOutVersturen Is Nothing Then
            If PrpVweXmlError Is Nothing Then PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        ElseIf varAPK_XMLOutVersturen.loginresult Is Nothing Then
            PrpVweXmlError = New clsVweXmlError(-1, "De vorm van het resultaat wordt niet herkend.", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        ElseIf varAPK_XMLOutVersturen.loginresult.code <> 0 Then
            PrpVweXmlError = New clsVweXmlError(varAPK_XMLOutVersturen.loginresult.code, varAPK_XMLOutVersturen.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
        Else
            PrpVweXmlError = Nothing
            varAntwApkV2 = varAPK_XMLOutVersturen.apk
            varAntwClient = varAPK_XMLOutVersturen.client
            varAntwLoginResult = varAPK_XMLOutVersturen.loginresult
            varAntwNieuwsBericht = varAPK_XMLOutVersturen.nieuwsberichten
            varAntwTransactieOutput = varAPK_XMLOutVersturen.transactie
            varAntwTransactieType = varAPK_XMLOutVersturen.transactietype
            varAntwVoertuigSimple = varAPK_XMLOutVersturen.voertuig
        End If
    End Sub
#Region "Algemene Prop© en functies"
    Public Property prpAntwTransactieType() As String
        Get
            prpAntwTransactieType = varAntwTransactieType
        End Get
        Set(ByVal Value As String)
            If varAntwTransactieType = Value Then Exit Property
            varAntwTransactieType = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new clsAntwAPK on each read from the stored answer. The advice flags are unpacked
    ''' in the same order used when sending. With no successful send, varAntwApkV2 is Nothing and
    ''' reading its fields throws.
    ''' </summary>
    Public ReadOnly Property prpAntwAPK() As clsAntwAPK
        Get
            Dim blngeroestdeel, blnlekkageschokdemper, blnprofieldiepte, blnslijtagemechaniek, blnslijtagespeling As Boolean
            mtdVweDienstenApkAdviespuntenGet(varAntwApkV2, blnprofieldiepte, blnlekkageschokdemper, blngeroestdeel, blnslijtagespeling, blnslijtagemechaniek)
            Return (New clsAntwAPK(varAntwApkV2.keurmeesterpasnummer, varAntwApkV2.keurmeesterpincode, _
                                   varAntwApkV2.goedgekeurd, varAntwApkV2.soorterkenning, _
                                   blnprofieldiepte, blnlekkageschokdemper, blngeroestdeel, blnslijtagespeling, blnslijtagemechaniek))
        End Get
    End Property
    ''' <summary>
    ''' Declared as Object but always returns a clsAntwClient. The customer number is converted to
    ''' text, and every nested part of the stored client (authentication, end user, reference,
    ''' session) must be present.
    ''' </summary>
    Public ReadOnly Property prpAntwClient() As Object
        Get
            With varAntwClient
                Return (New clsAntwClient(.authenticatie.eindgebruiker.easykeycode, _
                                          .authenticatie.eindgebruiker.klantnummer.ToString, _
                                          .authenticatie.eindgebruiker.inlognaam, _
                                          .authenticatie.eindgebruiker.wachtwoord, _
                                          .referentie.info, _
                                          .sessie.sessionkey))
            End With
        End Get
    End Property
    Public ReadOnly Property prpAntwLoginResult() As clsAntwLoginResult
        Get
            With varAntwLoginResult
                Return (New clsAntwLoginResult(.code, .melding))
            End With
        End Get
    End Property
    ''' <summary>
    ''' Returns 0 when the answer held no news messages or nothing has been received yet.
    ''' </summary>
    Public ReadOnly Property prpAntwNieuwsBerichtCount() As Integer
        Get
            If varAntwNieuwsBericht Is Nothing Then Return (0)
            Return (varAntwNieuwsBericht.Length)
        End Get
    End Property
    ''' <summary>
    ''' Uses a zero-based index. Any exception, such as an index out of range or no stored messages,
    ''' is swallowed and gives Nothing.
    ''' </summary>
    Public Function prpAntwNieuwsBericht(ByVal parIndex As Integer) As clsAntwNieuwsBericht
        Try
            With varAntwNieuwsBericht(parIndex)
                Return (New clsAntwNieuwsBericht(.kop, .bericht))
            End With
        Catch ex As Exception
            Return (Nothing)
        End Try
    End Function
    Public ReadOnly Property prpAntwTransactieOutput() As clsAntwTransactieOutput
        Get
            With varAntwTransactieOutput
                Return (New clsAntwTransactieOutput(.statuscode, .kortemelding, .extramelding, _
                                                    .referentieidhen, .isteruggemeldrdw, .datumtijdregistratierdw, .datumtijdeerstetoelating, _
                                                    .vervaldatumkeuring, .transactiecoderdw, .wachttijd))
            End With
        End Get
    End Property
    Public ReadOnly Property prpAntwVoertuigSimple() As clsAntwVoertuigSimple
        Get
            With varAntwVoertuigSimple
                Return (New clsAntwVoertuigSimple(.kenteken, .meldcode, .merk, .modeltype, .chassisnummer, .tellerstand))
            End With
        End Get
    End Property
#End Region
#Region "Algemene Prop© en functies adviezen"
    ''' <summary>
    ''' Counts the repair points returned by the service, not the ones added locally. It returns 0
    ''' when there is no answer or no repair point array.
    ''' </summary>
    Public ReadOnly Property prpAntwAdviezenCount() As Integer
        Get
            If varAntwApkV2 Is Nothing Then Return (0)
            If varAntwApkV2.reparatiepunten Is Nothing Then Return (0)
            Return (varAntwApkV2.reparatiepunten.Length)
        End Get
    End Property
    ''' <summary>
    ''' Zero-based and unguarded: an index out of range, or a call before a successful send, throws
    ''' instead of returning Nothing.
    ''' </summary>
    Public Function prpAntwAdviezen(ByVal parIndex As Integer) As clsAntwApkAdviezen
        With varAntwApkV2.reparatiepunten(parIndex)
            Return (New clsAntwApkAdviezen(.code, .aantal))
        End With
    End Function
#End Region
#Region "Interne PROC's"
    ''' <summary>
    ''' Shows one locally added advice entry, using a one-based index that is clamped into range.
    ''' </summary>
    Public Sub mtdMsgBoxAdvies(ByVal parIndex As Integer)
        If varAdviesArrayCount = 0 Then
            MsgBox("Geen advies aanwezig.", MsgBoxStyle.Information, "FendaVel")
        Else
            ' The index is clamped to between 1 and the count, then made zero-based. With 3
            ' entries, parIndex 5 becomes 3 and shows index 2, while parIndex 0 or a negative
            ' value becomes 1 and shows index 0.
            Dim intIndex As Integer = Math.Min(parIndex, varAdviesArrayCount)
            intIndex = Math.Max(intIndex, 1)
            intIndex -= 1
            ' Shows the code and the count separated by two spaces, under the fixed caption used
            ' by both messages.
            MsgBox(varAdviesCode(intIndex) & "  " & varAdviesCount(intIndex), MsgBoxStyle.Information, "FendaVel")
        End If
    End Sub
#End Region
End Class
