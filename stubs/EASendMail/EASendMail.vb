' Stand-in for the EASendMail SMTP component (namespace EASendMail), over the MailKit package:
' SmtpMail is the message (sender, recipients, subject, text body, file attachments), SmtpServer
' where it goes (host, port, how the connection is secured, user and password), and
' SmtpClient.SendMail sends it. The component's trial licence code ("TryIt") stays in force: this
' stand-in grants no trial, so a mail under it is refused and nothing is sent. The
' server's certificate is accepted as valid, or from a server on this machine (127.0.0.1); the
' user logs in only when the server offers AUTH. Only the members that the parts call are here.
Imports MailKit.Net.Smtp
Imports MailKit.Security
Imports MimeKit

Namespace EASendMail

    Public Enum SmtpConnectType
        ConnectSSLAuto
        ConnectDirectSSL
    End Enum

    Public Class SmtpMail
        Public ReadOnly LicenseCode As String
        Public Property From As String
        Public ReadOnly Property [To] As New List(Of String)
        Public Property Subject As String
        Public Property TextBody As String
        Friend ReadOnly Attachments As New List(Of String)

        Public Sub New(licenseCode As String)
            Me.LicenseCode = licenseCode
        End Sub

        ' The file is read when the mail is sent.
        Public Sub AddAttachment(fileName As String)
            Attachments.Add(fileName)
        End Sub
    End Class

    Public Class SmtpServer
        Public Property Server As String
        Public Property Port As Integer = 25
        Public Property ConnectType As SmtpConnectType = SmtpConnectType.ConnectSSLAuto
        Public Property User As String
        Public Property Password As String

        Public Sub New(server As String)
            Me.Server = server
        End Sub
    End Class

    Public Class SmtpClient
        Public Sub SendMail(server As SmtpServer, mail As SmtpMail)
            If mail.LicenseCode = "TryIt" Then Throw New InvalidOperationException("The trial licence code is not accepted.")
            Dim message As New MimeMessage()
            message.From.Add(MailboxAddress.Parse(mail.From))
            For Each address As String In mail.To
                message.To.Add(MailboxAddress.Parse(address))
            Next
            message.Subject = mail.Subject
            Dim body As New BodyBuilder With {.TextBody = mail.TextBody}
            ' Named by the file's name, after the last \ or /, as on Windows.
            For Each file As String In mail.Attachments
                body.Attachments.Add(file.Substring(file.LastIndexOfAny({"\"c, "/"c}) + 1), System.IO.File.ReadAllBytes(file))
            Next
            message.Body = body.ToMessageBody()

            Using client As New MailKit.Net.Smtp.SmtpClient()
                client.ServerCertificateValidationCallback =
                    Function(sender, certificate, chain, errors) errors = Net.Security.SslPolicyErrors.None OrElse server.Server = "127.0.0.1"
                client.Connect(server.Server, server.Port, If(server.ConnectType = SmtpConnectType.ConnectDirectSSL, SecureSocketOptions.SslOnConnect, SecureSocketOptions.Auto))
                If client.Capabilities.HasFlag(SmtpCapabilities.Authentication) Then client.Authenticate(server.User, server.Password)
                client.Send(message)
                client.Disconnect(True)
            End Using
        End Sub
    End Class

End Namespace
