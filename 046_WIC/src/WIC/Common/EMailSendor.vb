' Sends one email through SMTP using a server name held in shared state, and reports the outcome
' through a shared flag instead of an exception. Callers set ExchangeServerName, then call
' SendMail, then read Success, which SendMail clears at its start and sets only after the message
' has been handed to the server. Both values are Shared, so every caller in the process reads and
' overwrites the same ones.
Imports System.Net.Mail


Namespace WIC.Common
    Public Class EMailSendor
        ''' <summary>
        ''' Host name given to SmtpClient on every send; the client then uses its default port.
        ''' </summary>
        Private Shared mExchangeServerName As String
        Private Shared mSuccess As Boolean


        Public Shared Property ExchangeServerName() As String
            Get
                Return mExchangeServerName
            End Get
            Set(ByVal value As String)
                mExchangeServerName = value
            End Set
        End Property

        Public Shared Property Success() As Boolean
            Get
                Return mSuccess
            End Get
            Set(ByVal value As Boolean)
                mSuccess = value
            End Set
        End Property


        ''' <summary>
        ''' Builds a UTF-8 message with exactly one To address and at most one CC and one BCC
        ''' address, each doubling as its own display name, then sends it. The priority is cast by
        ''' number to MailPriority, so the values of EMailPriorityTypeEnum have to line up with
        ''' Normal, Low and High. Any exception, whether from a malformed address, a missing
        ''' attachment file or the server, is caught and leaves Success False.
        ''' </summary>
        Public Shared Sub SendMail(ByVal fromAddress As String, _
                                   ByVal toAddress As String, _
                                   ByVal ccAddress As String, _
                                   ByVal bccAddress As String, _
                                   ByVal subject As String, _
                                   ByVal mailBody As String, _
                                   ByVal mailPriority As EMailPriorityTypeEnum, _
                                   Optional ByVal AttachmentFilename As String = "")

            Try
                mSuccess = False

                ' create message
                Using myMsg As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage
                myMsg.From = New System.Net.Mail.MailAddress(fromAddress, fromAddress, System.Text.Encoding.UTF8)
                myMsg.To.Add(New System.Net.Mail.MailAddress(toAddress, toAddress, System.Text.Encoding.UTF8))
                myMsg.Subject = subject
                myMsg.SubjectEncoding = System.Text.Encoding.UTF8
                myMsg.Body = mailBody
                myMsg.BodyEncoding = System.Text.Encoding.UTF8

                ' A blank or whitespace-only value adds no CC; anything else must be a single
                ' address.
                If ccAddress.Trim.Length > 0 Then myMsg.CC.Add(New System.Net.Mail.MailAddress(ccAddress, ccAddress, System.Text.Encoding.UTF8))

                If bccAddress.Trim.Length > 0 Then myMsg.Bcc.Add(New System.Net.Mail.MailAddress(bccAddress, bccAddress, System.Text.Encoding.UTF8))

                ' set Priority
                myMsg.Priority = CType(mailPriority, System.Net.Mail.MailPriority)

                ' add attachment
                If AttachmentFilename.Length > 0 Then
                    Dim myMsgAttachment As System.Net.Mail.Attachment
                    ' An empty file name means no attachment; otherwise the file is opened from
                    ' the given path, and disposing myMsg at the end of its Using also releases
                    ' the attachment.
                    myMsgAttachment = New System.Net.Mail.Attachment(AttachmentFilename)
                    myMsg.Attachments.Add(myMsgAttachment)
                End If

                ' send message
                Using mySmtpObject As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient(mExchangeServerName)
                mySmtpObject.Send(myMsg)
                End Using
                ' Reached only when Send returns without throwing.
                mSuccess = True
                End Using

            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
