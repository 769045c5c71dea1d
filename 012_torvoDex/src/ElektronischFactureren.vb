' Sends documents by e-mail over SMTP and checks SMTP settings with a test message. MailFactuur
' collects the attachments, lets the user review the message in EmailMetBijlageForm, and then
' hands the edited recipients, text and attachment list to SendMailAttachList. SendMail takes the
' same route without a dialog. SendMailAttachList is the one place that builds and sends the
' message, and each caller depends on it to skip attachment paths whose files no longer exist.
Imports Microsoft.VisualBasic
Imports System.IO
Imports System
Imports System.Net.Mail

Public Class ElektronischFactureren

    ''' <summary>
    ''' Sends a test mail from parEmailAdres to itself, with parBedrijfsNaam as the display name.
    ''' Any exception, including a malformed address or a refused connection, is caught and reported
    ''' only as False, so the cause is not passed on.
    ''' </summary>
    Public Function TestSmtpServer(ByVal parEmailAdres As String, ByVal parBedrijfsNaam As String, ByVal parSmtpMailPoort As Integer, ByVal parSmtpServer As String, ByVal parSmtpGebruikersnaam As String, ByVal parSmtpWachtwoord As String) As Boolean
        Dim client As New SmtpClient(parSmtpServer)
        client.Port = parSmtpMailPoort

        ' Credentials are set only when a user name is given; with an empty name the client keeps
        ' its default and the password is ignored.
        If Not String.IsNullOrEmpty(parSmtpGebruikersnaam) Then
            client.Credentials = New System.Net.NetworkCredential(parSmtpGebruikersnaam, parSmtpWachtwoord)
        End If

        Dim result As Boolean

        Try
            Dim message As New System.Net.Mail.MailMessage(New System.Net.Mail.MailAddress(parEmailAdres, parBedrijfsNaam), New System.Net.Mail.MailAddress(parEmailAdres))
            message.Subject = "Test verzenden e-mail vanuit FendaVel Instellingen"
            message.Body = "De SMTP gegevens zijn goed ingesteld. U kunt uw documenten via e-mail versturen." _
               & vbCrLf & vbCrLf & "Vergeet niet de (afwijkende) e-mailadressen in te vullen op het tabblad 'E-mailadressen' bij ‘Extra, Instellingen’, ‘Onderhoud, Klanten’ en ‘Onderhoud, Leveranciers’." _
               & vbCrLf & "Tevens dient u daar aan te geven welke documenten u standaard per e-mail wilt verzenden."

            client.Send(message)
            result = True
        Catch ex As Exception
            result = False
        Finally
            ' Disposed in Finally so the SMTP connection is released whether the send succeeded or
            ' failed.
            client.Dispose()
        End Try

        Return result
    End Function

    Public Function MailFactuur(ByVal parEmailAdresRelatie As String, ByVal parCcEmailAdres As String, ByVal parOnderwerp As String, ByVal parPdfFileNaam As String, ByVal parXmlFileNaam As String, ByVal parStandaardAttachments As String, ByVal parBericht As String, ByVal parEmailAfzender As String, ByVal parBedrijfsNaam As String, ByVal parSmtpMailPoort As Integer, ByVal parSmtpServer As String, ByVal parSmtpGebruikersNaam As String, ByVal parSmtpWachtwoord As String, ByVal parBccNaarEmailAfzender As Boolean, ByVal parBccEmailAdres As String) As Boolean
        Dim result As Boolean


        Dim sndForm As New EmailMetBijlageForm

        sndForm.prpAan = parEmailAdresRelatie
        sndForm.prpCc = parCcEmailAdres

        ' The PDF is always offered as a read-only attachment. The XML is added beside it only
        ' when the file exists and is longer than zero bytes, so a missing or empty XML is quietly
        ' left out.
        If Not String.IsNullOrEmpty(parXmlFileNaam) Then
            Dim fi As New System.IO.FileInfo(parXmlFileNaam)
            If fi.Exists = False OrElse FileLen(parXmlFileNaam) = 0 Then
                parXmlFileNaam = String.Empty
                sndForm.mtdReadonlyBijlageToevoegen(parPdfFileNaam)
            Else
                sndForm.mtdReadonlyBijlageToevoegen(parPdfFileNaam)
                sndForm.mtdReadonlyBijlageToevoegen(parXmlFileNaam)
            End If
        Else
            parXmlFileNaam = String.Empty
            sndForm.mtdReadonlyBijlageToevoegen(parPdfFileNaam)
        End If

        ' Standard attachments arrive as one string separated by "/". For example, " a.docx /
        ' /b.txt" yields "a.docx" and "b.txt" after trimming and dropping blanks. They are added
        ' as editable attachments, and only when the file exists.
        If parStandaardAttachments Is Nothing = False Then
            Dim attachments() As String = parStandaardAttachments.Split(New Char() {"/"c})
            Dim nBijlage As String
            For i As Integer = 0 To UBound(attachments)
                nBijlage = Trim(attachments(i))
                If nBijlage <> "" Then
                    Dim fi As New System.IO.FileInfo(nBijlage)
                    If fi.Exists Then
                        sndForm.mtdReadWriteBijlageToevoegen(nBijlage)
                    End If
                End If
            Next i
        End If

        sndForm.prpOnderwerp = parOnderwerp
        sndForm.prpBericht = parBericht

        Try
            ' The send uses the recipients, subject, text and attachment list read back from the
            ' dialog, so the user's edits there win over the parameters. Cancelling returns False,
            ' and the Finally block still disposes the form.
            If sndForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Try
                    SendMailAttachList(parBedrijfsNaam, parEmailAfzender, sndForm.prpAan, sndForm.prpCc, parSmtpMailPoort, parSmtpServer, parSmtpGebruikersNaam, parSmtpWachtwoord, sndForm.prpOnderwerp, sndForm.prpBericht, sndForm.prpAttachmentsList, parBccNaarEmailAfzender, parBccEmailAdres)
                    result = True
                Catch ex As Exception
                    ' A send failure is rethrown with a prefixed message; only the original
                    ' message text is carried over, not the original exception object.
                    Throw New Exception(String.Format("Er is een fout opgetreden bij het versturen van de e-mail:{0}{1}", vbCrLf, ex.Message))
                End Try
            Else
                Return False
            End If
        Finally
            sndForm.Dispose()
        End Try

        Return result
    End Function

    Public Sub SendMail(ByVal parBedrijfsNaam As String, ByVal parEmailAfzender As String, ByVal parEmailAdresRelatie As String, ByVal parCcEmailAdres As String, ByVal parSmtpMailPoort As Integer, ByVal parSmtpServer As String, ByVal parSmtpGebruikersNaam As String, ByVal parSmtpWachtwoord As String, ByVal parOnderwerp As String, ByVal parBericht As String, ByVal parPdfFileNaam As String, ByVal parXmlFileNaam As String, ByVal parStandaardAttachments As String, ByVal parBccNaarEmailAfzender As Boolean, ByVal parBccEmailAdres As String)
        Dim aList As New List(Of String)
        ' The PDF path is added unconditionally and the XML only when it exists. Standard
        ' attachments are not checked here, because SendMailAttachList drops paths whose files are
        ' missing.
        aList.Add(parPdfFileNaam)
        If String.IsNullOrEmpty(parXmlFileNaam) = False Then
            Dim fi As New System.IO.FileInfo(parXmlFileNaam)
            If fi.Exists Then
                aList.Add(parXmlFileNaam)
            End If
        End If

        If parStandaardAttachments Is Nothing = False Then
            Dim attachments() As String = parStandaardAttachments.Split(New Char() {"/"c})
            Dim nBijlage As String
            For i As Integer = 0 To UBound(attachments)
                nBijlage = Trim(attachments(i))
                If nBijlage <> "" Then
                    aList.Add(nBijlage)
                End If
            Next i
        End If

        SendMailAttachList(parBedrijfsNaam, parEmailAfzender, parEmailAdresRelatie, parCcEmailAdres, parSmtpMailPoort, parSmtpServer, parSmtpGebruikersNaam, parSmtpWachtwoord, parOnderwerp, parBericht, aList, parBccNaarEmailAfzender, parBccEmailAdres)

    End Sub

    ''' <summary>
    ''' Builds and sends one message. Exceptions from address parsing or from Send are not caught
    ''' and reach the caller.
    ''' </summary>
    Public Sub SendMailAttachList(ByVal parBedrijfsNaam As String, ByVal parEmailAfzender As String, ByVal parEmailAdresRelatie As String, ByVal parCcEmailAdres As String, ByVal parSmtpMailPoort As Integer, ByVal parSmtpServer As String, ByVal parSmtpGebruikersNaam As String, ByVal parSmtpWachtwoord As String, ByVal parOnderwerp As String, ByVal parBericht As String, ByVal parAttachmentsList As List(Of String), ByVal parBccNaarEmailAfzender As Boolean, ByVal parBccEmailAdres As String)
        Dim client As New SmtpClient(parSmtpServer)
        client.Port = parSmtpMailPoort

        If Not String.IsNullOrEmpty(parSmtpGebruikersNaam) Then
            client.Credentials = New System.Net.NetworkCredential(parSmtpGebruikersNaam, parSmtpWachtwoord)
        End If

        Dim message As New System.Net.Mail.MailMessage
        message.From = New System.Net.Mail.MailAddress(parEmailAfzender, parBedrijfsNaam)
        Dim emailAdressen() As String = parEmailAdresRelatie.Split(New Char() {";"c})
        Dim i As Integer
        For i = 0 To UBound(emailAdressen)
            If Trim(emailAdressen(i)) <> "" Then
                message.To.Add(New System.Net.Mail.MailAddress(Trim(emailAdressen(i))))
            End If
        Next

        ' A CC of Nothing compares equal to "" in VB and is therefore skipped like an empty
        ' string.
        If parCcEmailAdres <> "" Then
            Dim ccEmailAdressen() As String = parCcEmailAdres.Split(New Char() {";"c})
            For i = 0 To UBound(ccEmailAdressen)
                If Trim(ccEmailAdressen(i)) <> "" Then
                    message.CC.Add(New System.Net.Mail.MailAddress(Trim(ccEmailAdressen(i))))
                End If
            Next
        End If

        message.Subject = parOnderwerp
        message.Body = parBericht

        ' When the flag is set, parBccEmailAdres must hold a valid address, because it is added
        ' without a check.
        If (parBccNaarEmailAfzender = True) Then
            message.Bcc.Add(parBccEmailAdres)
        End If

        For Each nBijlage As String In parAttachmentsList
            Dim fi As New System.IO.FileInfo(nBijlage)
            ' Files that do not exist at this point are skipped rather than failing the send.
            If fi.Exists Then
                message.Attachments.Add(New System.Net.Mail.Attachment(nBijlage))
            End If
        Next

        Try
            client.Send(message)
        Finally
            ' Disposing the message also releases the attachment file streams, so the files are
            ' not left locked after a failed send.
            message.Dispose()
            client.Dispose()
        End Try
        client = Nothing
    End Sub

End Class
