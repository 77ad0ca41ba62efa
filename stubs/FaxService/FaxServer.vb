' A plain stand-in for the fax server (FAXCOMEXLib.FaxServerClass), written for this project's
' runs and tests: there is no fax server here. Connect opens the outbox folder (the appSettings
' value "FaxOutbox", else FaxOutbox under the temp folder); each fax submitted is written there as
' <job id>.txt (server, sender, recipients, subject, note, body file) with a copy of its body file
' (<job id> plus the body's extension) and of its cover page (<job id>.cover plus its extension).

Imports System.IO

Namespace FAXCOMEXLib

    Public Class FaxServerClass

        Private mOutbox As String

        ''' <summary>The name passed to Connect ("" for this machine).</summary>
        Public ReadOnly Property ServerName As String = ""

        ''' <summary>The folder the faxes are written to.</summary>
        Public Shared ReadOnly Property OutboxFolder As String
            Get
                Dim folder As String = System.Configuration.ConfigurationManager.AppSettings("FaxOutbox")
                If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Path.GetTempPath(), "FaxOutbox")
                Return folder
            End Get
        End Property

        Public Sub Connect(ByVal bstrServerName As String)
            _ServerName = If(bstrServerName, "")
            mOutbox = OutboxFolder
            Directory.CreateDirectory(mOutbox)
        End Sub

        Public Sub Disconnect()
            mOutbox = Nothing
        End Sub

        Friend Function Submit(ByVal fax As FaxDocumentClass) As Object
            If mOutbox Is Nothing Then Throw New InvalidOperationException("The fax server is not connected.")
            Dim jobId As String = Date.Now.ToString("yyyyMMddHHmmssfff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim basePath As String = Path.Combine(mOutbox, jobId)
            Dim text As New System.Text.StringBuilder
            text.AppendLine("Server: " & ServerName)
            text.AppendLine("DocumentName: " & fax.DocumentName)
            text.AppendLine("Subject: " & fax.Subject)
            text.AppendLine("Priority: " & fax.Priority.ToString())
            text.AppendLine("ReceiptType: " & fax.ReceiptType.ToString() & " " & fax.ReceiptAddress)
            With fax.Sender
                text.AppendLine("Sender: " & .Name & " <" & .FaxNumber & "> " & .Email & "; " & .StreetAddress & ", " & .City & ", " & .State & " " & .ZipCode)
            End With
            For Each recipient As FaxRecipient In fax.Recipients
                text.AppendLine("Recipient: " & recipient.Name & " <" & recipient.FaxNumber & ">")
            Next
            If Not String.IsNullOrEmpty(fax.Body) Then
                File.Copy(fax.Body, basePath & Path.GetExtension(fax.Body))
                text.AppendLine("Body: " & jobId & Path.GetExtension(fax.Body))
            End If
            If Not String.IsNullOrEmpty(fax.CoverPage) Then
                File.Copy(fax.CoverPage, basePath & ".cover" & Path.GetExtension(fax.CoverPage))
                text.AppendLine("CoverPage: " & jobId & ".cover" & Path.GetExtension(fax.CoverPage))
            End If
            text.AppendLine("Note:")
            text.AppendLine(fax.Note)
            File.WriteAllText(basePath & ".txt", text.ToString())
            Return Enumerable.Range(1, Math.Max(1, fax.Recipients.Count)).Select(Function(i) jobId & "-" & i).ToArray()
        End Function

    End Class

End Namespace
