' Looks up one vehicle in the VWE TVI web service by kenteken and meldcode, and exposes the answer
' to COM clients as string properties. A caller sets prpKenteken and prpMeldcode first, then calls
' mtdVweVoertuigGegevens with a clsVweXmlAlgemeen that fills the client part of the request and
' supplies the easy-key code. After the call, PrpVweXmlError is Nothing on success or holds a
' fatal error. On success, the method copies the extended vehicle fields into private strings and
' keeps the news and particulars arrays. The getters pass those values through
' clsRdcTviOpvragen.mtdPropertyValueFormat, with a number type, a date type or no type.
Option Explicit On

''' <summary>
''' The ComClass attribute ties this class to the three GUID constants below. COM clients registered
''' against those identifiers bind to the class through them, so changing any value stops those
''' clients from finding it.
''' </summary>
<ComClass(clsVweTviOpvragen.ClassId, clsVweTviOpvragen.InterfaceId, clsVweTviOpvragen.EventsId)> _
Public Class clsVweTviOpvragen

#Region "COM GUIDs"
    Public Const ClassId As String = "E78F5E54-B3A8-4038-B619-5152BF678DF9"
    Public Const InterfaceId As String = "DB14129B-91A2-4376-BBED-91661CDCC3C4"
    Public Const EventsId As String = "AD252A1B-3C1D-4323-96A8-204D41832CE8"
#End Region

#Region "Service name"
    ''' <summary>
    ''' Passed as the service name to mtdSetupVweConnectionProperties when mtdVweVoertuigGegevens
    ''' configures the web service proxy.
    ''' </summary>
    Public Const conServiceNameIntern As String = "VweTvi"
#End Region

#Region "variables"
    ''' <summary>
    ''' Both inputs start as empty strings, not Nothing. They are copied unchanged into the
    ''' request's voertuig element, and nothing here checks their content.
    ''' </summary>
    Private varKenteken As String = ""
    Private varMeldcode As String = ""
    ''' <summary>
    ''' Raw news array from the last successful answer. While it is Nothing, whether before any call
    ''' or when the service sent none, prpAntwNieuwsCount reports 0.
    ''' </summary>
    Private varAntwNieuws() As nl.vwe.diensten.tvi.CNieuwsBericht = Nothing
    Private varAntwVoertuig As nl.vwe.diensten.tvi.cVoertuigInput = Nothing
    Private varAntwVoertuigExtended As nl.vwe.diensten.tvi.cVoertuigTVIExtendedOutput = Nothing
    ''' <summary>
    ''' Reset to Nothing at the start of every query. It is set to a fatal error when the call
    ''' throws, returns Nothing, or reports a nonzero login code, so callers should check it before
    ''' reading answer properties.
    ''' </summary>
    Private varVweXmlError As clsVweXmlError

    ''' <summary>
    ''' These strings are written only in the success branch of mtdVweVoertuigGegevens. Before the
    ''' first success they are Nothing, and a later failed call leaves the previous successful
    ''' values in place.
    ''' </summary>
    Private varAntwAantalassen As String
    Private varAntwAantalcilinders As String
    Private varAntwAantaldeuren As String
    Private varAntwAantalwielen As String
    Private varAntwAchterasdruk As String
    Private varAntwApkvervaldatum As String
    Private varAntwBrandstof As String
    Private varAntwBrutobpm As String
    ''' <summary>
    ''' Particulars array, taken by reference from the answer. Nothing means a count of zero.
    ''' </summary>
    Private varAntwByzonderheden() As String
    Private varAntwChassisnummer As String
    Private varAntwCilinderinhoud As String
    Private varAntwDatumdeeltwee As String
    Private varAntwDatumeerstetoelatinginternationaal As String
    Private varAntwDatumeerstetoelatingnationaal As String
    Private varAntwEmissiecode As String
    Private varAntwInrichting As String
    Private varAntwKleur As String
    Private varAntwLaadvermogen As String
    Private varAntwMassaledig As String
    Private varAntwMaxmassa As String
    Private varAntwMeldcode As String
    Private varAntwMerk As String
    Private varAntwModeltype As String
    Private varAntwMotorcode As String
    Private varAntwVermogen As String
    Private varAntwVoorasdruk As String
    Private varAntwwielbasis As String

    ''' <summary>
    ''' Holds 0 or another server code from the answer's loginresult. It holds -1 together with a
    ''' fixed message when the answer carried no loginresult at all.
    ''' </summary>
    Private varAntwLoginResultCode As Int32
    Private varAntwLoginResultMelding As String
#End Region

    Property PrpVweXmlError() As clsVweXmlError
        Get
            Return varVweXmlError
        End Get
        Set(ByVal value As clsVweXmlError)
            ' Reference comparison, so assigning the same error object again does nothing.
            If varVweXmlError Is value Then Exit Property
            varVweXmlError = value
        End Set
    End Property

#Region "Input properties"
    Property prpKenteken() As String
        Get
            Return varKenteken
        End Get
        Set(ByVal Value As String)
            varKenteken = Value
        End Set
    End Property

    Property prpMeldcode() As String
        Get
            Return varMeldcode
        End Get
        Set(ByVal Value As String)
            varMeldcode = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Runs synchronously: it builds the request, calls GetTVIExtended, then sorts the result into
    ''' an error or stored answer fields. The outcome is reported through PrpVweXmlError instead of
    ''' a return value.
    ''' </summary>
    Sub mtdVweVoertuigGegevens(ByRef parVweAlgemeen As torvoDex.clsVweXmlAlgemeen)
        Dim NewwsTvi As New nl.vwe.diensten.tvi.wsTVI 'Vwe verzoek TVI object aanmaken
        Dim XmlTviQuery As New nl.vwe.diensten.tvi.cTVI_XMLIn 'Vwe verzoek XML object aanmaken
        Dim XmlTviAnserw As nl.vwe.diensten.tvi.cTVI_Extended_XMLOut = Nothing 'Vwe antwoord XML
        Dim EasyKey As Boolean

        ' Only the error is cleared here. The answer fields are not cleared, so after a failure
        ' they still show the previous vehicle.
        PrpVweXmlError = Nothing
        varVweAlgemeen = parVweAlgemeen

        With XmlTviQuery
            'Xml object vullen
            parVweAlgemeen.mtdVweAlgemeenTvi(.client)
            ' A fresh cVoertuigInput is built per call, so the request carries only the current
            ' kenteken and meldcode.
            .voertuig = New nl.vwe.diensten.tvi.cVoertuigInput
            With .voertuig
                .kenteken = varKenteken
                .meldcode = varMeldcode
            End With
        End With

        ' True only when the easy-key code is neither Nothing nor empty. For example, "" gives
        ' False, and the flag is passed to the connection setup together with the service name.
        EasyKey = Not String.IsNullOrEmpty(parVweAlgemeen.prpVweEasyKeyCode)
        Call mtdSetupVweConnectionProperties(NewwsTvi, conServiceNameIntern, EasyKey)

        ' Any exception from the service call is caught and turned into a fatal error with number
        ' -1 and the exception message. It is never rethrown, so callers see failures only through
        ' PrpVweXmlError.
        Try
            XmlTviAnserw = NewwsTvi.GetTVIExtended(XmlTviQuery)
        Catch ex As Exception
            'fatale error
            PrpVweXmlError = New clsVweXmlError(-1, ex.Message, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            If Not XmlTviAnserw Is Nothing Then
                PrpVweXmlError.prpErrorNumber = XmlTviAnserw.loginresult.code
                PrpVweXmlError.prpDetail = XmlTviAnserw.loginresult.melding
            End If
        End Try

        ' Three outcomes follow. No answer becomes a fatal error. An answer with a nonzero login
        ' code becomes a fatal error carrying the server's code. Any other answer is copied into
        ' the fields.
        If XmlTviAnserw Is Nothing Then
            ' This check keeps the exception message set in the Catch block from being overwritten
            ' by the generic missing-result text.
            If PrpVweXmlError Is Nothing Then
                PrpVweXmlError = New clsVweXmlError(-1, "Missend aanroep resultaat", clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            End If
        Else

            ' A loginresult code other than 0 aborts, and no answer fields are copied. For
            ' example, code 5 with its melding gives an error whose number is 5. A missing
            ' loginresult is not treated as a failure, so the Else branch still copies the data.
            If XmlTviAnserw.loginresult IsNot Nothing AndAlso XmlTviAnserw.loginresult.code <> 0 Then
                ' fatale error
                PrpVweXmlError = New clsVweXmlError(XmlTviAnserw.loginresult.code, XmlTviAnserw.loginresult.melding, clsVweXmlError.enmErrorCatagorys.encErrCatFatal)
            Else
                'lijst met resultaat opvullen
                varAntwNieuws = XmlTviAnserw.nieuwsberichten
                ' The raw answer objects are kept alongside the extracted strings;
                ' voertuigextended is the source of every field copied below.
                varAntwVoertuig = XmlTviAnserw.voertuig
                varAntwVoertuigExtended = XmlTviAnserw.voertuigextended

                ' A missing loginresult is recorded as code -1 with a fixed message instead of
                ' leaving the previous login values in place.
                If XmlTviAnserw.loginresult IsNot Nothing Then
                    varAntwLoginResultCode = XmlTviAnserw.loginresult.code
                    varAntwLoginResultMelding = XmlTviAnserw.loginresult.melding
                Else
                    varAntwLoginResultCode = -1
                    varAntwLoginResultMelding = "Geen login resultaat onvangen van VWE."
                End If
                ' Numeric and date values are stored as ToString text in the current culture's
                ' format, and the getters later pass that text through mtdPropertyValueFormat as a
                ' number or a date.
                varAntwAantalassen = XmlTviAnserw.voertuigextended.aantalassen.ToString
                varAntwAantalcilinders = XmlTviAnserw.voertuigextended.aantalcilinders.ToString
                varAntwAantaldeuren = XmlTviAnserw.voertuigextended.aantaldeuren.ToString
                varAntwAantalwielen = XmlTviAnserw.voertuigextended.aantalwielen.ToString
                varAntwAchterasdruk = XmlTviAnserw.voertuigextended.achterasdruk.ToString
                varAntwApkvervaldatum = XmlTviAnserw.voertuigextended.apkvervaldatum.ToString
                ' Text fields are copied as they are, without ToString, so a Nothing from the
                ' service stays Nothing in the field.
                varAntwBrandstof = XmlTviAnserw.voertuigextended.brandstof
                varAntwBrutobpm = XmlTviAnserw.voertuigextended.brutobpm.ToString
                ' The array reference itself is stored, so prpAntwByzonderheden reads elements
                ' from the service answer's own array.
                varAntwByzonderheden = XmlTviAnserw.voertuigextended.byzonderheden
                varAntwChassisnummer = XmlTviAnserw.voertuigextended.chassisnummer
                varAntwCilinderinhoud = XmlTviAnserw.voertuigextended.cilinderinhoud.ToString
                varAntwDatumdeeltwee = XmlTviAnserw.voertuigextended.datumdeeltwee.ToString
                varAntwDatumeerstetoelatinginternationaal = XmlTviAnserw.voertuigextended.datumeerstetoelatinginternationaal.ToString
                varAntwDatumeerstetoelatingnationaal = XmlTviAnserw.voertuigextended.datumeerstetoelatingnationaal.ToString
                varAntwEmissiecode = XmlTviAnserw.voertuigextended.emissiecode
                varAntwInrichting = XmlTviAnserw.voertuigextended.inrichting
                varAntwKleur = XmlTviAnserw.voertuigextended.kleur
                varAntwLaadvermogen = XmlTviAnserw.voertuigextended.laadvermogen.ToString
                varAntwMassaledig = XmlTviAnserw.voertuigextended.massaledig.ToString
                varAntwMaxmassa = XmlTviAnserw.voertuigextended.maxmassa.ToString
                varAntwMeldcode = XmlTviAnserw.voertuigextended.meldcode
                varAntwMerk = XmlTviAnserw.voertuigextended.merk
                varAntwModeltype = XmlTviAnserw.voertuigextended.modeltype
                varAntwMotorcode = XmlTviAnserw.voertuigextended.motorcode
                varAntwVermogen = XmlTviAnserw.voertuigextended.vermogen.ToString
                varAntwVoorasdruk = XmlTviAnserw.voertuigextended.voorasdruk.ToString
                varAntwwielbasis = XmlTviAnserw.voertuigextended.wielbasis.ToString
            End If
        End If

    End Sub

#Region "login Properties"
    ''' <summary>
    ''' Unlike the message, the code is returned raw, without going through mtdPropertyValueFormat.
    ''' </summary>
    Public Property prpAntwLoginResultCode() As Int32
        Get
            Return varAntwLoginResultCode
        End Get
        Set(ByVal Value As Int32)
            ' Assigning the current value again exits early and changes nothing.
            If varAntwLoginResultCode = Value Then Exit Property
            varAntwLoginResultCode = Value

        End Set
    End Property

    Public Property prpAntwLoginResultMelding() As String
        Get
            ' The stored message is returned through mtdPropertyValueFormat rather than directly.
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwLoginResultMelding)
        End Get
        Set(ByVal Value As String)
            If varAntwLoginResultMelding = Value Then Exit Property
            varAntwLoginResultMelding = Value

        End Set
    End Property
#End Region

#Region "Nieuwsberichten"
    ReadOnly Property prpAntwNieuwsCount() As Int32
        Get
            ' An unset array counts as zero, so callers can loop from 0 to Count - 1 without
            ' checking for Nothing.
            Return If(varAntwNieuws Is Nothing, 0, varAntwNieuws.Length)
        End Get
    End Property

    ''' <summary>
    ''' An indexed accessor, written as a Function because it takes an index. It returns one news
    ''' item as a new clsAntwNieuwsBericht built from its kop and bericht.
    ''' </summary>
    Function prpAntwNieuwsbericht(ByVal parIndex As Int32) As clsAntwNieuwsBericht

        ' With no news items it returns Nothing instead of indexing an empty or unset array.
        If prpAntwNieuwsCount = 0 Then Return Nothing

        ' The index is clamped instead of rejected. With 3 items, index -2 becomes 0 and index 7
        ' becomes 2, so an out-of-range request returns the first or last item.
        parIndex = Math.Max(parIndex, 0)
        parIndex = Math.Min(parIndex, varAntwNieuws.Length - 1)
        ' A new wrapper object is built on every call, so changes to the returned object do not
        ' reach the stored array.
        Return New clsAntwNieuwsBericht(varAntwNieuws(parIndex).kop, varAntwNieuws(parIndex).bericht)
    End Function

#End Region

#Region "Antwoord properties"

    Property prpAntwAantalassen() As String
        Get
            ' Number fields are passed with encNumber, so mtdPropertyValueFormat gets the type along
            ' with the ToString text stored by mtdVweVoertuigGegevens.
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwAantalassen, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            ' VB string "=" treats Nothing and "" as equal. Setting "" while the field is Nothing
            ' therefore exits here and leaves Nothing, and every answer setter below behaves the
            ' same way.
            If varAntwAantalassen = value Then Exit Property
            varAntwAantalassen = value

        End Set
    End Property

    Property prpAntwAantalcilinders() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwAantalcilinders, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwAantalcilinders = value Then Exit Property
            varAntwAantalcilinders = value
        End Set
    End Property

    Property prpAntwAantaldeuren() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwAantaldeuren, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwAantaldeuren = value Then Exit Property
            varAntwAantaldeuren = value
        End Set
    End Property

    Property prpAntwAantalwielen() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwAantalwielen, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwAantalwielen = value Then Exit Property
            varAntwAantalwielen = value
        End Set
    End Property

    Property prpAntwAchterasdruk() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwAchterasdruk, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwAchterasdruk = value Then Exit Property
            varAntwAchterasdruk = value
        End Set
    End Property

    Property prpAntwApkvervaldatum() As String
        Get
            ' Date fields are passed with encDate. The same applies to datumdeeltwee and both
            ' first-admission dates.
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwApkvervaldatum, enmPropertyDataType.encDate)
        End Get
        Set(ByVal value As String)
            If varAntwApkvervaldatum = value Then Exit Property
            varAntwApkvervaldatum = value
        End Set
    End Property

    Property prpAntwBrandstof() As String
        Get
            ' Plain text fields such as brandstof are passed without a data type argument.
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwBrandstof)
        End Get
        Set(ByVal value As String)
            If varAntwBrandstof = value Then Exit Property
            varAntwBrandstof = value
        End Set
    End Property

    Property prpAntwBrutobpm() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwBrutobpm, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwBrutobpm = value Then Exit Property
            varAntwBrutobpm = value
        End Set
    End Property

    ''' <summary>
    ''' Zero when the answer had no particulars or no successful query has run yet.
    ''' </summary>
    ReadOnly Property prpAntwByzonderhedenCount() As Int32
        Get
            Return If(varAntwByzonderheden Is Nothing, 0, varAntwByzonderheden.Length)
        End Get
    End Property

    ''' <summary>
    ''' Returns one particular by index, or Nothing when there are none.
    ''' </summary>
    Function prpAntwByzonderheden(ByVal parIndex As Int32) As String

        If prpAntwByzonderhedenCount = 0 Then Return Nothing

        ' Same clamping as for news items. With 2 particulars, index 5 returns the second one and
        ' index -1 returns the first.
        parIndex = Math.Max(parIndex, 0)
        parIndex = Math.Min(parIndex, varAntwByzonderheden.Length - 1)
        ' Each particular is passed through mtdPropertyValueFormat without a data type, like the
        ' other text fields.
        Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwByzonderheden(parIndex))
    End Function

    Property prpAntwChassisnummer() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwChassisnummer)
        End Get
        Set(ByVal value As String)
            If varAntwChassisnummer = value Then Exit Property
            varAntwChassisnummer = value
        End Set
    End Property

    Property prpAntwCilinderinhoud() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwCilinderinhoud, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwCilinderinhoud = value Then Exit Property
            varAntwCilinderinhoud = value
        End Set
    End Property

    Property prpAntwDatumdeeltwee() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwDatumdeeltwee, enmPropertyDataType.encDate)
        End Get
        Set(ByVal value As String)
            If varAntwDatumdeeltwee = value Then Exit Property
            varAntwDatumdeeltwee = value
        End Set
    End Property

    Property prpAntwDatumeerstetoelatinginternationaal() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwDatumeerstetoelatinginternationaal, enmPropertyDataType.encDate)
        End Get
        Set(ByVal value As String)
            If varAntwDatumeerstetoelatinginternationaal = value Then Exit Property
            varAntwDatumeerstetoelatinginternationaal = value
        End Set
    End Property

    Property prpAntwDatumeerstetoelatingnationaal() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwDatumeerstetoelatingnationaal, enmPropertyDataType.encDate)
        End Get
        Set(ByVal value As String)
            If varAntwDatumeerstetoelatingnationaal = value Then Exit Property
            varAntwDatumeerstetoelatingnationaal = value
        End Set
    End Property

    Property prpAntwEmissiecode() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwEmissiecode)
        End Get
        Set(ByVal value As String)
            If varAntwEmissiecode = value Then Exit Property
            varAntwEmissiecode = value
        End Set
    End Property

    Property prpAntwInrichting() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwInrichting)
        End Get
        Set(ByVal value As String)
            If varAntwInrichting = value Then Exit Property
            varAntwInrichting = value
        End Set
    End Property

    Property prpAntwKleur() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwKleur)
        End Get
        Set(ByVal value As String)
            If varAntwKleur = value Then Exit Property
            varAntwKleur = value
        End Set
    End Property

    Property prpAntwLaadvermogen() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwLaadvermogen, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwLaadvermogen = value Then Exit Property
            varAntwLaadvermogen = value
        End Set
    End Property

    Property prpAntwMassaledig() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwMassaledig, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwMassaledig = value Then Exit Property
            varAntwMassaledig = value
        End Set
    End Property

    Property prpAntwMaxmassa() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwMaxmassa, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwMaxmassa = value Then Exit Property
            varAntwMaxmassa = value
        End Set
    End Property

    Property prpAntwMeldcode() As String
        Get
            ' Meldcode was copied as text, not through ToString, yet its getter passes it with
            ' encNumber like the numeric fields.
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwMeldcode, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwMeldcode = value Then Exit Property
            varAntwMeldcode = value
        End Set
    End Property

    Property prpAntwMerk() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwMerk)
        End Get
        Set(ByVal value As String)
            If varAntwMerk = value Then Exit Property
            varAntwMerk = value
        End Set
    End Property

    Property prpAntwModeltype() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwModeltype)
        End Get
        Set(ByVal value As String)
            If varAntwModeltype = value Then Exit Property
            varAntwModeltype = value
        End Set
    End Property

    Property prpAntwMotorcode() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwMotorcode)
        End Get
        Set(ByVal value As String)
            If varAntwMotorcode = value Then Exit Property
            varAntwMotorcode = value
        End Set
    End Property

    Property prpAntwVermogen() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwVermogen, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwVermogen = value Then Exit Property
            varAntwVermogen = value
        End Set
    End Property

    Property prpAntwVoorasdruk() As String
        Get
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwVoorasdruk, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwVoorasdruk = value Then Exit Property
            varAntwVoorasdruk = value
        End Set
    End Property

    Property prpAntwWielbasis() As String
        Get
            ' The getter reads varAntwwielbasis, whose name has a lowercase w, unlike the property
            ' name.
            Return clsRdcTviOpvragen.mtdPropertyValueFormat(varAntwwielbasis, enmPropertyDataType.encNumber)
        End Get
        Set(ByVal value As String)
            If varAntwwielbasis = value Then Exit Property
            varAntwwielbasis = value
        End Set
    End Property

#End Region

End Class
