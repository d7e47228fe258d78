Imports System.Net
Imports System.Security.Cryptography.X509Certificates

''' <summary>The SMTP server of stubs/smtp-server.py on 127.0.0.1, trusted for this run.</summary>
Public Class MailServer
    Implements IDisposable
    Public ReadOnly Port As Integer = 20000 + New Random().Next(20000)
    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "smtp" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process

    Public Sub New()
        Directory.CreateDirectory(Home)
        Dim script As String = Path.Combine(StubsFolder, "smtp-server.py")
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Join(" ", script, Home, Port, "mailer", "secret")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        Dim trusted As New X509Certificate2(Path.Combine(Home, "cert.pem"))
        ServicePointManager.ServerCertificateValidationCallback = Function(sender, certificate, chain, errors) certificate.GetCertHashString() = trusted.Thumbprint
    End Sub

    Public Sub Clear()
        For Each old As String In Directory.GetFiles(Path.Combine(Home, "maildir", "new"))
            IO.File.Delete(old)
        Next
    End Sub

    Public Function Received() As String()
        Return Directory.GetFiles(Path.Combine(Home, "maildir", "new")).Select(AddressOf IO.File.ReadAllText).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub
End Class

Public Class MailTests
    Implements IClassFixture(Of MailServer)
    Private ReadOnly server As MailServer

    Public Sub New(ByVal server As MailServer)
        Me.server = server
    End Sub

    Private Function NewMail(ByVal port As Integer, ByVal attachment As String) As ObtanoSendMail
        Dim mail As New ObtanoSendMail("count@example.com", "office@example.com", "store@example.com", "")
        mail.ServerHost = "127.0.0.1"
        mail.ServerPort = port
        mail.mailUser = "mailer"
        mail.mailPass = "secret"
        mail.AttachmentFile = attachment
        Return mail
    End Function

    <Fact>
    Public Sub MailGoesToBothRecipientsWithTheAttachment()
        Dim attachment As String = Path.Combine(server.Home, "count.csv")
        IO.File.WriteAllText(attachment, "7290001,24")
        server.Clear()
        NewMail(server.Port, attachment).send_mail("Stock count", "The count is attached.")
        Dim message As String = server.Received().Single()
        Assert.Contains("Subject: Stock count", message)
        Assert.Contains("To: office@example.com, store@example.com", message)
        Assert.Contains("The count is attached.", message)
        Assert.Contains("count.csv", message)
        Assert.Contains(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("7290001,24")), message)
        ' The attachment file is released after the send, so the sheet can be written again.
        IO.File.WriteAllText(attachment, "7290001,25")
    End Sub

    <Fact>
    Public Sub MissingAttachmentIsLeftOut()
        server.Clear()
        NewMail(server.Port, Path.Combine(server.Home, "missing.csv")).send_mail("No file", "Body only")
        Dim message As String = server.Received().Single()
        Assert.Contains("Body only", message)
        Assert.DoesNotContain("missing.csv", message)
    End Sub

    <Fact>
    Public Sub FailureIsLoggedInMailLog()
        Dim log As String = Path.Combine(Folder, "MailLog.txt")
        If IO.File.Exists(log) Then IO.File.Delete(log)
        NewMail(server.Port + 1, "").send_mail("Nobody listens", "Body")
        Assert.Single(IO.File.ReadAllLines(log))
    End Sub
End Class
