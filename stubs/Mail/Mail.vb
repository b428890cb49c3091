' Stands in for the Limilabs Mail library: builds a MIME message and sends it over SMTP.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Text
Imports Limilabs.Mail.Headers

Namespace Mail.Headers
    Public Class MailBox
        Public ReadOnly Property Address As String
        Public ReadOnly Property Name As String

        Public Sub New(address As String, name As String)
            Me.Address = address
            Me.Name = name
        End Sub

        Public Overrides Function ToString() As String
            Return If(String.IsNullOrEmpty(Name), "", MailBuilder.Encode(Name, """") & " ") & "<" & Address & ">"
        End Function
    End Class
End Namespace

Namespace Mail
    Public Interface IMail
        ReadOnly Property From As List(Of MailBox)
        ReadOnly Property [To] As List(Of MailBox)
        Function Render() As Byte()
    End Interface

    Public Class MailBuilder
        Public ReadOnly Property From As New List(Of MailBox)
        Public ReadOnly Property [To] As New List(Of MailBox)
        Public Property Subject As String = ""
        Public Property Html As String = ""
        Private ReadOnly files As New List(Of String)

        Public Sub AddAttachment(path As String)
            files.Add(path)
        End Sub

        ' Plain ASCII stays as it is (wrapped in q); anything else becomes an RFC 2047 encoded word.
        Friend Shared Function Encode(text As String, Optional q As String = "") As String
            If text.All(Function(c) c >= " "c AndAlso c <= "~"c AndAlso c <> """"c) Then Return q & text & q
            Return "=?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(text)) & "?="
        End Function

        Private Shared Function Part(headers As String, data As Byte()) As String
            Return headers & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf &
                Convert.ToBase64String(data, Base64FormattingOptions.InsertLineBreaks) & vbCrLf
        End Function

        ' Reads the attachments now, so the message is complete even if the files change later.
        Public Function Create() As IMail
            Dim b = "=_" & Guid.NewGuid().ToString("N"), now = DateTimeOffset.Now
            Dim sb As New StringBuilder()
            sb.Append("From: " & String.Join(", ", From) & vbCrLf & "To: " & String.Join(", ", [To]) & vbCrLf)
            sb.Append("Subject: " & Encode(Subject) & vbCrLf)
            sb.Append("Date: " & now.ToString("ddd, dd MMM yyyy HH:mm:ss ", CultureInfo.InvariantCulture) & now.ToString("zzz").Replace(":", "") & vbCrLf)
            sb.Append("Message-ID: <" & Guid.NewGuid().ToString("N") & "@" & Environment.MachineName & ">" & vbCrLf)
            sb.Append("MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/mixed; boundary=""" & b & """" & vbCrLf & vbCrLf)
            sb.Append("--" & b & vbCrLf & Part("Content-Type: text/html; charset=utf-8", Encoding.UTF8.GetBytes(Html)))
            For Each f In files
                Dim n = Encode(Path.GetFileName(f))
                sb.Append("--" & b & vbCrLf & Part("Content-Type: application/octet-stream; name=""" & n & """" & vbCrLf &
                    "Content-Disposition: attachment; filename=""" & n & """", File.ReadAllBytes(f)))
            Next
            sb.Append("--" & b & "--" & vbCrLf)
            Return New Message(New List(Of MailBox)(From), New List(Of MailBox)([To]), Encoding.ASCII.GetBytes(sb.ToString()))
        End Function

        Private Class Message
            Implements IMail
            Public ReadOnly Property From As List(Of MailBox) Implements IMail.From
            Public ReadOnly Property [To] As List(Of MailBox) Implements IMail.To
            Private ReadOnly data As Byte()

            Public Sub New(f As List(Of MailBox), t As List(Of MailBox), d As Byte())
                From = f : [To] = t : data = d
            End Sub

            Public Function Render() As Byte() Implements IMail.Render
                Return data
            End Function
        End Class
    End Class
End Namespace

Namespace Client.SMTP
    Public Enum SmtpExtension
        StartTLS
    End Enum

    Public Class SSLConfiguration
        Public Property EnabledSslProtocols As SslProtocols = SslProtocols.Tls12
    End Class

    Public Class SendMessageResult
        Public ReadOnly Property RejectedRecipients As New List(Of String)
    End Class

    Public Class Smtp
        Implements IDisposable
        Public ReadOnly Property SSLConfiguration As New SSLConfiguration
        Private tcp As TcpClient, stream As Stream, host As String, ehlo As New List(Of String)

        Public Sub Connect(host As String, port As Integer, useSsl As Boolean)
            Me.host = host
            tcp = New TcpClient(host, port) With {.ReceiveTimeout = 30000, .SendTimeout = 30000}
            stream = tcp.GetStream()
            If useSsl Then StartSsl()
            Expect(220)
            Hello()
        End Sub

        Public Function SupportedExtensions() As List(Of SmtpExtension)
            Dim l As New List(Of SmtpExtension)
            If ehlo.Contains("STARTTLS") Then l.Add(SmtpExtension.StartTLS)
            Return l
        End Function

        ' Upgrades with STARTTLS when offered, then logs in with PLAIN or else LOGIN.
        Public Sub UseBestLogin(user As String, password As String)
            If TypeOf stream IsNot SslStream AndAlso SupportedExtensions().Contains(SmtpExtension.StartTLS) Then
                Command("STARTTLS", 220)
                StartSsl()
                Hello()
            End If
            Dim auth = ehlo.FirstOrDefault(Function(l) l.StartsWith("AUTH"))
            Dim mechs = If(auth, "").Replace("=", " ").Split(" "c)
            If mechs.Contains("PLAIN") Then
                Command("AUTH PLAIN " & B64(vbNullChar & user & vbNullChar & password), 235)
            ElseIf mechs.Contains("LOGIN") Then
                Command("AUTH LOGIN", 334)
                Command(B64(user), 334)
                Command(B64(password), 235)
            Else
                Throw New IOException("SMTP server offers no PLAIN or LOGIN authentication")
            End If
        End Sub

        Public Function SendMessage(mail As Mail.IMail) As SendMessageResult
            Dim r As New SendMessageResult
            Command("MAIL FROM:<" & mail.From(0).Address & ">", 250)
            For Each m In mail.To
                Send("RCPT TO:<" & m.Address & ">")
                If Reply()(0)(0) <> "2"c Then r.RejectedRecipients.Add(m.Address)
            Next
            If r.RejectedRecipients.Count = mail.To.Count Then Command("RSET", 250) : Throw New IOException("SMTP server rejected all recipients")
            Command("DATA", 354)
            Dim d = Encoding.ASCII.GetString(mail.Render()).Replace(vbCrLf & ".", vbCrLf & "..") & "." & vbCrLf
            stream.Write(Encoding.ASCII.GetBytes(d), 0, d.Length)
            Expect(250)
            Return r
        End Function

        Public Sub Close()
            If stream Is Nothing Then Return
            Try
                Command("QUIT", 221)
            Catch
            End Try
            stream.Dispose() : tcp.Close()
            stream = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Private Sub StartSsl()
            Dim s As New SslStream(stream)
            s.AuthenticateAsClient(host, Nothing, SSLConfiguration.EnabledSslProtocols, False)
            stream = s
        End Sub

        Private Sub Hello()
            Send("EHLO " & Dns.GetHostName())
            Dim lines = Reply()
            If lines(0)(0) <> "2"c Then Command("HELO " & Dns.GetHostName(), 250) : lines.Clear()
            ehlo = lines.Select(Function(l) l.Substring(Math.Min(4, l.Length)).ToUpperInvariant()).ToList()
        End Sub

        Private Shared Function B64(s As String) As String
            Return Convert.ToBase64String(Encoding.UTF8.GetBytes(s))
        End Function

        Private Sub Send(line As String)
            Dim b = Encoding.UTF8.GetBytes(line & vbCrLf)
            stream.Write(b, 0, b.Length)
        End Sub

        Private Sub Command(line As String, code As Integer)
            Send(line)
            Expect(code)
        End Sub

        Private Sub Expect(code As Integer)
            Dim lines = Reply()
            If Not lines.Last().StartsWith(code.ToString()) Then Throw New IOException("SMTP: " & String.Join(" ", lines))
        End Sub

        ' Reads one reply; lines of a multi-line reply have "-" after the code.
        Private Function Reply() As List(Of String)
            Dim lines As New List(Of String), line As New StringBuilder
            Do
                Dim c = stream.ReadByte()
                If c < 0 Then Throw New IOException("SMTP connection closed")
                If c = 10 Then
                    Dim s = line.ToString()
                    line.Clear()
                    lines.Add(s)
                    If s.Length < 4 OrElse s(3) <> "-"c Then Return lines
                ElseIf c <> 13 Then
                    line.Append(ChrW(c))
                End If
            Loop
        End Function
    End Class
End Namespace
