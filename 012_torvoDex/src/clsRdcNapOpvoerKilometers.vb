' Sends one mileage reading for a kenteken to the RDC NAP web service and keeps the reply so COM
' callers can read it afterwards. A caller sets prpKENTEKEN, prpKILOMETERSTAND, prpAanvragenEPas
' and prpEPasEmailAdres, then calls mtdKilometersOpvoeren with a clsRdcXmlAlgemeen. That method
' builds the request, calls NAPFACADE.opvoerenKilometerstand and copies the reply into the varAntw
' fields. The prpAntw properties and indexed functions read those fields back, and their Count
' properties skip empty trailing slots. After a failed call only PrpRdcXmlError changes, so the
' other reply fields still hold whatever an earlier call left.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports brilariaControls1000
Imports brilariaMethods1000


<ComClass(clsRdcNapOpvoerKilometers.ClassId, clsRdcNapOpvoerKilometers.InterfaceId, clsRdcNapOpvoerKilometers.EventsId)> Public Class clsRdcNapOpvoerKilometers
	
	Public Const ClassId As String = "6A1F397E-AF9C-49CD-8A74-1480075ED3DA"
	Public Const InterfaceId As String = "7E85B704-4310-4013-9AF2-3023B7924DEF"
	Public Const EventsId As String = "0B5175E8-1628-4661-A6F3-3604B4734E1E"
	
	Public Const conServiceNameIntern As String = "RdcNAP"
	
	'Een lokale variable:
	'local variable to hold property value
	Private varKENTEKEN As String
	
	Private varKILOMETERSTAND As String
	
	''' <summary>
	''' Is Nothing after a successful call and holds prepared error info after a failed one;
	''' checking it is how a caller tells the two outcomes apart.
	''' </summary>
	Private varAntwRdcXmlError As clsRdcXmlError
	
	Private varAntwEPasEmailAdres As String
	Private varAntwEPasNummer As String
	
	Private varAntwBrandstofCode As nl.rdc.servicesNAP.Brandstofcode
	Private varAntwDatumVervalAPK As Date
	
	Private varAntwTellerSoort As String
	
	Private varAanvragenEPas As Boolean
	Private varEPasEmailAdres As String
	Private varAntwDatumMutatie As Date
	'local variable(s) to hold property value(s)
	Private varAntwAlgemeen As clsRdcXmlAntwAlgemeen
	''' <summary>
	''' On each successful call this is resized to two slots with only slot 0 filled;
	''' prpAntwMeldingCount skips the empty trailing slot.
	''' </summary>
	Private varAntwMeldingen() As RdcNapXmlTypes.MELDING
	
	Private varAntwAANTALKILOMETERTELLERSTANDEN As String
	
	Private varAntwBOUWJAAR As String
	Private varAntwDATUMDEEL1 As String
	Private varAntwMERK As String
	Private varAntwMERKTYPE As String
	Private varAntwMODEL As String
	
	Private varAntwTRENDBREUKAANWEZIG As Boolean
	Private varAntwTRENDBREUKOPGETREDEN As Boolean
	
	Private varAntwUITVOERING As String
	
	''' <summary>
	''' Keeps the reply array as received; prpAntwKILOMETERHISTORIE wraps one entry at a time on
	''' demand.
	''' </summary>
	Private varAntwKILOMETERHISTORIE() As nl.rdc.servicesNAP.KilometerRegistratie
	Private varAntwNAPMELDING() As String
	
	Public Property PrpRdcXmlError() As clsRdcXmlError
		Get
			PrpRdcXmlError = varAntwRdcXmlError
		End Get
		Set(ByVal Value As clsRdcXmlError)
			If varAntwRdcXmlError Is Value Then Exit Property
			varAntwRdcXmlError = Value
		End Set
	End Property
	
	Public Property prpAanvragenEPas() As Boolean
		Get
			prpAanvragenEPas = varAanvragenEPas
		End Get
		
		Set(ByVal Value As Boolean)
			If varAanvragenEPas = Value Then Exit Property
			varAanvragenEPas = Value
		End Set
	End Property
	
	Public Property prpEPasEmailAdres() As String
		Get
			prpEPasEmailAdres = varEPasEmailAdres
		End Get
		
		Set(ByVal Value As String)
			If varEPasEmailAdres = Value Then Exit Property
			varEPasEmailAdres = Value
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
	
	Public Property prpKILOMETERSTAND() As String
		Get
			prpKILOMETERSTAND = varKILOMETERSTAND
		End Get
		
		Set(ByVal Value As String)
			If varKILOMETERSTAND = Value Then Exit Property
			varKILOMETERSTAND = Value
		End Set
	End Property
	
	''' <summary>
	''' The request takes its fields from the four input properties plus RDCNummer and Referentie
	''' from parAlgemeen, so those properties must be set before this is called.
	''' </summary>
	Public Sub mtdKilometersOpvoeren(ByVal parAlgemeen As clsRdcXmlAlgemeen)
        Dim objNAPFACADE As torvoDex.nl.rdc.servicesNAP.NAPFACADE
        Dim objOpvoerenKilometerstandAntw As torvoDex.nl.rdc.servicesNAP.opvoerenKilometerstandAntw = Nothing
        Dim objOpvoerenKilometerStand As torvoDex.nl.rdc.servicesNAP.opvoerenKilometerstand

        ' This module-level field is overwritten on every call, replacing whatever parAlgemeen an
        ' earlier call stored there.
        modOmniXmlUtilities.varRdcAlgemeen = parAlgemeen

        objNAPFACADE = New torvoDex.nl.rdc.servicesNAP.NAPFACADE

        objOpvoerenKilometerStand = New torvoDex.nl.rdc.servicesNAP.opvoerenKilometerstand


        objOpvoerenKilometerStand.AanvragenEPas = varAanvragenEPas
        objOpvoerenKilometerStand.EPasEmailAdres = varEPasEmailAdres
        objOpvoerenKilometerStand.Kenteken = varKENTEKEN
        objOpvoerenKilometerStand.Kilometerstand = varKILOMETERSTAND
        objOpvoerenKilometerStand.RDCNummer = parAlgemeen.prpRDCNUMMER
        objOpvoerenKilometerStand.Referentie = parAlgemeen.prpREFERENTIE

        ' Connection properties are applied with the literal "RdcNap", the same text as
        ' conServiceNameIntern, before the request is sent.
        modOmniXmlUtilities.mtdSetupRdcConnectionProperties(objNAPFACADE, "RdcNap")

        ' Any exception from the service call is caught and leaves the reply at Nothing, so a
        ' thrown error and a Nothing reply both take the error branch below.
        Try
            objOpvoerenKilometerstandAntw = objNAPFACADE.opvoerenKilometerstand(objOpvoerenKilometerStand)
        Catch ex As Exception

        End Try

        If objOpvoerenKilometerstandAntw Is Nothing Then
            PrpRdcXmlError = modOmniXmlUtilities.mtdRdcXmlPrepareErrorInfo()
            Exit Sub
        End If
        ' Clearing the error here means a successful call also removes an error left by a previous
        ' call.
        PrpRdcXmlError = Nothing

        ' From here on a field is only assigned when its reply section is present. Absent sections
        ' leave earlier values in place, except the mileage history, which is cleared.
        varAntwAlgemeen = New clsRdcXmlAntwAlgemeen(objOpvoerenKilometerstandAntw.RDCNummer, objOpvoerenKilometerstandAntw.Referentie)

        ' Overige kilometerregistraties

        If objOpvoerenKilometerstandAntw.KilometerRegistraties Is Nothing Then
            ' With the history set to Nothing, prpAntwKILOMETERHISTORIECount also reports 0, which
            ' matches this "0".
            Me.varAntwAANTALKILOMETERTELLERSTANDEN = "0"
            varAntwKILOMETERHISTORIE = Nothing
        Else
            ' This counts every entry received, while prpAntwKILOMETERHISTORIECount can report one
            ' fewer; for example, 4 entries whose last KilometerStand is empty give "4" here but 3
            ' there.
            Me.varAntwAANTALKILOMETERTELLERSTANDEN = objOpvoerenKilometerstandAntw.KilometerRegistraties.Length.ToString
            varAntwKILOMETERHISTORIE = objOpvoerenKilometerstandAntw.KilometerRegistraties
        End If

		' Gegevens van het voertuig
		
		varAntwMERKTYPE = ""
		
		' Algemene informatie
		If objOpvoerenKilometerstandAntw.InvoerKilometerRegistratie Is Nothing Then
		Else
			' Takes the DatumMutatie of the registration just sent; when
			' InvoerKilometerRegistratie is absent, the value from an earlier call stays in place.
			Me.varAntwDatumMutatie = objOpvoerenKilometerstandAntw.InvoerKilometerRegistratie.DatumMutatie
			
			If objOpvoerenKilometerstandAntw.InvoerKilometerRegistratie.KilometerStand <> varKILOMETERSTAND Then
			End If
		End If
		

		If objOpvoerenKilometerstandAntw.Voertuig Is Nothing Then
		Else
			Me.varAntwBOUWJAAR = objOpvoerenKilometerstandAntw.Voertuig.Bouwjaar
			' Date.ToString formats with the current culture, so the stored string depends on the
			' regional settings of the machine running it.
			Me.varAntwDATUMDEEL1 = objOpvoerenKilometerstandAntw.Voertuig.DatumEersteInschrijving.ToString
			Me.varAntwMERK = objOpvoerenKilometerstandAntw.Voertuig.Merk
			Me.varAntwMODEL = objOpvoerenKilometerstandAntw.Voertuig.Model
			Me.varAntwUITVOERING = objOpvoerenKilometerstandAntw.Voertuig.Uitvoering
			varAntwBrandstofCode = objOpvoerenKilometerstandAntw.Voertuig.Brandstofcode
			Me.varAntwDatumVervalAPK = objOpvoerenKilometerstandAntw.Voertuig.DatumVervalAPK
			
			' If Tellersoort is specified but matches none of the three cases, or if Voertuig is
			' absent, varAntwTellerSoort keeps its previous value.
			If objOpvoerenKilometerstandAntw.Voertuig.TellersoortSpecified Then
				Select Case objOpvoerenKilometerstandAntw.Voertuig.Tellersoort
					Case nl.rdc.servicesNAP.Tellersoort.Item5, 5
						varAntwTellerSoort = "5 cijferige teller."
					Case nl.rdc.servicesNAP.Tellersoort.Item6, 6
						varAntwTellerSoort = "6 cijferige teller."
					Case nl.rdc.servicesNAP.Tellersoort.Item7, 7
						varAntwTellerSoort = "7 cijferige teller."
				End Select
            Else
                varAntwTellerSoort = "Geen tellersoort gespecificeert"
            End If

        End If

        ' ReDim with upper bound 1 gives two slots. Slot 1 stays Nothing, which VB compares equal
        ' to "", so prpAntwNAPMELDINGCount reports 1.
        ReDim varAntwNAPMELDING(1)
        varAntwNAPMELDING(0) = mtdCodeToMessage(objOpvoerenKilometerstandAntw.ReturnCode)


        ReDim varAntwMeldingen(1)
        varAntwMeldingen(0) = New RdcNapXmlTypes.MELDING

        ' Maart 2013
        With varAntwMeldingen(0)
            ' The same ReturnCode and message text feed this list and varAntwNAPMELDING, so
            ' prpAntwMelding(0) and prpAntwNAPMELDING(0) carry the same text.
            .MELDINGNUMMER = objOpvoerenKilometerstandAntw.ReturnCode
            .MELDINGTEXT = varAntwNAPMELDING(0)
        End With

        ' Both trend flags come from the single Trendbreuk value, so they are equal after every
        ' successful call.
        varAntwTRENDBREUKAANWEZIG = objOpvoerenKilometerstandAntw.Trendbreuk
        varAntwTRENDBREUKOPGETREDEN = objOpvoerenKilometerstandAntw.Trendbreuk

        varAntwEPasNummer = objOpvoerenKilometerstandAntw.EPasNummer
        varAntwEPasEmailAdres = objOpvoerenKilometerstandAntw.EPasEmailAdres

    End Sub


    ''' <summary>
    ''' Maps a return code to fixed Dutch text by exact match; I02 and I07 share one text, and Z01
    ''' and Z02 share another. Any other code falls to Case Else, which embeds the code itself, so
    ''' "F99" yields a message containing 'F99'.
    ''' </summary>
    Private Function mtdCodeToMessage(ByVal parCode As String) As String

        Select Case parCode

            Case "F00"
                mtdCodeToMessage = "Kilometerstand akkoord."

            Case "F02"
                mtdCodeToMessage = "Kilometerstand mag niet kleiner of gelijk aan nul zijn."

            Case "F06"
                mtdCodeToMessage = "De kilometerstand mag niet afgerond zijn."

            Case "F08"
                mtdCodeToMessage = "De opgegeven kilometerstand is te hoog voor de soort teller."

            Case "I02"
                mtdCodeToMessage = "Uw registratie heeft een trendbreuk veroorzaakt."

            Case "I04"
                mtdCodeToMessage = "De datum van de kilometerstand komt al voor in de historie."

            Case "I07"
                mtdCodeToMessage = "Uw registratie heeft een trendbreuk veroorzaakt."

            Case "S02"
                mtdCodeToMessage = "Van het opgegeven kenteken zijn geen gegevens bekend."

            Case "X01"
                mtdCodeToMessage = "Deelnemer heeft geen geldig abonnement voor deze operatie."

            Case "X06"
                mtdCodeToMessage = "Er zijn teveel kilometerstanden geregistreerd."

            Case "X07"
                mtdCodeToMessage = "De status van dit voertuig is ongeldig."

            Case "X09"
                mtdCodeToMessage = "Dit voertuig heeft de status gestolen."

            Case "X10"
                mtdCodeToMessage = "Dit voertuig wacht op keuring."

            Case "Z01", "Z02"
                mtdCodeToMessage = "Systeemfout"

            Case Else
                mtdCodeToMessage = String.Format("De betekens van de return code '{0}' is niet bekend", parCode)

        End Select

    End Function

    Public Property prpAntwEPasEmailAdres() As String
        Get
            prpAntwEPasEmailAdres = varAntwEPasEmailAdres
        End Get
        Set(ByVal Value As String)
            If varAntwEPasEmailAdres = Value Then Exit Property
            varAntwEPasEmailAdres = Value
        End Set
    End Property

    Public Property prpAntwEPasNummer() As String
        Get
            prpAntwEPasNummer = varAntwEPasNummer
        End Get
        Set(ByVal Value As String)
            If varAntwEPasNummer = Value Then Exit Property
            varAntwEPasNummer = Value
        End Set
    End Property

    Public Property prpAntwDatumMutatie() As Date
        Get
            prpAntwDatumMutatie = varAntwDatumMutatie
        End Get
        Set(ByVal Value As Date)
            If varAntwDatumMutatie = Value Then Exit Property
            varAntwDatumMutatie = Value
        End Set
    End Property

    ''' <summary>
    ''' Is read-only from outside; only mtdKilometersOpvoeren sets the backing field.
    ''' </summary>
    Public ReadOnly Property prpAntwTellerSoort() As String
        Get
            prpAntwTellerSoort = varAntwTellerSoort
        End Get
    End Property


    Public ReadOnly Property prpAntwKILOMETERHISTORIECount() As Integer
        Get

            If varAntwKILOMETERHISTORIE Is Nothing Then
                prpAntwKILOMETERHISTORIECount = 0
            Else
                If varAntwKILOMETERHISTORIE.Length > 0 Then
                    ' Only the last entry is checked. If its DatumMutatie is the default Date
                    ' (#12:00:00 AM#), or its KilometerStand is empty or Nothing, it is left out;
                    ' for example, 3 entries with a blank last date give 2. Earlier entries with
                    ' the same gaps still count.
                    If Not (varAntwKILOMETERHISTORIE(varAntwKILOMETERHISTORIE.Length - 1).DatumMutatie <> #12:00:00 AM# And varAntwKILOMETERHISTORIE(varAntwKILOMETERHISTORIE.Length - 1).KilometerStand <> "") Then
                        prpAntwKILOMETERHISTORIECount = varAntwKILOMETERHISTORIE.Length - 1
                    Else
                        prpAntwKILOMETERHISTORIECount = varAntwKILOMETERHISTORIE.Length
                    End If
                Else
                    prpAntwKILOMETERHISTORIECount = varAntwKILOMETERHISTORIE.Length
                End If
            End If

        End Get
    End Property

    Public Function prpAntwKILOMETERHISTORIE(ByVal parIndex As Integer) As clsKILOMETERHISTORIE

        ' Indexes at or past the count, including a trimmed last entry, return Nothing instead of
        ' raising an error.
        If (0 > parIndex) Or (parIndex >= Me.prpAntwKILOMETERHISTORIECount) Then
            Return Nothing
        Else

            ' The fourth argument is always True, so prpEigenTellerStand is True on every returned
            ' object. The date is turned into a culture-formatted string.
            Return New clsKILOMETERHISTORIE(varAntwKILOMETERHISTORIE(parIndex).DatumMutatie.ToString, varAntwKILOMETERHISTORIE(parIndex).KilometerStand, varAntwKILOMETERHISTORIE(parIndex).Tellervervanging, True)

        End If

    End Function

    Public ReadOnly Property prpAntwNAPMELDINGCount() As Integer
        Get
            If varAntwNAPMELDING Is Nothing Then
                Return 0
            Else
                ' Only the last slot is examined; if it holds text, every slot counts.
                If varAntwNAPMELDING(varAntwNAPMELDING.Length - 1) = "" Then
                    Return varAntwNAPMELDING.Length - 1
                Else
                    Return varAntwNAPMELDING.Length

                End If
            End If
        End Get
    End Property

    Public Function prpAntwNAPMELDING(ByVal parIndex As Integer) As String
        ' An out-of-range index returns "", which callers cannot tell apart from an empty message.
        If (0 > parIndex) Or (parIndex >= Me.prpAntwNAPMELDINGCount) Then
            Return ""
        Else
            Return varAntwNAPMELDING(parIndex)
        End If
    End Function

    Public Property prpAntwAANTALKILOMETERTELLERSTANDEN() As String
        Get
            prpAntwAANTALKILOMETERTELLERSTANDEN = varAntwAANTALKILOMETERTELLERSTANDEN
        End Get
        Set(ByVal Value As String)
            If varAntwAANTALKILOMETERTELLERSTANDEN = Value Then Exit Property
            varAntwAANTALKILOMETERTELLERSTANDEN = Value
        End Set
    End Property

    Public Property prpAntwBOUWJAAR() As String
        Get
            prpAntwBOUWJAAR = varAntwBOUWJAAR
        End Get
        Set(ByVal Value As String)
            If varAntwBOUWJAAR = Value Then Exit Property
            varAntwBOUWJAAR = Value
        End Set
    End Property

    Public Property prpAntwDATUMDEELIa() As String
        Get
            prpAntwDATUMDEELIa = varAntwDATUMDEEL1
        End Get
        Set(ByVal Value As String)
            If varAntwDATUMDEEL1 = Value Then Exit Property
            varAntwDATUMDEEL1 = Value
        End Set
    End Property

    Public Property prpAntwMERK() As String
        Get
            prpAntwMERK = varAntwMERK
        End Get
        Set(ByVal Value As String)
            If varAntwMERK = Value Then Exit Property
            varAntwMERK = Value
        End Set
    End Property

    Public Property prpAntwMERKTYPE() As String
        Get
            prpAntwMERKTYPE = varAntwMERKTYPE
        End Get
        Set(ByVal Value As String)
            If varAntwMERKTYPE = Value Then Exit Property
            varAntwMERKTYPE = Value
        End Set
    End Property

    Public Property prpAntwMODEL() As String
        Get
            prpAntwMODEL = varAntwMODEL
        End Get
        Set(ByVal Value As String)
            If varAntwMODEL = Value Then Exit Property
            varAntwMODEL = Value
        End Set
    End Property

    Public Property prpAntwTRENDBREUKAANWEZIG() As Boolean
        Get
            prpAntwTRENDBREUKAANWEZIG = varAntwTRENDBREUKAANWEZIG
        End Get
        Set(ByVal Value As Boolean)
            If varAntwTRENDBREUKAANWEZIG = Value Then Exit Property
            varAntwTRENDBREUKAANWEZIG = Value
        End Set
    End Property

    Public Property prpAntwTRENDBREUKOPGETREDEN() As Boolean
        Get
            prpAntwTRENDBREUKOPGETREDEN = varAntwTRENDBREUKOPGETREDEN
        End Get
        Set(ByVal Value As Boolean)
            If varAntwTRENDBREUKOPGETREDEN = Value Then Exit Property
            varAntwTRENDBREUKOPGETREDEN = Value
        End Set
    End Property

	Public Property prpAntwUITVOERING() As String
		Get
			prpAntwUITVOERING = varAntwUITVOERING
		End Get
		Set(ByVal Value As String)
			If varAntwUITVOERING = Value Then Exit Property
			varAntwUITVOERING = Value
		End Set
	End Property
	
	Public ReadOnly Property prpAntwMeldingCount() As Integer
		Get
			If varAntwMeldingen Is Nothing Then
				prpAntwMeldingCount = 0
			Else
				' Walks back from the last slot past Nothing entries. For the two-slot array from
				' mtdKilometersOpvoeren, slot 1 is Nothing and slot 0 is filled, so IdxCount ends
				' at 0 and the count is 1.
				Dim IdxCount As Integer = varAntwMeldingen.Length - 1
				
				Do While (varAntwMeldingen(IdxCount) Is Nothing) AndAlso (IdxCount >= 0)
					IdxCount = IdxCount - 1
				Loop 
				prpAntwMeldingCount = IdxCount + 1
				
			End If
			
		End Get
	End Property
	
	Public Function prpAntwMelding(ByVal parIndex As Integer) As clsAntwRdcXmlMelding
		' Exit Function leaves the return value at Nothing for an index outside the count.
		If (parIndex < 0) Or (parIndex >= prpAntwMeldingCount) Then Exit Function
		' Builds a new clsAntwRdcXmlMelding on each call from the stored number and text.
		prpAntwMelding = New clsAntwRdcXmlMelding(varAntwMeldingen(parIndex).MELDINGNUMMER, varAntwMeldingen(parIndex).MELDINGTEXT)
	End Function
	
	''' <summary>
	''' Is replaced by a new object on each successful call, built from the RDCNummer and Referentie
	''' in the reply; a failed call leaves the previous object in place.
	''' </summary>
	Public Property prpAntwAlgemeen() As clsRdcXmlAntwAlgemeen
		Get
			prpAntwAlgemeen = varAntwAlgemeen
		End Get
		Set(ByVal Value As clsRdcXmlAntwAlgemeen)
			If varAntwAlgemeen Is Value Then Exit Property
			varAntwAlgemeen = Value
		End Set
    End Property

End Class
