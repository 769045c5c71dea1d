' Wraps the password-change call of the RDC WW web service for COM clients. The caller sets the
' new password, passes the general request settings to mtdWwWijzigenWachtwoord, and then reads the
' answer and error properties. That method builds a WW_Vraag request from the clsRdcXmlAlgemeen
' values and the stored new password, and prepares the proxy connection. It rejects a missing or
' empty new password before any call, and on success copies the answer into the private answer
' fields. The early exits do not reset anything, so answer values from an earlier call stay in
' place when a later call fails.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Web.Services.Protocols

<ComClass(clsRdcWwWijzigenWachtwoord.ClassId, clsRdcWwWijzigenWachtwoord.InterfaceId, clsRdcWwWijzigenWachtwoord.EventsId)> _
Public Class clsRdcWwWijzigenWachtwoord
#Region "COM-Registration-Related items"

    ' These three constants must be created for each class that is marked with
    ' the Microsoft.VisualBasic.ComClass attribute.  There must be three
    ' unique GUIDs provided.

    Public Const ClassId As String = "B622C26F-8349-4B6B-A48D-97022EAC948E"
    Public Const InterfaceId As String = "64FC59CE-9EBE-43C2-A773-BCE7390740EA"
    Public Const EventsId As String = "1AD83AEA-61E6-43BE-A5A1-38FC5C359279"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Service name handed to modOmniXmlUtilities.mtdSetupRdcConnectionProperties together with the
    ''' proxy before the call.
    ''' </summary>
    Public Const conServiceNameIntern As String = "RdcWw"

    ' Aanvraag velden
    Dim varWACHTWOORDNIEUW As String = Nothing

    ' Antwoord velden
    Dim varAntwRdcXmlError As clsRdcXmlError
    ''' <summary>
    ''' While this is Nothing, prpAntwALGEMENEGEGEVENS returns an empty clsRdcXmlAntwAlgemeen; a
    ''' successful call or a write to that property fills it.
    ''' </summary>
    Dim varAntwALGEMENEGEGEVENS As nl.rdc.diensten.ww.AlgemeneGegevensAntwoord = Nothing
    Dim varAntwMELDINGSNUMMER As String = ""
    Dim varAntwMELDINGTEXT As String = ""
    Dim varAntwEINDDATUMWACHTWOORD As String = ""
#End Region

    ' Aanvraag velden.
    Public Property prpWACHTWOORDNIEUW() As String
        Get
            Return varWACHTWOORDNIEUW
        End Get
        Set(ByVal value As String)

            ' VB string = treats Nothing and "" as equal, so assigning "" to the initial Nothing
            ' is skipped. mtdWwWijzigenWachtwoord then reports a missing password, not an empty
            ' one.
            If varWACHTWOORDNIEUW = value Then
                Exit Property
            End If

            varWACHTWOORDNIEUW = value

        End Set
    End Property

    ''' <summary>
    ''' Takes the general settings ByRef but only reads RDCNUMMER, REFERENTIE, WACHTWOORD1 and
    ''' WACHTWOORD2 from them into the request header.
    ''' </summary>
    Public Sub mtdWwWijzigenWachtwoord(ByRef parRdcAlgemeen As clsRdcXmlAlgemeen)

        Dim objRDCService As New nl.rdc.diensten.ww.ACCWWv1
        Dim ObjWwVraag As New nl.rdc.diensten.ww.WW_Vraag
        Dim res As nl.rdc.diensten.ww.WIJZIGENWACHTWOORDANTWOORD = Nothing

        varRdcAlgemeen = parRdcAlgemeen

        With ObjWwVraag
            .WIJZIGENWACHTWOORD = New nl.rdc.diensten.ww.WIJZIGENWACHTWOORD()
            With .WIJZIGENWACHTWOORD
                .ALGEMENEGEGEVENS = New nl.rdc.diensten.ww.AlgemeneGegevens()

                With .ALGEMENEGEGEVENS
                    .RDCNUMMER = parRdcAlgemeen.prpRDCNUMMER
                    .REFERENTIE = parRdcAlgemeen.prpREFERENTIE
                    .WACHTWOORD1 = parRdcAlgemeen.prpWACHTWOORD1
                    .WACHTWOORD2 = parRdcAlgemeen.prpWACHTWOORD2
                End With

                .WACHTWOORDNIEUW = varWACHTWOORDNIEUW
            End With
        End With

        ' Connection setup happens before validation, so the proxy is configured even when the
        ' request is rejected below.
        Call modOmniXmlUtilities.mtdSetupRdcConnectionProperties(objRDCService, conServiceNameIntern)

        ' Both checks exit with error number 1 and category encErrCatFatal without contacting the
        ' service; the two messages tell Nothing apart from a zero-length string.
        If ObjWwVraag.WIJZIGENWACHTWOORD.WACHTWOORDNIEUW Is Nothing Then
            varRdcXmlError = New clsRdcXmlError(1, "Er is geen nieuw wachtwoord opgegeven.", clsRdcXmlError.enmErrorCatagorys.encErrCatFatal)
            Exit Sub
        Else
            If ObjWwVraag.WIJZIGENWACHTWOORD.WACHTWOORDNIEUW.Length = 0 Then
                varRdcXmlError = New clsRdcXmlError(1, "Er is een leeg nieuw wachtwoord opgegeven.", clsRdcXmlError.enmErrorCatagorys.encErrCatFatal)
                Exit Sub
            End If
        End If

        ' Any exception from the call is caught and discarded, which leaves res as Nothing so the
        ' check below turns the failure into error information.
        Try
            res = objRDCService.wijzigenWachtwoord(ObjWwVraag)
        Catch ex As Exception
        Finally
        End Try

        ' A Nothing result means the call failed. The error details come from
        ' modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo, and the answer fields keep their previous
        ' values.
        If res Is Nothing Then
            PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo
            Exit Sub
        End If

        ' Fill result
        varAntwALGEMENEGEGEVENS = res.ALGEMENEGEGEVENS
        ' Answer values go through their setters; MELDING is read directly, so the answer must
        ' contain it.
        prpAntwMELDINGSNUMMER = res.MELDING.MELDINGSNUMMER
        prpAntwMELDINGTEXT = res.MELDING.MELDINGTEXT

        ' specifieke antwoordwaarden
        prpAntwEINDDATUMWACHTWOORD = res.EINDDATUMWACHTWOORD

        ' Clearing the error marks the call as successful, so an error from an earlier failed call
        ' is not reported again.
        PrpRdcXmlError = Nothing
    End Sub
#Region "Antwoord Properties"

    Public Property prpAntwEINDDATUMWACHTWOORD() As String
        Get
            Return varAntwEINDDATUMWACHTWOORD
        End Get
        Set(ByVal value As String)

            If varAntwEINDDATUMWACHTWOORD = value Then
                Exit Property
            End If

            varAntwEINDDATUMWACHTWOORD = value

        End Set
    End Property

    ''' <summary>
    ''' Each Get builds a new clsRdcXmlAntwAlgemeen holding copies of RDCNUMMER and REFERENTIE, so
    ''' changing the returned object does not alter the stored answer. Set creates the answer object
    ''' on demand and copies both values back.
    ''' </summary>
    Public Property prpAntwALGEMENEGEGEVENS() As clsRdcXmlAntwAlgemeen
        Get

            If varAntwALGEMENEGEGEVENS Is Nothing Then
                Return New clsRdcXmlAntwAlgemeen
            Else
                Return New clsRdcXmlAntwAlgemeen(varAntwALGEMENEGEGEVENS.RDCNUMMER, varAntwALGEMENEGEGEVENS.REFERENTIE)
            End If

        End Get
        Set(ByVal value As clsRdcXmlAntwAlgemeen)

            If varAntwALGEMENEGEGEVENS Is Nothing Then
                varAntwALGEMENEGEGEVENS = New nl.rdc.diensten.ww.AlgemeneGegevensAntwoord
            End If

            With varAntwALGEMENEGEGEVENS
                .RDCNUMMER = value.prpRDCNUMMER
                .REFERENTIE = value.prpREFERENTIE
            End With

        End Set
    End Property
    Public Property prpAntwMELDINGSNUMMER() As String
        Get
            Return varAntwMELDINGSNUMMER
        End Get
        Set(ByVal value As String)

            If varAntwMELDINGSNUMMER = value Then
                Exit Property
            End If

            varAntwMELDINGSNUMMER = value

        End Set
    End Property

    Public Property prpAntwMELDINGTEXT() As String
        Get
            Return varAntwMELDINGTEXT
        End Get
        Set(ByVal value As String)

            If varAntwMELDINGTEXT = value Then
                Exit Property
            End If

            varAntwMELDINGTEXT = value

        End Set
    End Property

    ''' <summary>
    ''' Get returns the stored error object itself, or Nothing. Set uses the overloaded = of
    ''' clsRdcXmlError, which compares only number, message and category, so an error that differs
    ''' from the stored one only in code, actor or detail is not taken over.
    ''' </summary>
    Public Property PrpRdcXmlError() As clsRdcXmlError
        Get
            If varAntwRdcXmlError Is Nothing Then
                Return Nothing
            Else
                PrpRdcXmlError = varAntwRdcXmlError
            End If
        End Get
        Set(ByVal Value As clsRdcXmlError)
            If varAntwRdcXmlError = Value Then
                Exit Property
            End If

            varAntwRdcXmlError = Value
        End Set
    End Property
#End Region
End Class
