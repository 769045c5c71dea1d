' Stand-in for the mail server that SmtpMailer and ElektronischFactureren (012) send through
' (stubs/smtp): the program. It listens on 127.0.0.1 at the given port (0: a free one), prints the
' port, keeps each mail it gets in the given folder (see clsSmtpServer) and prints its file, until
' Enter (with no input, until it is stopped).
' Arguments: smtp <port> [<folder>]   (folder: ./mail)
Module modSmtp

    Public Function Main(ByVal parArgs As String()) As Integer
        If parArgs.Length < 1 Then
            Console.Error.WriteLine("Usage: smtp <port> [<folder>]")
            Return 2
        End If
        Using lokServer As New clsSmtpServer(CInt(parArgs(0)), If(parArgs.Length > 1, parArgs(1), "mail"))
            AddHandler lokServer.evtBerichtOntvangen, Sub(parBestand As String) Console.WriteLine("Mail: " & parBestand)
            lokServer.mtdStart()
            Console.WriteLine("SMTP on 127.0.0.1:" & lokServer.prpPort & ", mails in " & lokServer.prpMap)
            Console.Out.Flush()
            If Console.In.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
        Return 0
    End Function

End Module
