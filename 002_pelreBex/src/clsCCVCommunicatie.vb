Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Text
''' <summary>
''' Exposes the class to COM under the class and interface identifiers held in the two constants
''' below. Decimal amounts cross that boundary marshalled as the COM Currency type.
''' </summary>
<ComClass(clsCCVCommunicatie.conDlgIdClass, clsCCVCommunicatie.conDlgIdInterface)> _
Public Class clsCCVCommunicatie

#Region " Declatations "

    Friend Const conDlgIdClass As String = "272E02FC-C215-4097-B028-2BDE75A2017D"
    Friend Const conDlgIdInterface As String = "7EA1FC60-7401-40FC-BEF4-90E1A48D10B4"

    ''' <summary>
    ''' Message type codes: requests are sent with the first one, and mtdDecodeResponse accepts only
    ''' answers whose type bytes spell the second one.
    ''' </summary>
    Private Const conKassaNaarPin As String = "00C1"
    Private Const conPinNaarKassa As String = "00D1"
    Private Const conSend0AfterOpen As Boolean = False
    Private Const conMessageVersion As Integer = 1

    ''' <summary>
    ''' Each member after the first two matches one two-letter issuer code that
    ''' mtdIssuerStringToEnum recognises.
    ''' </summary>
    Enum enmCardIssuerInfo
        enc00NoCardswipe
        encSpaceEquence
        encEuroCard
        EncVisaCard
        EncAmericanExpressCard
        EncDinersClubCard
        EncJCBCard
        EncChipKnipCard
        EncLocalCard
        EncPetrolDKV
        EncPetrolTravelCard
        EncPetrolUTA
        EncPetrolFINA
        EncPetrolRoutex
        EncPetrolActomat
        EncPetrolOK
        EncPetrolQ8
        EncPetrolEueroShell
        EncPetrolShellCard
        EncPetrolMultiTank
        EncPetrolMobileFleet
        EncPetrolComfortCard
        EncPetrolEuroTrafic
        EncPetrolUltragas
        EncPetrolTexaco
        EncPetrolDCBerkel
        EncPetrolLomo
    End Enum

    ''' <summary>
    ''' Values from ecnTrOK to ecnTrTrxstillbusy are the ASCII codes of the result character the
    ''' terminal sends, so a received byte can be cast straight to this enum. The three values 0, 1
    ''' and 2 are set locally and do not clash with those codes, which start at 48.
    ''' </summary>
    Enum enmTransactionResult
        ecnTrOK = Asc("0")
        ecnTrNotOK = Asc("1")
        ecnTrValutaWrong = Asc("2")
        ecnTrProductInfoWrong = Asc("3")
        ecnTrPriceCheckFailed = Asc("4")
        ecnTrTotalNotSumSubtotals = Asc("5")
        ecnTrSyntaxError = Asc("6")
        ecnTrZeroTransaction = Asc("7")
        ecnTrAmountToHigh = Asc("8")
        ecnTrInvalidMsgVerNumber = Asc("9")
        ecnTrTrxstillbusy = Asc("A")
        ecnNietGoed = 0
        enc180SecondeTimeout = 1
        encSlechtGeformatteerdBericht = 2
    End Enum


    ''' <summary>
    ''' The port is rebuilt by mtdPerpareComPort before every exchange and closed by mtdClosePort
    ''' afterwards. The encoder objects are created once and reused.
    ''' </summary>
    Private varPort As SerialPort
    Private varEncoding As ASCIIEncoding
    Private varEncoder As Encoder
    Private varDecoder As Decoder
    Private varPortName As String

    ''' <summary>
    ''' Running XOR of the bytes of the incoming frame, reset before each frame is read.
    ''' </summary>
    Private varIncommingLRC As Byte
    ''' <summary>
    ''' Caps the number of send attempts, and separately the number of frame-read attempts, per
    ''' exchange.
    ''' </summary>
    Private varRetries As Integer = 4
    Private varTerminalNr As String
    Private varIssuerInfo As String = ""
    Private varAmount As Decimal
    ''' <summary>
    ''' All reads during an exchange go through this receiver; it exists only between
    ''' mtdPerpareComPort and mtdClosePort.
    ''' </summary>
    Private varDataOntvanger As clsCCVDataOntvanger

#End Region

#Region " Properties "

    Public Property prpPortName() As String
        Get
            Return Me.varPortName
        End Get
        Set(ByVal Value As String)
            Me.varPortName = Value
        End Set
    End Property


#End Region

#Region " Public Functions "

    ''' <summary>
    ''' Returns True whenever the terminal gives a well-formed answer to a zero-amount request
    ''' within 12 seconds, even if it rejects the transaction. The port is closed before returning
    ''' in every non-exception path.
    ''' </summary>
    Public Function mtdCheckCCV() As Boolean

        Dim retBool As Boolean = False
        'method to check connection
        'and the validty of this computer.

        Me.mtdPerpareComPort()

        'Next step is to send a message to this unit,
        'It's best not to use a bedrag, but if it's the terminal
        'requests it, send some random number.
        Dim strMessage As New StringBuilder()

        'Fill the buufer with the message
        strMessage.Append(conKassaNaarPin)  'Always 4 characters
        strMessage.Append("00000000")       'Serial Nr. always 8 chars
        strMessage.Append("1")              'Transaction always "1" = Normal
        ' A zero amount means no real payment is requested; the terminal is expected to answer
        ' with a zero-transaction or another result code.
        strMessage.Append("00000000000")    'bedrag, always 11 digits
        strMessage.Append("                    ") 'Reference, can be set width characters;  y = space.
        strMessage.Append("      ")         ' ticket_nummer, can be set with characters
        strMessage.Append("00")             'input type to aks Amount
        strMessage.Append("005")            'Messageversion always is "005"
        strMessage.Append("01")             'Print Type (navraag terminal)(Swichable Option)
        strMessage.Append("EUR")            'currency

        Dim bytRequest() As Byte
        bytRequest = Me.mtdEncodeRequestAndAddLRC(strMessage.ToString)

        ' varIncommingLRC is reset here as well as inside mtdDecodeResponse, so no leftover value
        ' from a previous exchange is carried over.
        If mtdSendMessage(bytRequest) Then
            varIncommingLRC = 0
            'now wait for the response

            Select Case mtdDecodeResponse(Date.Now.AddSeconds(12))
                Case enmTransactionResult.ecnNietGoed
                    retBool = False
                Case enmTransactionResult.enc180SecondeTimeout
                    retBool = False

                ' Zero-transaction, OK and not-OK all prove that the terminal received and parsed
                ' the request, so each counts as a working connection.
                Case enmTransactionResult.ecnTrZeroTransaction
                    retBool = True
                Case enmTransactionResult.ecnTrOK
                    retBool = True
                Case enmTransactionResult.ecnTrNotOK
                    retBool = True
                Case Else
                    retBool = False
            End Select
        Else
            retBool = False
        End If
        'Finally, close the commincation
        mtdClosePort()

        Return retBool
    End Function


    ''' <summary>
    ''' Runs one payment and returns the terminal's result code. On success, prpTerminalNr,
    ''' prpAmount and prpIssuerInf hold the values from the reply.
    ''' </summary>
    Public Function mtdPinTransactie(<MarshalAs(UnmanagedType.Currency)> ByVal parBedrag As Decimal) As enmTransactionResult

        Dim retValue As enmTransactionResult

        'Simulated terminal for testing
        If Registry.GetValue("HKEY_CURRENT_USER\Software\Fendavel\V7\Intern", "CCVPinSimulation", 0) > 0 Then
            ' When the registry flag is above zero, a dialog supplies the result and output values
            ' and no serial port is touched.
            Dim frmSimulation As New frmFakePinTerminal()
            frmSimulation.mtdSetBedrag(parBedrag)
            frmSimulation.ShowDialog()
            varTerminalNr = frmSimulation.prpTerminalNumber
            varAmount = frmSimulation.prpBedrag
            varIssuerInfo = CStr(frmSimulation.prpCardType)
            Return frmSimulation.prpTransactionResult
        End If

        mtdPerpareComPort()

        'Next step is to send a message to this unit,
        'It's best not to use a bedrag, but if it's the terminal
        'requests it, send some random number.
        Dim strMessage As New StringBuilder()


        'Fill the buufer with the message
        strMessage.Append(conKassaNaarPin)  'Always 4 characters
        strMessage.Append("00000000")       'Serial Nr. always 8 chars
        strMessage.Append("1")              'Transaction always "1" = Normal
        ' The amount is sent in cents with zero padding: for example, 12.34 becomes 1234, which is
        ' written as "00000001234".
        strMessage.Append((parBedrag * 100).ToString("00000000000"))    'bedrag, always 11 digits
        strMessage.Append("                    ") 'Reference, can be set width characters;  y = space.
        strMessage.Append("      ")     ' ticket_nummer, can be set with characters
        strMessage.Append("00")         'input type to ask Amount
        strMessage.Append("005")        'Messageversion always is "005"
        strMessage.Append("01")         'Print Type (navraag terminal)(Swichable Option)
        strMessage.Append("EUR")        'currency

        Dim bytRequest() As Byte
        bytRequest = Me.mtdEncodeRequestAndAddLRC(strMessage.ToString)
        If mtdSendMessage(bytRequest) Then
            varIncommingLRC = 0
            'now wait for the response
            retValue = Me.mtdDecodeResponse(Date.Now.AddSeconds(180))
            Select Case retValue
                Case enmTransactionResult.ecnNietGoed
                Case enmTransactionResult.ecnTrZeroTransaction
                    Exit Select
                Case enmTransactionResult.ecnTrNotOK
                Case enmTransactionResult.ecnTrOK
            End Select
        Else
            ' The request was never acknowledged after all retries, so no response is read.
            retValue = enmTransactionResult.ecnNietGoed
        End If
        mtdClosePort()
        Return retValue
    End Function

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Rebuilds the serial port from prpPortName and attaches a fresh receiver to it. This must run
    ''' before any send or read, because mtdSendMessage and mtdDecodeResponse use both objects.
    ''' </summary>
    Private Sub mtdPerpareComPort()
        If Me.varPort IsNot Nothing Then
            If Me.varPort.IsOpen Then
                Me.varPort.Close()
            End If
            Me.varPort = Nothing
        End If

        Me.varPort = New SerialPort()
        Me.varPort.PortName = Me.varPortName
        ' The line is set to 9600 baud, 7 data bits, even parity and 1 stop bit, and both sides
        ' must agree on this. ReadTimeout is later lowered to 3000 ms during sending and decoding.
        Me.varPort.BaudRate = 9600
        Me.varPort.Parity = Parity.Even
        Me.varPort.DataBits = 7
        Me.varPort.StopBits = StopBits.One
        Me.varPort.Handshake = Handshake.None
        Me.varPort.Encoding = System.Text.Encoding.ASCII
        Me.varPort.ReadTimeout = 3500
        Me.varPort.WriteTimeout = 3500

        'Make sure the buffers are reset
        Me.varPort.Open()
        ' Pending bytes in both directions are thrown away so that the new exchange starts from an
        ' empty line.
        Me.varPort.DiscardOutBuffer()
        Me.varPort.DiscardInBuffer()
        Me.varPort.DtrEnable = True
        Me.varPort.RtsEnable = True


        'Sometimes the modem can send data, this
        'This is not wanted
        Me.varPort.DiscardInBuffer()
        ' Drains any bytes that arrived after the discard, for example once DTR and RTS were
        ' raised.
        While Me.varPort.BytesToRead <> 0
            Me.varPort.ReadByte()
        End While
        Me.varPort.Close()

        ' The receiver is created while the port is closed, and the port is reopened only after
        ' that. From this point, every read in the class goes through the receiver rather than the
        ' port.
        Me.varDataOntvanger = New clsCCVDataOntvanger(Me.varPort)
        Me.varPort.Open()
    End Sub

    ''' <summary>
    ''' Needs the receiver and port set up by mtdPerpareComPort; calling it without them fails on
    ''' Nothing.
    ''' </summary>
    Private Sub mtdClosePort()
        Me.varDataOntvanger.mtdClearReadBuffer()
        Me.varDataOntvanger.mtdDisconnect()
        Me.varDataOntvanger = Nothing

        Me.varPort.Close()
    End Sub

    ''' <summary>
    ''' Creates the ASCII encoding and its encoder and decoder on first use only.
    ''' </summary>
    Private Sub mtdSetupEncoder()
        If Me.varEncoding Is Nothing Then
            Me.varEncoding = New ASCIIEncoding()
        End If

        If Me.varEncoder Is Nothing Then
            Me.varEncoder = Me.varEncoding.GetEncoder()
        End If

        If Me.varDecoder Is Nothing Then
            Me.varDecoder = Me.varEncoding.GetDecoder()
        End If
    End Sub

    ''' <summary>
    ''' Builds the bytes sent after STX: the ASCII message, then ETX (3), then an LRC that XORs the
    ''' message and the ETX. STX itself is written separately by mtdSendMessage and is not part of
    ''' the LRC.
    ''' </summary>
    Private Function mtdEncodeRequestAndAddLRC(ByVal parMessage As String) As Byte()
        Dim textCharsUsed As Integer
        Dim byteCharsUsed As Integer
        Dim isCompleted As Boolean
        Dim LRC As Byte = 0

        If (parMessage Is Nothing) Then
            Throw New ArgumentNullException("parMessage")
        End If

        ' get the length of the message
        Dim textLength As Integer = parMessage.Length
        ' A VB array bound is its upper index, so this array holds textLength + 2 bytes. For the
        ' 60-character request, that gives message bytes 0 to 59, ETX at 60 and the LRC at 61.
        Dim bytMessage(textLength + 1) As Byte

        Me.mtdSetupEncoder()
        ' Encodes exactly textLength characters into the first textLength bytes. The flush
        ' argument is True, so the encoder keeps no state between calls.
        Me.varEncoder.Convert(parMessage.ToCharArray(), 0, textLength, bytMessage, 0, textLength, True, textCharsUsed, byteCharsUsed, isCompleted)

        'replace the last two chars with 03
        bytMessage(textLength) = 3

        'now calculate the LRc
        Dim i As Integer = 0
        ' The loop runs to textLength inclusive, so the ETX is folded in. For example, message
        ' bytes 0x30 and 0x31 give 0x30 XOR 0x31 = 0x01, and XOR with ETX 0x03 gives 0x02.
        While (i <= textLength)
            LRC = LRC Xor bytMessage(i)
            i = i + 1
        End While

        ' The LRC is stored in the final slot, which the encoder never wrote.
        bytMessage(textLength + 1) = LRC

        Return bytMessage
    End Function

    ''' <summary>
    ''' Reads the terminal's answer frame until parWaitTillTime, checks its type and LRC, and
    ''' answers it with ACK or NAK. On a good result it copies the terminal number, amount and
    ''' issuer into the fields; otherwise they stay cleared. Read timeouts are mapped to
    ''' encSlechtGeformatteerdBericht, and other exceptions to ecnNietGoed.
    ''' </summary>
    Private Function mtdDecodeResponse(ByVal parWaitTillTime As Date) As enmTransactionResult

        ' The ASCII bytes of the expected message type, compared one by one with the incoming type
        ' field.
        Dim strMessageType() As Byte = New Byte() {Asc("0"), Asc("0"), Asc("D"), Asc("1")}
        Dim bytCharOntvangen As Byte
        Dim intTeller As Integer


        Dim bytPrtCharacter As Byte
        Dim blnResponderOK As Boolean
        Dim blnContinue As Boolean
        Dim intRetries As Integer

        Dim varMessage As New StringBuilder()

        blnResponderOK = True
        blnContinue = True
        ' This counter is passed ByRef to mtdPortReadFirstByte, so the retries used while waiting
        ' for STX reduce the number of frame attempts left here.
        intRetries = Me.varRetries

        'Clear varibles
        varTerminalNr = ""
        varAmount = 0
        varIssuerInfo = ""

        Dim strTerminalNumber As String
        Dim strAmountString As String
        Dim strIssuerInfo As String

        Dim retvalue As enmTransactionResult

        Try
            While (intRetries > 0) And (blnContinue = True)
                intRetries -= 1

                ' Returns 2 once STX arrives. Otherwise it returns the last byte read, or 0 if
                ' nothing was ever read.
                bytCharOntvangen = Me.mtdPortReadFirstByte(intRetries, parWaitTillTime)
                'Reset the LRC check
                Me.varIncommingLRC = 0

                Me.varPort.ReadTimeout = 3000

                ' The deadline is checked only after the wait for STX, so an expired deadline
                ' returns enc180SecondeTimeout even if a frame has just started.
                If Date.Compare(Date.Now, parWaitTillTime) > 0 Then
                    'Give error
                    Return enmTransactionResult.enc180SecondeTimeout
                End If

                ' Stops the loop; the Else branch below then sets ecnNietGoed.
                If bytCharOntvangen = 0 Then       'The buffer is empty
                    blnContinue = False
                End If


                ' The frame after STX has this layout: 4 type bytes, 8 terminal-number characters,
                ' 12 amount characters, 2 issuer characters, 1 result byte, ETX, and the LRC.
                ' Every byte up to the result byte is folded into varIncommingLRC.
                If bytCharOntvangen = 2 Then        'We ontvangen au 0# so start reding

                    'First get the message type
                    For intTeller = 0 To 3
                        bytCharOntvangen = Me.varDataOntvanger.mtdGetNextByte
                        Me.varIncommingLRC = Me.varIncommingLRC Xor bytCharOntvangen

                        'Check if wel got the rigth message, if not, send
                        ' not_done nummer = 84
                        If bytCharOntvangen <> strMessageType(intTeller) Then
                            ' A wrong type is only flagged, and the rest of the frame is still
                            ' read and checked.
                            blnResponderOK = False
                        End If
                    Next

                    'Now grab the terminal number
                    For intTeller = 0 To 7
                        bytPrtCharacter = Me.varDataOntvanger.mtdGetNextByte
                        Me.varIncommingLRC = Me.varIncommingLRC Xor bytPrtCharacter

                        varMessage.Append(Chr(bytPrtCharacter))
                    Next
                    strTerminalNumber = varMessage.ToString

                    varMessage = New StringBuilder()

                    'Now grab the Amout
                    For intTeller = 0 To 11
                        ' The reply carries 12 amount digits, one more than the 11 sent in the
                        ' request.
                        bytPrtCharacter = Me.varDataOntvanger.mtdGetNextByte
                        Me.varIncommingLRC = Me.varIncommingLRC Xor bytPrtCharacter

                        varMessage.Append(Chr(bytPrtCharacter))
                    Next
                    strAmountString = varMessage.ToString

                    varMessage = New StringBuilder()

                    'and the Issuer Info
                    For intTeller = 0 To 1
                        bytPrtCharacter = Me.varDataOntvanger.mtdGetNextByte
                        Me.varIncommingLRC = Me.varIncommingLRC Xor bytPrtCharacter

                        varMessage.Append(Chr(bytPrtCharacter))
                    Next

                    strIssuerInfo = varMessage.ToString


                    'retrive transactionresult int
                    Dim transactionResult As enmTransactionResult

                    ' The raw byte becomes the enum value, for example ASCII "0" (48) gives
                    ' ecnTrOK.
                    transactionResult = Me.varDataOntvanger.mtdGetNextByte
                    Me.varIncommingLRC = Me.varIncommingLRC Xor CByte(transactionResult)

                    ' If ETX is not found here, no ACK or NAK is sent and the loop goes on with
                    ' the parsed result while retries remain.
                    If Me.varDataOntvanger.mtdGetNextByte = 3 Then
                        ' The LRC follows ETX: the XOR of every byte after STX, ETX included. A good
                        ' answer gets ACK; on NAK the terminal sends it again.
                        If Me.varDataOntvanger.mtdGetNextByte = (Me.varIncommingLRC Xor 3) Then
                            Me.varPort.Write(New Byte() {6}, 0, 1)
                            blnContinue = False
                        Else
                            ' After a NAK the loop keeps running, so the terminal's resend can be
                            ' read while retries remain.
                            Me.varPort.Write(New Byte() {21}, 0, 1)
                            transactionResult = enmTransactionResult.encSlechtGeformatteerdBericht
                        End If
                    End If

                    retvalue = transactionResult
                Else
                    'Dit antwoord kunnen we niet intrepeteren
                    retvalue = enmTransactionResult.ecnNietGoed
                End If
            End While
        Catch timeOutEx As TimeoutException

            ' A timeout part-way through a frame counts as a badly formatted message, and the
            ' parsed fields are not copied.
            retvalue = enmTransactionResult.encSlechtGeformatteerdBericht
            Me.prpExceptionMessage = timeOutEx.Message

        Catch otherEx As Exception
            retvalue = enmTransactionResult.ecnNietGoed
            Me.prpExceptionMessage = otherEx.Message

        End Try

        ' The fields are filled only for results decoded from a complete frame. The timeout case
        ' returned earlier and leaves them cleared.
        If retvalue <> enmTransactionResult.ecnNietGoed AndAlso retvalue <> enmTransactionResult.encSlechtGeformatteerdBericht Then
            Me.varTerminalNr = strTerminalNumber

            Me.mtdParseAmountFromString(strAmountString)

            Me.varIssuerInfo = strIssuerInfo
        End If

        Return retvalue
    End Function

    ''' <summary>
    ''' Convenience overload that uses the full retry count and a 12-second deadline.
    ''' </summary>
    Private Function mtdPortReadFirstByte() As Byte
        Dim intRetries As Integer = Me.varRetries
        Return Me.mtdPortReadFirstByte(intRetries, Date.Now.AddSeconds(12))
    End Function

    ''' <summary>
    ''' Skips bytes until STX (2) arrives. parRetries is decremented in the caller's variable, so
    ''' both loops draw on the same budget.
    ''' </summary>
    Private Function mtdPortReadFirstByte(ByRef parRetries As Integer, ByVal parWaitTillTime As Date) As Byte
        Dim bytCharOntvangen As Byte
        Dim bolContinue As Boolean

        Dim varMessage As New StringBuilder()

        ' bytCharOntvangen starts at 0, so the first pass always runs while retries remain.
        While (parRetries > 0) And (bytCharOntvangen <> 2)
            parRetries -= 1
            bolContinue = True
            Try
                varMessage = New StringBuilder()
                ' Each read waits for the time left until the deadline, but never less than 3000
                ' ms. For example, with 500 ms left it still waits 3000 ms.
                bytCharOntvangen = Me.varDataOntvanger.mtdGetNextByte(Math.Max(3000, parWaitTillTime.Subtract(Date.Now).TotalMilliseconds))

                While (bytCharOntvangen <> 2) And bolContinue
                    ' An ETX outside a frame means a frame was missed, and a NAK asks the terminal
                    ' to send it again.
                    If bytCharOntvangen = 3 Then
                        Me.varPort.Write(New Byte() {21}, 0, 1)
                    End If

                    bytCharOntvangen = Me.varDataOntvanger.mtdGetNextByte(Math.Max(3000, parWaitTillTime.Subtract(Date.Now).TotalMilliseconds))
                End While

            Catch exReadTimeOut As TimeoutException
                ' The timeout only ends this attempt; the outer loop tries again while retries
                ' remain.
                Me.prpExceptionMessage = exReadTimeOut.Message
                bolContinue = False
            Catch ex As Exception
                Throw ex
            End Try
        End While

        Return bytCharOntvangen
    End Function

    ''' <summary>
    ''' Writes STX and the frame, then waits 3000 ms for one reply byte, repeating up to varRetries
    ''' times. It returns True only when ACK (6) arrives.
    ''' </summary>
    Private Function mtdSendMessage(ByVal parSendBuffer() As Byte) As Boolean
        Dim bytReceivedByte As Byte
        Dim intRetries As Integer = Me.varRetries
        Dim bolSuccess As Boolean = False

        Me.varPort.ReadTimeout = 3000
        Me.varPort.WriteTimeout = 3000

        Me.varPort.DiscardInBuffer()
        While (intRetries > 0) And (bolSuccess = False)
            Try
                intRetries -= 1

                Me.varDataOntvanger.mtdClearReadBuffer()

                ' STX is written here rather than stored in the buffer, which keeps it out of the
                ' LRC.
                Me.varPort.Write(New Byte() {&H2}, 0, 1)
                Me.varPort.Write(parSendBuffer, 0, parSendBuffer.Length)

                ' Clearing the receiver buffer first ensures that this byte is the reply to the
                ' write just made.
                bytReceivedByte = Me.varDataOntvanger.mtdGetNextByte(3000)
            Catch exReadTimeOut As TimeoutException
                bytReceivedByte = &H15
                Me.prpExceptionMessage = exReadTimeOut.Message

            Catch ex As Exception
                Throw ex

            End Try

            ' NAK, a timeout or any other byte all leave bolSuccess False, so the frame is sent
            ' again until the retries run out.
            If bytReceivedByte = &H6 Then
                bolSuccess = True
            ElseIf bytReceivedByte <> &H15 Then
                bolSuccess = False
            End If
        End While

        Return bolSuccess
    End Function

    ''' <summary>
    ''' The comparison ignores case through ToUpper. A code not in the list reaches the end of the
    ''' function, which returns the enum default, enc00NoCardswipe.
    ''' </summary>
    Private Function mtdIssuerStringToEnum(ByVal parIssuer As String) As enmCardIssuerInfo
        Select Case parIssuer.ToUpper
            Case "00"
                Return enmCardIssuerInfo.enc00NoCardswipe
            Case "  "
                Return enmCardIssuerInfo.encSpaceEquence
            Case "EC"
                Return enmCardIssuerInfo.encEuroCard
            Case "VI"
                Return enmCardIssuerInfo.EncVisaCard
            Case "MX"
                Return enmCardIssuerInfo.EncAmericanExpressCard
            Case "DC"
                Return enmCardIssuerInfo.EncDinersClubCard
            Case "JC"
                Return enmCardIssuerInfo.EncJCBCard
            Case "CK"
                Return enmCardIssuerInfo.EncChipKnipCard
            Case "LK"
                Return enmCardIssuerInfo.EncLocalCard
            Case "DK"
                Return enmCardIssuerInfo.EncPetrolDKV
            Case "TC"
                Return enmCardIssuerInfo.EncPetrolTravelCard
            Case "UT"
                Return enmCardIssuerInfo.EncPetrolUTA
            Case "FN"
                Return enmCardIssuerInfo.EncPetrolFINA
            Case "RT"
                Return enmCardIssuerInfo.EncPetrolRoutex
            Case "AC"
                Return enmCardIssuerInfo.EncPetrolActomat
            Case "OK"
                Return enmCardIssuerInfo.EncPetrolOK
            Case "Q8"
                Return enmCardIssuerInfo.EncPetrolQ8
            Case "ES"
                Return enmCardIssuerInfo.EncPetrolEueroShell
            Case "SC"
                Return enmCardIssuerInfo.EncPetrolShellCard
            Case "MT"
                Return enmCardIssuerInfo.EncPetrolMultiTank
            Case "MF"
                Return enmCardIssuerInfo.EncPetrolMobileFleet
            Case "CC"
                Return enmCardIssuerInfo.EncPetrolComfortCard
            Case "ET"
                Return enmCardIssuerInfo.EncPetrolEuroTrafic
            Case "UL"
                Return enmCardIssuerInfo.EncPetrolUltragas
            Case "TE"
                Return enmCardIssuerInfo.EncPetrolTexaco
            Case "BE"
                Return enmCardIssuerInfo.EncPetrolDCBerkel
            Case "LM"
                Return enmCardIssuerInfo.EncPetrolLomo
        End Select
    End Function

#End Region

#Region " Properties "

    Public Property prpTerminalNr() As String
        Get
            Return Me.varTerminalNr
        End Get
        Set(ByVal value As String)
            Me.varTerminalNr = value
        End Set
    End Property

    ''' <summary>
    ''' The terminal sends the amount in cents: for example, "000000001234" becomes 12.34. Text that
    ''' is not a number makes Decimal.Parse throw.
    ''' </summary>
    Private Sub mtdParseAmountFromString(ByVal parString As String)
        Me.varAmount = Decimal.Parse(parString) / 100
    End Sub

    ''' <summary>
    ''' Filled from the reply by mtdDecodeResponse or by the simulation dialog, and marshalled as
    ''' Currency for COM callers.
    ''' </summary>
    Public Property prpAmount() As <MarshalAs(UnmanagedType.Currency)> Decimal
        Get
            Return Me.varAmount
        End Get
        Set(<MarshalAs(UnmanagedType.Currency)> ByVal value As Decimal)
            Me.varAmount = value
        End Set
    End Property


    Public Property prpIssuerInf() As String
        Get
            Return Me.varIssuerInfo
        End Get
        Set(ByVal value As String)
            Me.varIssuerInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Derived on every read from the two-character issuer code last received.
    ''' </summary>
    Public ReadOnly Property prpCardIssuer() As enmCardIssuerInfo
        Get
            Return Me.mtdIssuerStringToEnum(Me.varIssuerInfo)
        End Get
    End Property

#End Region

#Region " Exception info "

    Private _prpExceptionMessage As String

    ''' <summary>
    ''' Holds the message of the most recent timeout or exception caught during an exchange. Nothing
    ''' in this class resets it, so it can outlive a later successful call.
    ''' </summary>
    Public Property prpExceptionMessage() As String
        Get
            Return _prpExceptionMessage
        End Get
        Set(ByVal Value As String)
            _prpExceptionMessage = Value
        End Set
    End Property


#End Region

End Class
