' Stand-in for the mail server that SmtpMailer and ElektronischFactureren (012) send through
' (stubs/smtp): a small SMTP server on 127.0.0.1. It answers HELO/EHLO, AUTH PLAIN and AUTH LOGIN
' (any login is taken), MAIL FROM, RCPT TO, DATA, RSET, NOOP and QUIT, and keeps each mail in its
' folder as bericht-<n>.eml: the envelope (X-Envelope-From, X-Envelope-To, X-Auth-User) followed by
' the message as received. The attachments of the message (the MIME parts with a file name) are
' also written, decoded, into the folder bericht-<n> under their file names.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class clsSmtpServer
    Implements IDisposable

#Region " Declarations "

    Private Shared ReadOnly conLatin1 As Encoding = Encoding.GetEncoding(28591)
    Private varListener As TcpListener
    Private varThread As Thread
    Private varPort As Integer
    Private varMap As String
    Private varTeller As Integer

    ''' <summary>Raised on the connection's thread with the path of each kept .eml file.</summary>
    Public Event evtBerichtOntvangen(ByVal parBestand As String)

#End Region

#Region " Properties "

    Public Sub New(ByVal parPort As Integer, ByVal parMap As String)
        varPort = parPort
        varMap = Path.GetFullPath(parMap)
    End Sub

    ''' <summary>The port listened on (the free one chosen when 0 was given, once started).</summary>
    Public ReadOnly Property prpPort() As Integer
        Get
            Return varPort
        End Get
    End Property

    Public ReadOnly Property prpMap() As String
        Get
            Return varMap
        End Get
    End Property

#End Region

#Region " Server "

    Public Sub mtdStart()
        Directory.CreateDirectory(varMap)
        varListener = New TcpListener(IPAddress.Loopback, varPort)
        varListener.Start()
        varPort = CType(varListener.LocalEndpoint, IPEndPoint).Port
        varThread = New Thread(AddressOf mtdAccept) With {.IsBackground = True}
        varThread.Start()
    End Sub

    Private Sub mtdAccept()
        Try
            Do
                Dim lokClient As TcpClient = varListener.AcceptTcpClient()
                Dim lokThread As New Thread(Sub() mtdSessie(lokClient)) With {.IsBackground = True}
                lokThread.Start()
            Loop
        Catch ex As SocketException
            ' the listener was stopped
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    ''' <summary>One SMTP session, from the greeting to QUIT or the end of the connection.</summary>
    Private Sub mtdSessie(ByVal parClient As TcpClient)
        Using parClient
            Dim lokStream As NetworkStream = parClient.GetStream()
            Dim lokReader As New StreamReader(lokStream, conLatin1)
            Dim lokWriter As New StreamWriter(lokStream, conLatin1) With {.NewLine = vbCrLf, .AutoFlush = True}
            Dim lokVan As String = ""
            Dim lokAan As New List(Of String)
            Dim lokGebruiker As String = ""
            Try
                lokWriter.WriteLine("220 127.0.0.1 SMTP stand-in")
                Do
                    Dim lokRegel As String = lokReader.ReadLine()
                    If lokRegel Is Nothing Then Exit Do
                    Dim lokOpdracht As String = lokRegel.Split(" "c)(0).ToUpperInvariant
                    Dim lokRest As String = If(lokRegel.Length > lokOpdracht.Length, lokRegel.Substring(lokOpdracht.Length + 1).Trim, "")
                    Select Case lokOpdracht
                        Case "EHLO"
                            lokWriter.WriteLine("250-127.0.0.1")
                            lokWriter.WriteLine("250-AUTH LOGIN PLAIN")
                            lokWriter.WriteLine("250 8BITMIME")
                        Case "HELO"
                            lokWriter.WriteLine("250 127.0.0.1")
                        Case "AUTH"
                            ' A repeated AUTH runs again, and its user name replaces the earlier
                            ' one. RFC 4954 has a server answer 503 to any AUTH that comes after
                            ' one has already succeeded in the session.
                            lokGebruiker = mtdAuth(lokRest, lokReader, lokWriter)
                        Case "MAIL"
                            lokVan = mtdAdres(lokRest)
                            lokAan.Clear()
                            lokWriter.WriteLine("250 OK")
                        Case "RCPT"
                            ' RCPT is accepted with any address, even when no MAIL came before it.
                            ' An SMTP server must answer 503 to a RCPT that has no MAIL before it.
                            lokAan.Add(mtdAdres(lokRest))
                            lokWriter.WriteLine("250 OK")
                        Case "DATA"
                            If lokAan.Count = 0 Then
                                lokWriter.WriteLine("503 RCPT first")
                            Else
                                lokWriter.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                                Dim lokBestand As String = mtdBewaar(mtdData(lokReader), lokVan, lokAan, lokGebruiker)
                                lokWriter.WriteLine("250 OK " & Path.GetFileName(lokBestand))
                                RaiseEvent evtBerichtOntvangen(lokBestand)
                                ' Only the recipients are cleared here. A later RCPT and DATA sent
                                ' without a new MAIL are therefore stored with the previous
                                ' sender. An SMTP server clears the sender too once it has taken a
                                ' message.
                                lokAan.Clear()
                            End If
                        Case "RSET"
                            lokVan = ""
                            lokAan.Clear()
                            lokWriter.WriteLine("250 OK")
                        Case "NOOP"
                            lokWriter.WriteLine("250 OK")
                        Case "QUIT"
                            lokWriter.WriteLine("221 Bye")
                            Exit Do
                        Case Else
                            lokWriter.WriteLine("502 Command not implemented")
                    End Select
                Loop
            Catch ex As IOException
                ' the client went away
            End Try
        End Using
    End Sub

    ''' <summary>AUTH PLAIN [initial] or AUTH LOGIN [user]: takes any login and gives back the user name.</summary>
    Private Function mtdAuth(ByVal parRest As String, ByVal parReader As StreamReader, ByVal parWriter As StreamWriter) As String
        Dim lokDelen As String() = parRest.Split(" "c)
        Dim lokGebruiker As String
        Select Case lokDelen(0).ToUpperInvariant
            Case "PLAIN"
                Dim lokAntwoord As String
                If lokDelen.Length > 1 Then
                    lokAntwoord = lokDelen(1)
                Else
                    parWriter.WriteLine("334 ")
                    lokAntwoord = parReader.ReadLine()
                End If
                ' authorization-id NUL user NUL password
                lokGebruiker = mtdBase64(lokAntwoord).Split(ChrW(0))(1)
            Case "LOGIN"
                If lokDelen.Length > 1 Then
                    lokGebruiker = mtdBase64(lokDelen(1))
                Else
                    parWriter.WriteLine("334 VXNlcm5hbWU6")
                    lokGebruiker = mtdBase64(parReader.ReadLine())
                End If
                parWriter.WriteLine("334 UGFzc3dvcmQ6")
                parReader.ReadLine()
            Case Else
                parWriter.WriteLine("504 Unrecognized authentication type")
                Return ""
        End Select
        parWriter.WriteLine("235 Authentication successful")
        Return lokGebruiker
    End Function

    Private Shared Function mtdBase64(ByVal parTekst As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(parTekst.Trim))
    End Function

    ''' <summary>The address of "FROM:&lt;a@b&gt; SIZE=.." or "TO:&lt;a@b&gt;".</summary>
    Private Shared Function mtdAdres(ByVal parRest As String) As String
        Dim lokBegin As Integer = parRest.IndexOf("<"c)
        Dim lokEind As Integer = parRest.IndexOf(">"c)
        If lokBegin >= 0 AndAlso lokEind > lokBegin Then Return parRest.Substring(lokBegin + 1, lokEind - lokBegin - 1)
        Return parRest.Substring(parRest.IndexOf(":"c) + 1).Trim
    End Function

    ''' <summary>The message lines up to the line ".", with the leading dot of ".." lines removed.</summary>
    Private Shared Function mtdData(ByVal parReader As StreamReader) As String
        Dim lokBericht As New StringBuilder
        Do
            Dim lokRegel As String = parReader.ReadLine()
            ' A connection that ends before the lone "." line also ends this loop. mtdBewaar then
            ' still writes what was read as a .eml file. An SMTP server accepts a message only
            ' after that line has come.
            If lokRegel Is Nothing OrElse lokRegel = "." Then Exit Do
            ' Only a line that starts with ".." loses its first dot. The SMTP transparency rule
            ' removes the leading dot of every line that starts with a dot and has more characters
            ' after it.
            If lokRegel.StartsWith("..") Then lokRegel = lokRegel.Substring(1)
            lokBericht.Append(lokRegel).Append(vbCrLf)
        Loop
        Return lokBericht.ToString
    End Function

#End Region

#Region " Keeping the mail "

    Private Function mtdBewaar(ByVal parBericht As String, ByVal parVan As String, ByVal parAan As List(Of String), ByVal parGebruiker As String) As String
        Dim lokNaam As String = "bericht-" & Interlocked.Increment(varTeller).ToString("0000")
        Do While File.Exists(Path.Combine(varMap, lokNaam & ".eml"))
            lokNaam = "bericht-" & Interlocked.Increment(varTeller).ToString("0000")
        Loop
        Dim lokKop As String = "X-Envelope-From: <" & parVan & ">" & vbCrLf & "X-Envelope-To: " & String.Join(", ", parAan.ConvertAll(Function(parAdres) "<" & parAdres & ">")) & vbCrLf
        If parGebruiker <> "" Then lokKop &= "X-Auth-User: " & parGebruiker & vbCrLf
        Dim lokBestand As String = Path.Combine(varMap, lokNaam & ".eml")
        File.WriteAllBytes(lokBestand, conLatin1.GetBytes(lokKop & parBericht))
        mtdBijlagen(parBericht, Path.Combine(varMap, lokNaam))
        Return lokBestand
    End Function

    ''' <summary>Writes each MIME part with a file name, decoded, into parMap; multipart parts are followed down.</summary>
    Private Shared Sub mtdBijlagen(ByVal parDeel As String, ByVal parMap As String)
        Dim lokEindKop As Integer = parDeel.IndexOf(vbCrLf & vbCrLf)
        If lokEindKop < 0 Then Return
        Dim lokKoppen As Dictionary(Of String, String) = mtdKoppen(parDeel.Substring(0, lokEindKop))
        Dim lokInhoud As String = parDeel.Substring(lokEindKop + 4)
        Dim lokType As String = If(lokKoppen.ContainsKey("content-type"), lokKoppen("content-type"), "text/plain")
        Dim lokGrens As String = mtdParameter(lokType, "boundary")
        If lokType.TrimStart.StartsWith("multipart/", StringComparison.OrdinalIgnoreCase) AndAlso lokGrens <> "" Then
            Dim lokDelen As String() = lokInhoud.Split(New String() {"--" & lokGrens}, StringSplitOptions.None)
            ' before the first boundary is the preamble, after the last ("--") the epilogue
            For lokIndex As Integer = 1 To lokDelen.Length - 1
                If lokDelen(lokIndex).StartsWith("--") Then Exit For
                mtdBijlagen(lokDelen(lokIndex).Substring(lokDelen(lokIndex).IndexOf(vbCrLf) + 2), parMap)
            Next
            Return
        End If
        Dim lokNaam As String = ""
        If lokKoppen.ContainsKey("content-disposition") Then lokNaam = mtdParameter(lokKoppen("content-disposition"), "filename")
        If lokNaam = "" Then lokNaam = mtdParameter(lokType, "name")
        If lokNaam = "" Then Return
        lokNaam = lokNaam.Substring(lokNaam.LastIndexOfAny(New Char() {"/"c, "\"c}) + 1)
        If lokInhoud.EndsWith(vbCrLf) Then lokInhoud = lokInhoud.Substring(0, lokInhoud.Length - 2)
        Dim lokCodering As String = If(lokKoppen.ContainsKey("content-transfer-encoding"), lokKoppen("content-transfer-encoding").Trim.ToLowerInvariant, "")
        Dim lokBytes As Byte()
        Select Case lokCodering
            Case "base64"
                lokBytes = Convert.FromBase64String(lokInhoud)
            Case "quoted-printable"
                lokBytes = mtdQuotedPrintable(lokInhoud)
            Case Else
                lokBytes = conLatin1.GetBytes(lokInhoud)
        End Select
        Directory.CreateDirectory(parMap)
        File.WriteAllBytes(Path.Combine(parMap, lokNaam), lokBytes)
    End Sub

    ''' <summary>The header lines by lower-case name, folded lines joined.</summary>
    Private Shared Function mtdKoppen(ByVal parKop As String) As Dictionary(Of String, String)
        Dim lokKoppen As New Dictionary(Of String, String)
        Dim lokNaam As String = ""
        For Each lokRegel As String In parKop.Split(New String() {vbCrLf}, StringSplitOptions.None)
            If lokRegel.StartsWith(" ") OrElse lokRegel.StartsWith(vbTab) Then
                If lokNaam <> "" Then lokKoppen(lokNaam) &= " " & lokRegel.Trim
            ElseIf lokRegel.IndexOf(":"c) > 0 Then
                lokNaam = lokRegel.Substring(0, lokRegel.IndexOf(":"c)).Trim.ToLowerInvariant
                lokKoppen(lokNaam) = lokRegel.Substring(lokRegel.IndexOf(":"c) + 1).Trim
            End If
        Next
        Return lokKoppen
    End Function

    ''' <summary>The value of name=value or name="value" in a header such as Content-Type; "" when absent.</summary>
    Private Shared Function mtdParameter(ByVal parKop As String, ByVal parNaam As String) As String
        For Each lokDeel As String In parKop.Split(";"c)
            Dim lokPos As Integer = lokDeel.IndexOf("="c)
            If lokPos > 0 AndAlso String.Equals(lokDeel.Substring(0, lokPos).Trim, parNaam, StringComparison.OrdinalIgnoreCase) Then
                Return lokDeel.Substring(lokPos + 1).Trim.Trim(""""c)
            End If
        Next
        Return ""
    End Function

    Private Shared Function mtdQuotedPrintable(ByVal parTekst As String) As Byte()
        Dim lokBytes As New List(Of Byte)
        Dim lokTekst As String = parTekst.Replace("=" & vbCrLf, "")
        Dim lokIndex As Integer = 0
        Do While lokIndex < lokTekst.Length
            If lokTekst(lokIndex) = "="c AndAlso lokIndex + 2 < lokTekst.Length Then
                lokBytes.Add(Convert.ToByte(lokTekst.Substring(lokIndex + 1, 2), 16))
                lokIndex += 3
            Else
                lokBytes.Add(CByte(AscW(lokTekst(lokIndex)) And &HFF))
                lokIndex += 1
            End If
        Loop
        Return lokBytes.ToArray
    End Function

#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        If varListener IsNot Nothing Then varListener.Stop()
        If varThread IsNot Nothing Then varThread.Join()
    End Sub

End Class
