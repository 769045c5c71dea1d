' Wraps a System.Net.Mail.SmtpClient together with a sender address so a caller can send one
' plain-text message, optionally with one attached file. The constructors choose host and port,
' and the sender is set through AddressFrom, or through the two-string constructor, before
' SimpleSendMail is called. SimpleSendMail checks both addresses, builds the message and sends it
' synchronously. SmtpHostAndLoginset sets the host before the credentials, and that order matters
' because the smtpHost setter clears any credentials.
Option Strict On

<Global.Microsoft.VisualBasic.ComClass()> _
    Public Class SmtpMailer
    Dim varSmtpClient As System.Net.Mail.SmtpClient
    ''' <summary>
    ''' Stays Nothing until AddressFrom is assigned; the getter reports that state as "" and
    ''' SimpleSendMail rejects it.
    ''' </summary>
    Dim varAddressfrom As System.Net.Mail.MailAddress

    Public Sub New()
        varSmtpClient = New System.Net.Mail.SmtpClient
    End Sub

    Public Sub New(ByVal host As String)
        varSmtpClient = New System.Net.Mail.SmtpClient(host)
    End Sub

    Public Sub New(ByVal host As String, ByVal adderFrom As String)
        varSmtpClient = New System.Net.Mail.SmtpClient(host)
        ' Goes through the property so the address is trimmed and parsed; MailAddress throws here
        ' if the text is not a valid address.
        AddressFrom = adderFrom
    End Sub

    Public Sub New(ByVal host As String, ByVal port As Integer)
        varSmtpClient = New System.Net.Mail.SmtpClient(host, port)
    End Sub

    Property AddressFrom() As String
        Get

            If varAddressfrom Is Nothing Then
                Return ""
            Else
                Return varAddressfrom.Address
            End If


        End Get
        Set(ByVal Value As String)
            ' Trim is called on Value, so assigning Nothing throws instead of clearing the sender.
            varAddressfrom = New System.Net.Mail.MailAddress(Value.Trim)
        End Set
    End Property


    Property smtpHost() As String
        Get
            Return varSmtpClient.Host
        End Get
        Set(ByVal Value As String)
            ' Changing the host discards the credentials, so credentials for the new host must be
            ' set after this, as SmtpHostAndLoginset does.
            varSmtpClient.Credentials = Nothing
            varSmtpClient.Host = Value
        End Set

    End Property
    Property smtpPort() As Integer
        Get
            Return varSmtpClient.Port
        End Get
        Set(ByVal Value As Integer)
            varSmtpClient.Port = (Value)
        End Set
    End Property

    ''' <summary>
    ''' subject must not be Nothing because it is trimmed. A Nothing or empty fileAttachment means
    ''' no attachment; otherwise the trimmed path is opened as a file attachment.
    ''' </summary>
    Public Sub SimpleSendMail(ByVal AddressTo As String, _
            ByVal subject As String, _
            ByVal Message As String, _
            ByVal fileAttachment As String)

        If AddressFrom Is Nothing Then
            Throw New Exception("AddressFrom mag niet nothing zijn")
        End If
        If AddressFrom = "" Then
            Throw New Exception("AddressFrom mag niet leeg zijn")
        End If

        If AddressTo Is Nothing Then
            Throw New ArgumentNullException("AddressTo", "Het verzend naar address mag niet Nothing zijn.")
        End If
        If AddressTo = "" Then
            Throw New ArgumentException("Het verzend naar address mag geen lege string  zijn.", "AddressTo")
        End If

        Dim mm As New System.Net.Mail.MailMessage
        Try

            With mm
                .From = varAddressfrom
                .To.Add(New System.Net.Mail.MailAddress(AddressTo.Trim))
                .Subject = subject.Trim
                .Body = Message
                If fileAttachment IsNot Nothing AndAlso fileAttachment.Length <> 0 Then
                    .Attachments.Add(New System.Net.Mail.Attachment(Trim(fileAttachment)))
                End If
            End With
            ' After a successful send the message is disposed and set to Nothing, so the Finally
            ' block does not dispose it a second time. On failure, Finally disposes it, which also
            ' releases the attached file.
            varSmtpClient.Send(mm)
            mm.Dispose()
            mm = Nothing

        Catch ex As Exception
            ' The exception is written to debug output and rethrown unchanged, so the caller still
            ' sees the original error.
            Debug.WriteLine("EXCEPTION " & ex.Message)
            Throw
        Finally
            If mm IsNot Nothing Then mm.Dispose()
        End Try

    End Sub

     
    ''' <summary>
    ''' The host is set first because the smtpHost setter resets the credentials. The function
    ''' returns True whenever it does not throw.
    ''' </summary>
    Function SmtpHostAndLoginset(ByVal smtpHostName As String, _
                                 ByVal smtpUserName As String, _
                                 ByVal smtpPassword As String) As Boolean
        smtpHost = smtpHostName
        varSmtpClient.Credentials = New System.Net.NetworkCredential(smtpUserName, smtpPassword)
        Return True


    End Function


End Class
