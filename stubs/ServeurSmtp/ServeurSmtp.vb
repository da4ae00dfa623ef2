' Stand-in : serveur SMTP des fournisseurs que nomme FrmEmail, lancé par stubs/avec-smtp (paquet SmtpServer).
' Il écoute 127.0.0.1:25 et 127.0.0.1:587 et offre STARTTLS avec le certificat donné, sans AUTH.
' Chaque message reçu va dans le Maildir donné, précédé d'en-têtes de trace : Received (« with ESMTPS »
' s'il est passé par TLS) et X-RcptTo (les destinataires de l'enveloppe).
' Usage : ServeurSmtp MAILDIR CERTIFICAT.pem CLE.pem
Imports System.Buffers
Imports System.IO
Imports System.Net
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports SmtpServer
Imports SmtpServer.Mail
Imports SmtpServer.Protocol
Imports SmtpServer.Storage

Module ServeurSmtp
    Sub Main(arguments As String())
        Dim certificat = X509Certificate2.CreateFromPemFile(arguments(1), arguments(2))
        Dim options = New SmtpServerOptionsBuilder().ServerName("localhost")
        For Each port In {25, 587}
            ' Le SmtpClient de Mono ne négocie STARTTLS qu'en TLS 1.0.
            options.Endpoint(Sub(point) point.Endpoint(New IPEndPoint(IPAddress.Loopback, port)).Certificate(certificat).SupportedSslProtocols(SslProtocols.Tls Or SslProtocols.Tls12))
        Next
        Dim services As New ComponentModel.ServiceProvider()
        services.Add(New Boite(arguments(0)))
        Call New Global.SmtpServer.SmtpServer(options.Build(), services).StartAsync(CancellationToken.None).Wait()
    End Sub

    Private Class Boite
        Inherits MessageStore

        Private ReadOnly dossier As String

        Public Sub New(dossier As String)
            Me.dossier = dossier
            Directory.CreateDirectory(Path.Combine(dossier, "tmp"))
            Directory.CreateDirectory(Path.Combine(dossier, "new"))
        End Sub

        Public Overrides Async Function SaveAsync(context As ISessionContext, transaction As IMessageTransaction, buffer As ReadOnlySequence(Of Byte), cancellationToken As CancellationToken) As Task(Of SmtpResponse)
            Dim nom = Guid.NewGuid().ToString("N")
            Dim trace = $"Received: by localhost with {If(context.Pipe.IsSecure, "ESMTPS", "ESMTP")}" & vbCrLf &
                $"X-RcptTo: {String.Join(", ", transaction.To.Select(Function(a) a.AsAddress()))}" & vbCrLf
            Await File.WriteAllBytesAsync(Path.Combine(dossier, "tmp", nom), System.Text.Encoding.ASCII.GetBytes(trace).Concat(buffer.ToArray()).ToArray(), cancellationToken)
            File.Move(Path.Combine(dossier, "tmp", nom), Path.Combine(dossier, "new", nom))
            Return SmtpResponse.Ok
        End Function
    End Class
End Module
