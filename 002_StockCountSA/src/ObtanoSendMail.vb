' Sends one email over SMTP using settings held in public fields, which callers fill before
' calling send_mail. send_mail builds the message from the sender and up to three recipients,
' attaches a file only when its path is set and exists, and sends with the stored user and
' password. Failures are caught, not thrown: they are optionally shown in a message box and always
' appended with a timestamp to MailLog.txt in the application folder.
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Net
Imports System.Net.Mail
Public Class ObtanoSendMail
    Public fromAddress As String
    Public toAddress1 As String
    Public toAddress11 As String
    Public toAddress2 As String
    Public AttachmentFile As String
    Public ServerHost As String
    Public ServerPort As Long
    Public mailUser As String
    Public mailPass As String
    Public ShowMsgBox As Boolean = False
    ''' <summary>
    ''' The third argument fills toAddress2 and the fourth fills toAddress11, which is not the field
    ''' order.
    ''' </summary>
    Public Sub New(ByVal fromStr As String, ByVal toStr1 As String, ByVal toStr2 As String, ByVal toStr11 As String)
        Me.fromAddress = fromStr
        Me.toAddress1 = toStr1
        Me.toAddress2 = toStr2
        Me.toAddress11 = toStr11
    End Sub
    Public Sub New()
    End Sub
    Public Sub send_mail(ByVal SubjectStr As String, ByVal BodyStr As String)
        Dim message As New MailMessage()
        Dim attachment As System.Net.Mail.Attachment = Nothing
        Dim smtp As SmtpClient = Nothing
        Try
            message.From = New MailAddress(fromAddress)
            ' The first recipient is required; an empty value makes Add throw, so the error is
            ' logged and nothing is sent.
            message.To.Add(toAddress1)
            If toAddress11 <> "" Then message.To.Add(toAddress11)
            If toAddress2 <> "" Then message.To.Add(toAddress2)
            message.Subject = SubjectStr
            message.Body = BodyStr
            If Me.AttachmentFile <> "" Then
                If File.Exists(AttachmentFile) Then
                    attachment = New System.Net.Mail.Attachment(AttachmentFile)
                    message.Attachments.Add(attachment)
                End If
            End If
            ' A port above the Int32 range overflows here and is logged like any other failure.
            smtp = New Net.Mail.SmtpClient(ServerHost, CInt(ServerPort))
            smtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
            If Me.ServerHost <> "www.mailhost.example" Then smtp.UseDefaultCredentials = True
            If Me.ServerHost <> "www.mailhost.example" Then smtp.EnableSsl = True
            ' These are set for every host after the host checks, so every send uses SSL and the
            ' explicit credentials below.
            smtp.UseDefaultCredentials = False
            smtp.EnableSsl = True
            smtp.Credentials = New System.Net.NetworkCredential(mailUser, mailPass)
            smtp.Send(message)
        Catch ex As Exception
            If ShowMsgBox Then MsgBox("התקלה הבאה אירעה" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "מערכת - שליחת דואר אלקטרוני")
            FileOpen(1, My.Application.Info.DirectoryPath & "\MailLog.txt", OpenMode.Append)
            PrintLine(1, Now & ":  " & ex.Message)
            FileClose(1)
        Finally
            ' Disposing the attachment closes its file; the client closes its connection.
            message.Dispose()
            If attachment IsNot Nothing Then attachment.Dispose()
            If smtp IsNot Nothing Then smtp.Dispose()
        End Try


    End Sub

End Class
