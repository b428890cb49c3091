' Builds an HTML mail with the Limilabs MailBuilder from a recipient string, a subject, body text
' and attachment paths. It then logs in and sends the mail over an SMTP connection limited to TLS
' 1.2. Building and sending sit in separate Try blocks, and a failure in either shows a message
' box and leaves the sub without sending. Callers get no return value or exception to check.
Imports Limilabs.Mail
Imports Limilabs.Mail.Headers
Imports Limilabs.Client.SMTP
Imports System.Threading
Imports System.Security.Authentication

Module MDL_Email

    Public Sub NeueEmailSenden(an As String, betreff As String, inhalt As String, anhang() As String)
        Dim builder = New MailBuilder()
        Dim message As IMail

        Try
            builder.From.Add(New Limilabs.Mail.Headers.MailBox("noreply@pv-monitor.example", "noreply@pv-monitor.example"))

            Dim temp As String
            Dim empf() As String
            ' Recipients may be separated by commas or semicolons, with spaces. For " a, b;",
            ' trimming, dropping the trailing semicolon, unifying the separators and removing
            ' spaces leaves "a;b", which splits into two entries.
            temp = an
            temp = Trim(temp)
            If temp.EndsWith(";") Then temp = Left(temp, temp.Length - 1)
            temp = Replace(temp, ",", ";")
            temp = Replace(temp, " ", "")
            empf = temp.Split(";")
            For i = 0 To empf.Count - 1
                builder.To.Add(New Limilabs.Mail.Headers.MailBox(empf(i), ""))
            Next

            builder.Subject = betreff
            builder.Html = inhalt.Replace(vbCrLf, "<br>")

            ' Only slots 1 to 9 of anhang are read, so the array needs at least ten elements;
            ' empty entries and paths that do not exist are skipped without notice.
            For i = 1 To 9
                If anhang(i) <> "" Then
                    If System.IO.File.Exists(anhang(i)) = True Then builder.AddAttachment(anhang(i))
                End If
            Next

            message = builder.Create()
        Catch ex As Exception
            MsgboxOwn("Fehler beim Versenden der Email " & Err.Number.ToString & ": " & ex.Message, "Fehler", 0, My.Resources.socialmedia, False)
            Exit Sub
        End Try

        Dim EmailHostOut = "smtp.mailhost.example"
        Dim EmailHostOutPort As Integer = 465
        Dim EmailHostOutSSLTrue As Boolean = True
        Dim EmailHostUserName = "noreply@pv-monitor.example"
        Dim EmailHostPassword = "YOUR_SMTP_PASSWORD"
        ' Using disposes the client even when the Catch block exits early.
        Using smtp As New Smtp
            Try
                smtp.SSLConfiguration.EnabledSslProtocols = SslProtocols.Tls12

                smtp.Connect(EmailHostOut, EmailHostOutPort, EmailHostOutSSLTrue)
                Dim extensions = smtp.SupportedExtensions()
                Dim tlsEnabled = extensions.Contains(Limilabs.Client.SMTP.SmtpExtension.StartTLS)
                smtp.UseBestLogin(EmailHostUserName, EmailHostPassword)

                Dim result = smtp.SendMessage(message)
                smtp.Close()
            Catch excec As Exception
                MsgboxOwn("Fehler beim Versenden der Email " & Err.Number.ToString & ": " & excec.Message, "Fehler", 0, My.Resources.socialmedia, False)
                smtp.Close()
                Exit Sub
            End Try
        End Using
    End Sub

End Module
