Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Forms
Imports torvoDex

''' <summary>012 mail, certificate and download: SmtpMailer and ElektronischFactureren against stubs/smtp (started
''' here on a free port), the message-template dialog, frmCertificaatKeuze and clsSimpleWebClient. They run alone:
''' other tests' timers close any modal form that is open.</summary>
<Collection("MailTests")>
Public Class MailTests
	Implements IDisposable

	''' <summary>
	''' A fresh folder per instance; unlike the other test files it has no trailing separator, so
	''' paths here go through Path.Combine.
	''' </summary>
	Private varMap As String = Path.Combine(Path.GetTempPath, "MailTests" & Guid.NewGuid.ToString("N"))
	''' <summary>
	''' Port 0 is passed and every test connects through prpPort, so the port the server actually
	''' got is the one used.
	''' </summary>
	Private varServer As New clsSmtpServer(0, Path.Combine(varMap, "mail"))
	Private varPdf As String = Path.Combine(varMap, "factuur.pdf")
	Private varXml As String = Path.Combine(varMap, "factuur.xml")

	Public Sub New()
		Directory.CreateDirectory(varMap)
		' The bytes include 0, 200, 255 and a CR LF pair, so the byte comparison of attachments
		' fails if sending alters binary bytes or line endings.
		File.WriteAllBytes(varPdf, New Byte() {37, 80, 68, 70, 0, 1, 200, 255, 13, 10})
		File.WriteAllText(varXml, "<factuur nr=""7""/>")
		' The server is started before each test and stopped in Dispose before the folder it
		' writes into is deleted.
		varServer.mtdStart()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		varServer.Dispose()
		Directory.Delete(varMap, True)
	End Sub

	''' <summary>The text of the stand-in's mail parNummer.</summary>
	Private Function mtdBericht(ByVal parNummer As Integer) As String
		' Messages are numbered in the order the server received them, padded to four digits:
		' message 1 is bericht-0001.eml.
		Return File.ReadAllText(Path.Combine(varServer.prpMap, "bericht-" & parNummer.ToString("0000") & ".eml"))
	End Function

	Private Sub mtdBijlageGelijk(ByVal parNummer As Integer, ByVal parBestand As String)
		' Attachments of message N are looked up under the folder bericht-NNNN, by the file name
		' of the sent file.
		Assert.Equal(File.ReadAllBytes(parBestand), File.ReadAllBytes(Path.Combine(varServer.prpMap, "bericht-" & parNummer.ToString("0000"), Path.GetFileName(parBestand))))
	End Sub

	''' <summary>A timer that, once a visible form of type T is open, stops and hands it to parActie (the user's answer).</summary>
	Private Function mtdAntwoord(Of T As Form)(ByVal parActie As Action(Of T)) As Timer
		' A Windows Forms timer ticks through the message loop, so it keeps running while the code
		' under test sits in a modal ShowDialog and can reach the form from the same thread.
		Dim lokTimer As New Timer With {.Interval = 50}
		AddHandler lokTimer.Tick, Sub()
									  For Each lokForm As Form In Application.OpenForms
										  If TypeOf lokForm Is T AndAlso lokForm.Visible Then
											  ' Stopping first makes the answer happen once, even
											  ' if the form stays open after parActie; Exit For
											  ' ends the walk over OpenForms, which closing a form
											  ' changes.
											  lokTimer.Stop()
											  parActie(CType(lokForm, T))
											  Exit For
										  End If
									  Next
								  End Sub
		lokTimer.Start()
		Return lokTimer
	End Function

	Private Shared Sub mtdKlik(ByVal parForm As Form, ByVal parKnop As String)
		' Find searches nested controls too; indexing (0) throws when no control has that name,
		' which fails the test inside the timer's tick.
		CType(parForm.Controls.Find(parKnop, True)(0), Button).PerformClick()
	End Sub

	<Fact>
	Public Sub SendMailWithTwoAttachmentsReachesTheServer()
		Dim lokFactureren As New ElektronischFactureren
		lokFactureren.SendMail("Garage", "kassa@garage.test", "klant@example.test", "", varServer.prpPort, "127.0.0.1", "jan", "geheim", "Factuur 7", "Hierbij de factuur.", varPdf, varXml, Nothing, False, "")
		Dim lokBericht As String = mtdBericht(1)
		Assert.Contains("Subject: Factuur 7", lokBericht)
		Assert.Contains("Hierbij de factuur.", lokBericht)
		' The server records the login name as an X-Auth-User line, which shows the user name and
		' password were passed on.
		Assert.Contains("X-Auth-User: jan", lokBericht)
		mtdBijlageGelijk(1, varPdf)
		mtdBijlageGelijk(1, varXml)
		' SmtpMailer: one attachment, the login through SmtpHostAndLoginset
		Dim lokMailer As New SmtpMailer("localhost", varServer.prpPort) With {.AddressFrom = "kassa@garage.test"}
		Assert.True(lokMailer.SmtpHostAndLoginset("127.0.0.1", "piet", "x"))
		lokMailer.SimpleSendMail("klant@example.test", "Los", "Een bijlage", varXml)
		Assert.Contains("X-Auth-User: piet", mtdBericht(2))
		mtdBijlageGelijk(2, varXml)
	End Sub

	<Fact>
	Public Sub MailFactuurSendsWhatTheDialogHolds()
		' The timer has to exist before MailFactuur is called, because MailFactuur blocks in the
		' dialog until a button is pressed; Using disposes the timer even if it never fired.
		Using lokTimer As Timer = mtdAntwoord(Of EmailMetBijlageForm)(Sub(parForm)
																		   parForm.prpOnderwerp = "Factuur 8 (gewijzigd)"
																		   mtdKlik(parForm, "btnVerzenden")
																	   End Sub)
			' The XML path is handed over with backslashes and a trailing " / ", and the
			' attachment checks show MailFactuur still finds and attaches that file.
			Assert.True(New ElektronischFactureren().MailFactuur("klant@example.test", "", "Factuur 8", varPdf, "", varXml.Replace("/", "\") & " / ", "Tekst", "kassa@garage.test", "Garage", varServer.prpPort, "127.0.0.1", "", "", False, ""))
		End Using
		Assert.Contains("Subject: Factuur 8 (gewijzigd)", mtdBericht(1))
		mtdBijlageGelijk(1, varPdf)
		mtdBijlageGelijk(1, varXml)
		' Annuleren sends nothing
		Using lokTimer As Timer = mtdAntwoord(Of EmailMetBijlageForm)(Sub(parForm) mtdKlik(parForm, "btnAnnuleren"))
			Assert.False(New ElektronischFactureren().MailFactuur("klant@example.test", "", "Factuur 9", varPdf, "", Nothing, "Tekst", "kassa@garage.test", "Garage", varServer.prpPort, "127.0.0.1", "", "", False, ""))
		End Using
		' Cancelling must leave no second message file on the server.
		Assert.False(File.Exists(Path.Combine(varServer.prpMap, "bericht-0002.eml")))
	End Sub

	<Fact>
	Public Sub SmtpTestReportsTheServerAndAPortWhereNothingListens()
		Dim lokFactureren As New ElektronischFactureren
		Assert.True(lokFactureren.TestSmtpServer("kassa@garage.test", "Garage", varServer.prpPort, "127.0.0.1", "", ""))
		' Binding to port 0 and stopping again yields a port that was just free, so nothing
		' listens there when the test connects.
		Dim lokVrij As New Sockets.TcpListener(IPAddress.Loopback, 0)
		lokVrij.Start()
		Dim lokPort As Integer = CType(lokVrij.LocalEndpoint, IPEndPoint).Port
		lokVrij.Stop()
		Assert.False(lokFactureren.TestSmtpServer("kassa@garage.test", "Garage", lokPort, "127.0.0.1", "", ""))
		' SmtpMailer passes the failed send on to its caller
		Dim lokMailer As New SmtpMailer("127.0.0.1", lokPort) With {.AddressFrom = "kassa@garage.test"}
		' ThrowsAny also accepts derived exception types, so any failure type from the send
		' passes.
		Assert.ThrowsAny(Of Exception)(Sub() lokMailer.SimpleSendMail("klant@example.test", "Los", "Een bijlage", varXml))
	End Sub

	<Fact>
	Public Sub MessageTemplateDialogGivesBackTextAndAttachments()
		Using lokForm As New EmailBerichtTekstMetBijlageForm
			lokForm.mtdAddAttachmentInDatabase(4, Path.Combine(varMap, "nog-op-te-halen.pdf"), "factuur.pdf", 10)
			Using lokTimer As Timer = mtdAntwoord(Of EmailBerichtTekstMetBijlageForm)(Sub(parForm)
																						  ' The text box is reached through Controls.Find, so
																						  ' renaming TextBox1 in the designer breaks this
																						  ' test.
																						  parForm.Controls.Find("TextBox1", True)(0).Text = "Beste klant, gewijzigd"
																						  mtdKlik(parForm, "btnOpslaan")
																					  End Sub)
				' True comes back because the dialog was closed with btnOpslaan.
				Assert.True(lokForm.mtdShowDialog("Offerte", "Beste klant"))
			End Using
			Assert.Equal("Beste klant, gewijzigd", lokForm.prpBerichtTekst)
			' Assert.Single fails unless exactly one attachment item is returned, and hands that
			' item back.
			Dim lokItem As clsAttachmentItem = Assert.Single(lokForm.prpAttachmentItems)
			Assert.Equal(4, lokItem.prpAttachmentID)
			Assert.False(lokItem.prpVerwijderd)
		End Using
	End Sub

	<Fact>
	Public Sub CertificateChoiceListsTheUsersCertificate()
		Dim lokCer As String = Path.Combine(varMap, "test.cer")
		' A short-lived self-signed certificate is made in DER form; stderr is drained before
		' WaitForExit so a full pipe cannot block the child process.
		Dim lokOpenssl As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("openssl", "req -x509 -newkey rsa:2048 -nodes -days 1 -subj /CN=MailTests -outform DER -out """ & lokCer & """ -keyout """ & Path.Combine(varMap, "test.key") & """") With {.UseShellExecute = False, .RedirectStandardError = True})
		lokOpenssl.StandardError.ReadToEnd()
		lokOpenssl.WaitForExit()
		Dim lokCertificaat As New X509Certificate2(lokCer)
		' With only a location given, X509Store opens the current user's personal store, which is
		' where the dialog is expected to list it.
		Dim lokStore As New X509Store(StoreLocation.CurrentUser)
		lokStore.Open(OpenFlags.ReadWrite)
		lokStore.Add(lokCertificaat)
		Try
			Using lokForm As New frmCertificaatKeuze
				Using lokTimer As Timer = mtdAntwoord(Of frmCertificaatKeuze)(Sub(parForm)
																				  For Each lokRegel As ListViewItem In CType(parForm.Controls.Find("ListView1", True)(0), ListView).Items
																					  ' Only the row whose second column holds this
																					  ' certificate's serial number is selected; every
																					  ' other row is deselected.
																					  lokRegel.Selected = lokRegel.SubItems(1).Text = lokCertificaat.GetSerialNumberString
																				  Next
																				  mtdKlik(parForm, "Button1")
																			  End Sub)
					lokForm.ShowDialog()
				End Using
				Assert.Equal(lokCertificaat.GetSerialNumberString, lokForm.prpSerialNum)
				Assert.Equal("MailTests", lokForm.prpKeuze)
			End Using
		Finally
			' The Finally removes the certificate again even when an assertion above fails.
			lokStore.Remove(lokCertificaat)
			lokStore.Close()
		End Try
	End Sub

	<Fact>
	Public Sub DownloadGivesTheServedBytes()
		Dim lokVrij As New Sockets.TcpListener(IPAddress.Loopback, 0)
		lokVrij.Start()
		Dim lokAdres As String = "http://127.0.0.1:" & CType(lokVrij.LocalEndpoint, IPEndPoint).Port & "/"
		lokVrij.Stop()
		Using lokListener As New HttpListener
			lokListener.Prefixes.Add(lokAdres)
			lokListener.Start()
			Dim lokServer As Threading.Tasks.Task = Threading.Tasks.Task.Run(Sub()
																				 ' The listener answers exactly two requests, the
																				 ' found file and the missing one; Wait(5000) fails
																				 ' the test if the second request never arrived.
																				 For lokKeer As Integer = 1 To 2
																					 Dim lokContext As HttpListenerContext = lokListener.GetContext()
																					 If lokContext.Request.Url.AbsolutePath = "/factuur.pdf" Then
																						 ' Ten bytes are written, the full length of the
																						 ' invoice file.
																						 lokContext.Response.OutputStream.Write(File.ReadAllBytes(varPdf), 0, 10)
																					 Else
																						 lokContext.Response.StatusCode = 404
																					 End If
																					 lokContext.Response.Close()
																				 Next
																			 End Sub)
			Dim lokDoel As String = Path.Combine(varMap, "download.pdf")
			Dim lokClient As New clsSimpleWebClient
			' An empty string means the download succeeded; a 404 has to give non-empty text.
			Assert.Equal("", lokClient.getWebFile(lokAdres & "factuur.pdf", lokDoel))
			Assert.Equal(File.ReadAllBytes(varPdf), File.ReadAllBytes(lokDoel))
			Assert.NotEqual("", lokClient.getWebFile(lokAdres & "ontbreekt.pdf", Path.Combine(varMap, "ontbreekt.pdf")))
			Assert.True(lokServer.Wait(5000))
		End Using
	End Sub

End Class

''' <summary>
''' DisableParallelization keeps this collection from running beside any other test, so the other
''' tests' timers cannot close the modal forms opened here.
''' </summary>
<CollectionDefinition("MailTests", DisableParallelization:=True)>
Public Class MailTestsCollection
End Class
