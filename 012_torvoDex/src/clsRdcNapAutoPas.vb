Option Strict Off
Option Explicit On
Imports System.Xml.Serialization
Imports System.IO

''' <summary>
''' COM clients bind to these three GUIDs. Changing any of them breaks existing registrations and
''' callers.
''' </summary>
<ComClass(clsRdcNapAutoPas.ClassId, clsRdcNapAutoPas.InterfaceId, clsRdcNapAutoPas.EventsId)> _
Public Class clsRdcNapAutoPas
    '-- ============================================================ --
    '-- Utility-variabelen ten dienste van COM:
    '--
    Public Const ClassId As String = "D84E8F1D-111C-493A-9D1A-98F3887A7962"
    Public Const InterfaceId As String = "53C0970E-B7E6-42B8-A646-BA7997581A26"
    Public Const EventsId As String = "21E5766E-7E08-4BFD-880A-F8CC87E46342"

    '-- ============================================================ --
    '-- De interne naam van de RDC Service, om daarmee makkelijk later
    '-- de hoogte van de autorisatie uit de KdsConfig-database te halen
    '--
    Public Const conServiceNameIntern As String = "RdcNAP"

    '-- ============================================================ --
    '-- Alle public variabelen zijn properties geworden, inclusief de
    '-- Class-variabele zelf.
    '--
    Public Property PrpRdcXmlError() As clsRdcXmlError
        Set(ByVal Value As clsRdcXmlError)
            If varAntwRdcXmlError Is Value Then Exit Property
            varAntwRdcXmlError = Value
        End Set
        Get
            PrpRdcXmlError = varAntwRdcXmlError
        End Get
    End Property

    '-- Input properties
    Private varBOVAGAANVULLENDEGARANTIE As String
    Private varBOVAGSTANDAARDGARANTIE As String
    Private varMERKCODE As String
    Private varKENTEKEN As String
    Private varKILOMETERSTAND As String
    Private varNAAMTAV As String

    '-- Antwoord properties
    Private varAntwRdcXmlError As clsRdcXmlError
    Private varAntwAlgemeen As clsRdcXmlAntwAlgemeen
    Private varAntwMeldingen() As RdcNapXmlTypes.MELDING
    Private varAntwDIENST As String
    Private varAntwRELEASENUMMER As String
    Private varAntwVERSIENUMMER As String

    '-------------------------------------------------------------- INPUT Properties --
    Public Property prpBOVAGAANVULLENDEGARANTIE() As String
        Set(ByVal Value As String)
            ' VB string = treats Nothing and "" as equal. Assigning "" to a property that was
            ' never set therefore leaves it Nothing, and the same applies to the other string
            ' setters.
            If varBOVAGAANVULLENDEGARANTIE = Value Then Exit Property
            varBOVAGAANVULLENDEGARANTIE = Value
        End Set
        Get
            prpBOVAGAANVULLENDEGARANTIE = varBOVAGAANVULLENDEGARANTIE
        End Get
    End Property
    Public Property prpBOVAGSTANDAARDGARANTIE() As String
        Set(ByVal Value As String)
            If varBOVAGSTANDAARDGARANTIE = Value Then Exit Property
            varBOVAGSTANDAARDGARANTIE = Value
        End Set
        Get
            prpBOVAGSTANDAARDGARANTIE = varBOVAGSTANDAARDGARANTIE
        End Get
    End Property
    Public Property prpMERKCODE() As String
        Set(ByVal Value As String)
            If varMERKCODE = Value Then Exit Property
            varMERKCODE = Value
        End Set
        Get
            prpMERKCODE = varMERKCODE
        End Get
    End Property
    Public Property prpKENTEKEN() As String
        Set(ByVal Value As String)
            If varKENTEKEN = Value Then Exit Property
            varKENTEKEN = Value
        End Set
        Get
            prpKENTEKEN = varKENTEKEN
        End Get
    End Property
    Public Property prpKILOMETERSTAND() As String
        Set(ByVal Value As String)
            If varKILOMETERSTAND = Value Then Exit Property
            varKILOMETERSTAND = Value
        End Set
        Get
            prpKILOMETERSTAND = varKILOMETERSTAND
        End Get
    End Property
    Public Property prpNAAMTAV() As String
        Set(ByVal Value As String)
            If varNAAMTAV = Value Then Exit Property
            varNAAMTAV = Value
        End Set
        Get
            prpNAAMTAV = varNAAMTAV
        End Get
    End Property
    '-------------------------------------------------------------- /INPUT Properties --


    '================================================ mtdAutoPasAanvragen ===
    Public Sub mtdAutoPasAanvragen(ByVal parAlgemeen As clsRdcXmlAlgemeen)
        varRdcAlgemeen = parAlgemeen

        Dim Err_van_rs6000 As RdcNapXmlTypes.Err_van_rs6000
        Dim NapXmlNAP As New nl.rdc.accxml.XMLNap()

        '-- Invullen aanvraag
        Dim objAanvraag As New RdcNapXmlTypes.AANVRAGENAUTOPAS()
        Dim XmlString As String
        Dim XmlReader As StringReader
        Dim xs As XmlSerializer
        Dim xsString As StringWriter

        With objAanvraag
            .ALGEMENEGEGEVENS.RDCNUMMER = parAlgemeen.prpRDCNUMMER
            .ALGEMENEGEGEVENS.REFERENTIE = parAlgemeen.prpREFERENTIE
            ' The upper bound is 1, so this array has two elements, indices 0 and 1, one for each
            ' password.
            .ALGEMENEGEGEVENS.WACHTWOORD = New String(1) {}
            .ALGEMENEGEGEVENS.WACHTWOORD(0) = parAlgemeen.prpWACHTWOORD1
            .ALGEMENEGEGEVENS.WACHTWOORD(1) = parAlgemeen.prpWACHTWOORD2

            .AUTOBOVAGGARANTIE.BOVAGAANVULLENDEGARANTIE = Integer.Parse(varBOVAGAANVULLENDEGARANTIE).ToString("000")
            .AUTOBOVAGGARANTIE.BOVAGSTANDAARDGARANTIE = Integer.Parse(varBOVAGSTANDAARDGARANTIE).ToString("000")
            ' Each code is parsed as a whole number and padded to three digits, for example "7"
            ' becomes "007" and "42" becomes "042". A value of 1000 or more keeps all its digits.
            ' An empty, Nothing or non-numeric value makes Integer.Parse throw before anything is
            ' sent. The brand code is padded the same way to four digits; with none set, "0000" is
            ' sent.
            .AUTOBOVAGGARANTIE.MERKCODE = If(varMERKCODE Is Nothing, "0000", Integer.Parse(varMERKCODE).ToString("0000")) ' MUST BE 4 DIGITS!??!
            .KENTEKEN = varKENTEKEN
            .KILOMETERSTAND = varKILOMETERSTAND
            .NAAMTAV = varNAAMTAV

            xsString = New StringWriter()
            xs = New XmlSerializer(GetType(RdcNapXmlTypes.AANVRAGENAUTOPAS))
            xs.Serialize(xsString, objAanvraag)

            ' The connection properties are set on NapXmlNAP before xmlaanroep uses it below.
            modOmniXmlUtilities.mtdSetupRdcConnectionProperties(NapXmlNAP, "RdcNap")

            XmlString = NapXmlNAP.xmlaanroep(xsString.ToString())
            XmlReader = New StringReader(XmlString)

            '-- Eerst kijken of dit een Server-Error is:
            '-- We gaan deze wel even opsplitsen in meerdere stappen, want Debuggen
            '-- wordt anders een tikkie moeilijk:
            xs = New XmlSerializer(GetType(RdcNapXmlTypes.clsXmlBericht))
            XmlReader = New StringReader(modOmniXmlUtilities.mtdAddStufSoMSGetsIt("clsXmlBericht", XmlString))
            ' The same response string is read twice: first under the clsXmlBericht wrapper, to
            ' see whether it is a server error. A BERICHT of Nothing means no error was found.
            Err_van_rs6000 = CType(xs.Deserialize(XmlReader), RdcNapXmlTypes.clsXmlBericht).BERICHT

            ' Only one of the two branches writes the answer fields. After a server error they
            ' keep their value from an earlier call on this instance.
            If Err_van_rs6000 Is Nothing Then
                '-- We kunnen veilig verder!
                varAntwRdcXmlError = Nothing
                Dim AVAPA As RdcNapXmlTypes.AANVRAGENAUTOPASANTWOORD

                xs = New XmlSerializer(GetType(RdcNapXmlTypes.clsXmlAVAPA))
                XmlReader = New StringReader(modOmniXmlUtilities.mtdAddStufSoMSGetsIt("clsXmlAVAPA", XmlString))
                AVAPA = CType(xs.Deserialize(XmlReader), RdcNapXmlTypes.clsXmlAVAPA).BERICHT

                '-- Verwerken van het antwoord:
                '-- De Algemene Gegevens eerst, want daar gaan de andere gegevens afhankelijk van zijn:
                varAntwAlgemeen = New clsRdcXmlAntwAlgemeen(AVAPA.ALGEMENEGEGEVENS.RDCNUMMER, AVAPA.ALGEMENEGEGEVENS.REFERENTIE)
                '-- Antwoord gegevens   
                varAntwDIENST = AVAPA.DIENST
                ' The array is stored as received. The trailing 9999 entry is filtered only by
                ' prpAntwMeldingCount and prpAntwMelding.
                varAntwMeldingen = AVAPA.MELDING
                varAntwRELEASENUMMER = AVAPA.RELEASENUMMER
                varAntwVERSIENUMMER = AVAPA.VERSIENUMMER

            Else
                ' MELDINGNUMMER must be numeric here, or Integer.Parse throws while the error
                ' itself is being reported.
                varAntwRdcXmlError = New clsRdcXmlError(Integer.Parse(Err_van_rs6000.MELDING.MELDINGNUMMER), Err_van_rs6000.MELDING.MELDINGTEXT, clsRdcXmlError.enmErrorCatagorys.encErrCatRDCServer)
                varAntwRdcXmlError.prpDetail = "Functie:" & Err_van_rs6000.Functie & " ErroNr:" & Err_van_rs6000.ErrorNr
            End If
        End With


    End Sub
    '================================================ /mtdAutoPasAanvragen ===

    '-------------------------------------------------------------- AntwRdcXmlMelding Properties --
    Public ReadOnly Property prpAntwMeldingCount() As Integer
        Get
            Dim Index As Integer

            '-- Eerst een ongeldige waarde teruggeven, indien de eigenschap niet verzorgd kan worden:
            If varAntwMeldingen Is Nothing Then Return 0

            Index = varAntwMeldingen.Length - 1
            ' A trailing melding with number "9999" and empty text is left out of the count. For
            ' example, three entries ending in 9999/"" give a count of 2. Only the last entry is
            ' checked this way.
            If varAntwMeldingen(Index).MELDINGNUMMER = "9999" And varAntwMeldingen(Index).MELDINGTEXT = "" Then
                prpAntwMeldingCount = Index
            Else
                prpAntwMeldingCount = varAntwMeldingen.Length
            End If
        End Get
    End Property
    Public Function prpAntwMelding(ByVal parIndex As Integer) As clsAntwRdcXmlMelding
        '-- Alles checken, voordat een verzoek bediend wordt:
        If 0 > parIndex Or parIndex >= prpAntwMeldingCount Then Return Nothing

        '-- Alleen mogelijk als we minimaal van de juiste uitgangspunten uit kunnen gaan:
        Return New clsAntwRdcXmlMelding(varAntwMeldingen(parIndex).MELDINGNUMMER, varAntwMeldingen(parIndex).MELDINGTEXT)
    End Function
    '-------------------------------------------------------------- /AntwRdcXmlMelding Properties --

    '-------------------------------------------------------------- AntwRdcAlgemeen Properties --
    Public Property prpAntwAlgemeen() As clsRdcXmlAntwAlgemeen
        Set(ByVal Value As clsRdcXmlAntwAlgemeen)
            If varAntwAlgemeen Is Value Then Exit Property
            varAntwAlgemeen = Value
        End Set
        Get
            prpAntwAlgemeen = varAntwAlgemeen
        End Get
    End Property
    '-------------------------------------------------------------- /AntwRdcAlgemeen Properties --

    Public Property prpAntwDIENST() As String
        Set(ByVal Value As String)
            If varAntwDIENST = Value Then Exit Property
            varAntwDIENST = Value
        End Set
        Get
            prpAntwDIENST = varAntwDIENST
        End Get
    End Property
    Public Property prpAntwRELEASENUMMER() As String
        Set(ByVal Value As String)
            If varAntwRELEASENUMMER = Value Then Exit Property
            varAntwRELEASENUMMER = Value
        End Set
        Get
            prpAntwRELEASENUMMER = varAntwRELEASENUMMER
        End Get
    End Property
    Public Property prpAntwVERSIENUMMER() As String
        Set(ByVal Value As String)
            If varAntwVERSIENUMMER = Value Then Exit Property
            varAntwVERSIENUMMER = Value
        End Set
        Get
            prpAntwVERSIENUMMER = varAntwVERSIENUMMER
        End Get
    End Property

End Class
''' <summary>
''' COM-visible holder for one answer melding. The empty constructor lets COM clients create it. The
''' two-argument one stores the values as given, without checks.
''' </summary>
<ComClass(clsAntwRdcXmlMelding.ClassId, clsAntwRdcXmlMelding.InterfaceId, clsAntwRdcXmlMelding.EventsId)> _
Public Class clsAntwRdcXmlMelding

    '-- Utility-variabelen ten dienste van COM:
    Public Const ClassId As String = "246B8028-16E1-4E50-BBCD-058B1FC0069D"
    Public Const InterfaceId As String = "30EF1BCE-F4AB-472A-8C7F-66CB13963C6D"
    Public Const EventsId As String = "454623C5-84D3-49A3-BE04-64E0007B2A14"

    '-- Interne variabelen:
    Private varMELDINGNUMMER As String
    Private varMELDINGTEXT As String

    '------------------------------------------------------------------ Hdl Constuctor --
    Public Sub New()
    End Sub

    Public Sub New(ByVal parMELDINGNUMMER As String, ByVal parMELDINGTEXT As String)
        varMELDINGNUMMER = parMELDINGNUMMER
        varMELDINGTEXT = parMELDINGTEXT
    End Sub
    '------------------------------------------------------------------- /Hdl Constuctor --

    '------------------------------------------------------------------- Hdl Properties --
    '-- AntwRdcXmlMelding
    Public Property prpMELDINGNUMMER() As String
        Set(ByVal Value As String)
            If varMELDINGNUMMER = Value Then Exit Property
            varMELDINGNUMMER = Value
        End Set
        Get
            prpMELDINGNUMMER = varMELDINGNUMMER
        End Get
    End Property
    Public Property prpMELDINGTEXT() As String
        Set(ByVal Value As String)
            If varMELDINGTEXT = Value Then Exit Property
            varMELDINGTEXT = Value
        End Set
        Get
            prpMELDINGTEXT = varMELDINGTEXT
        End Get
    End Property
    '------------------------------------------------------------------ /Hdl Properties --

End Class
