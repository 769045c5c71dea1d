' Stand-in for the CCV PIN terminal (stubs/pinterminal) that clsCCVCommunicatie (002) talks to on a
' serial port (9600 7E1). It opens a pseudo-terminal; the client opens its other end (prpPortName) as
' its port, with ptyshim.so preloaded so that Mono's SerialPort accepts a pty. It answers each request
' STX "00C1" + 56 characters + ETX + LRC with ACK (0x06), or NAK (0x15) when the LRC or the length is
' wrong, and then with STX "00D1" + terminal number (8) + the request's amount in cents (12) + card
' issuer code (2) + result (1) + ETX + LRC, computed from the request, and again on each NAK.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Public Class clsPinTerminal
    Implements IDisposable

#Region " Declarations "

    Private Const conKassaNaarPin As String = "00C1"
    Private Const conPinNaarKassa As String = "00D1"
    Private Const conO_RDWR As Integer = 2
    Private Const conO_NOCTTY As Integer = &H100
    Private Const conPOLLIN As Short = 1

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure strPollFd
        Public fd As Integer
        Public events As Short
        Public revents As Short
    End Structure

    Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Private Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function poll Lib "libc" (ByRef fds As strPollFd, ByVal nfds As UInteger, ByVal timeout As Integer) As Integer
    Private Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal termios As Byte()) As Integer
    Private Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal actions As Integer, ByVal termios As Byte()) As Integer
    Private Declare Sub cfmakeraw Lib "libc" (ByVal termios As Byte())

    Private varMaster As Integer = -1
    Private varSlave As Integer = -1
    Private varPortName As String
    Private varThread As Thread
    Private varStop As Boolean

#End Region

#Region " Properties "

    ''' <summary>The client's end of the pseudo-terminal, e.g. /dev/pts/3.</summary>
    Public ReadOnly Property prpPortName() As String
        Get
            Return Me.varPortName
        End Get
    End Property

    Public Property prpTerminalNummer() As String = "00012345"

    ''' <summary>The card issuer code of the card "swiped" when an amount is paid.</summary>
    Public Property prpKaartUitgever() As String = "VI"

    ''' <summary>How many bytes of each answer it sends after the ACK; -1 sends them all (a terminal that stops answering halfway).</summary>
    Public Property prpAntwoordTekens() As Integer = -1

    ''' <summary>How many times an answer is sent with one amount digit damaged (its LRC is the right answer's).</summary>
    Public Property prpBeschadigdeAntwoorden() As Integer = 0

#End Region

#Region " Public Functions "

    ''' <summary>Opens the pseudo-terminal (raw) and starts answering on a thread of its own.</summary>
    Public Sub mtdStart()
        Me.varMaster = posix_openpt(conO_RDWR Or conO_NOCTTY)
        If Me.varMaster < 0 OrElse grantpt(Me.varMaster) <> 0 OrElse unlockpt(Me.varMaster) <> 0 Then
            Throw New InvalidOperationException("Geen pseudo-terminal: " & Marshal.GetLastWin32Error())
        End If
        Me.varPortName = Marshal.PtrToStringAnsi(ptsname(Me.varMaster))
        Dim lokTermios(255) As Byte
        tcgetattr(Me.varMaster, lokTermios)
        cfmakeraw(lokTermios)
        tcsetattr(Me.varMaster, 0, lokTermios)
        'Keep one handle on the client's end, so reads don't fail while no client has it open.
        Me.varSlave = open(Me.varPortName, conO_RDWR Or conO_NOCTTY)
        Me.varThread = New Thread(AddressOf mtdServe) With {.IsBackground = True}
        Me.varThread.Start()
    End Sub

    ''' <summary>The answer to one request (without STX, ETX and LRC); Nothing when it isn't one.</summary>
    Public Function mtdAntwoord(ByVal parVerzoek As String) As String
        If parVerzoek.Length <> 60 OrElse Not parVerzoek.StartsWith(conKassaNaarPin) Then
            Return Nothing
        End If
        Dim lokBedrag As String = parVerzoek.Substring(13, 11)
        Dim lokUitgever As String = "00"
        Dim lokResultaat As Char
        Dim lokCenten As Long
        If Not Long.TryParse(lokBedrag, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, lokCenten) _
            OrElse parVerzoek.Substring(52, 3) <> "005" Then
            lokResultaat = "6"c         'syntax error
        ElseIf parVerzoek.Substring(57, 3) <> "EUR" Then
            lokResultaat = "2"c         'currency wrong
        ElseIf lokCenten = 0 Then
            lokResultaat = "7"c         'zero transaction: the link is there, no card is asked
        Else
            lokResultaat = "0"c         'paid
            lokUitgever = Me.prpKaartUitgever
        End If
        Return conPinNaarKassa & Me.prpTerminalNummer.PadLeft(8).Substring(0, 8) & lokCenten.ToString("000000000000") _
            & lokUitgever.PadRight(2).Substring(0, 2) & lokResultaat
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.varStop = True
        If Me.varThread IsNot Nothing Then Me.varThread.Join()
        If Me.varSlave >= 0 Then close(Me.varSlave)
        If Me.varMaster >= 0 Then close(Me.varMaster)
        Me.varSlave = -1
        Me.varMaster = -1
    End Sub

#End Region

#Region " Private Functions "

    Private Sub mtdServe()
        Dim lokVerzoek As New StringBuilder()
        Dim lokInBericht As Boolean = False
        Dim lokLRC As Byte
        Dim lokByte As Integer
        Dim lokLaatste As Byte() = Nothing
        Do
            lokByte = Me.mtdReadByte()
            If lokByte < 0 Then Exit Do
            If lokByte = &H15 AndAlso Not lokInBericht AndAlso lokLaatste IsNot Nothing Then
                Me.mtdAntwoordWrite(lokLaatste)     'NAK: the answer again
            ElseIf lokByte = 2 Then             'STX: a request starts
                lokVerzoek.Length = 0
                lokLRC = 0
                lokInBericht = True
            ElseIf lokInBericht Then
                lokLRC = lokLRC Xor CByte(lokByte)
                If lokByte = 3 Then         'ETX: the LRC follows
                    lokInBericht = False
                    lokByte = Me.mtdReadByte()
                    If lokByte < 0 Then Exit Do
                    Dim lokAntwoord As String = Me.mtdAntwoord(lokVerzoek.ToString)
                    If lokAntwoord Is Nothing OrElse lokByte <> lokLRC Then
                        Me.mtdWrite(New Byte() {&H15})
                    Else
                        Me.mtdWrite(New Byte() {&H6})
                        lokLaatste = Encoding.ASCII.GetBytes(Chr(2) & lokAntwoord & Chr(3) & Chr(0))
                        For lokIndex As Integer = 1 To lokLaatste.Length - 2
                            lokLaatste(lokLaatste.Length - 1) = lokLaatste(lokLaatste.Length - 1) Xor lokLaatste(lokIndex)
                        Next
                        If Me.prpAntwoordTekens >= 0 AndAlso Me.prpAntwoordTekens < lokLaatste.Length Then
                            ReDim Preserve lokLaatste(Me.prpAntwoordTekens - 1)
                        End If
                        Me.mtdAntwoordWrite(lokLaatste)
                    End If
                Else
                    lokVerzoek.Append(Chr(lokByte))
                End If
            End If
        Loop
    End Sub

    ''' <summary>The next byte the client sends; -1 once stopped.</summary>
    Private Function mtdReadByte() As Integer
        Dim lokBuffer(0) As Byte
        Dim lokPoll As strPollFd
        Do Until Me.varStop
            lokPoll.fd = Me.varMaster
            lokPoll.events = conPOLLIN
            lokPoll.revents = 0
            If poll(lokPoll, 1, 100) > 0 AndAlso (lokPoll.revents And conPOLLIN) <> 0 Then
                If read(Me.varMaster, lokBuffer, New IntPtr(1)).ToInt64 = 1 Then Return lokBuffer(0)
            End If
        Loop
        Return -1
    End Function

    ''' <summary>Sends an answer, damaged while prpBeschadigdeAntwoorden says so.</summary>
    Private Sub mtdAntwoordWrite(ByVal parBytes As Byte())
        Dim lokBytes As Byte() = CType(parBytes.Clone(), Byte())
        If Me.prpBeschadigdeAntwoorden > 0 AndAlso lokBytes.Length > 20 Then
            Me.prpBeschadigdeAntwoorden -= 1
            lokBytes(20) = lokBytes(20) Xor CByte(8)
        End If
        Me.mtdWrite(lokBytes)
    End Sub

    Private Sub mtdWrite(ByVal parBytes As Byte())
        If parBytes.Length > 0 Then write(Me.varMaster, parBytes, New IntPtr(parBytes.Length))
    End Sub

#End Region

End Class
