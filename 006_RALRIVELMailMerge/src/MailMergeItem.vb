' Holds one mail-merge entry (the primary field triple, the content, the delivery medium, the
' sender and recipient contacts, the attachment files and a recorded exception) and renders it as
' an e-mail or fax document serialized to XML. The nested-object and Files getters create empty
' instances on first read, so callers and the copy constructor can dereference them without null
' checks. ToMailMessageXml and ToFaxMessageXml are the public entry points: each builds a
' temporary document through its private builder, writes it through an XmlWriter into a string and
' releases the temporary object.
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.IO
Imports RALRIVEL.Common
Imports System.Text
Imports System.Xml

Namespace Global.WIC.MailMerge
Public Class MailMergeItem

  Private mPrimaryFieldName As String
  Private mPrimaryFieldValue As String
  Private mPrimaryFieldDescription As String
  Private mContent As MailMergeContent
  Private mMedium As MailMergeMedium
  Private mSender As MailMergeTarget
  Private mRecipient As MailMergeTarget
  Private mFiles As List(Of MailMergeFile)
  ''' <summary>
  ''' Starts as Nothing; the Exception property is the only member here that reads or writes it.
  ''' </summary>
  Private mException As System.Exception = Nothing

  Public Sub New()
    'Do nothing.
  End Sub

  ''' <summary>
  ''' Copy constructor; passing Nothing leaves an empty item. The three strings are copied only when
  ''' non-empty, so an empty string in the source becomes Nothing here. Exception is not copied.
  ''' </summary>
  Public Sub New(ObjectToCopy As MailMergeItem)

    If ObjectToCopy IsNot Nothing Then
      If String.IsNullOrEmpty(ObjectToCopy.PrimaryFieldName) = False Then
        Me.PrimaryFieldName = String.Copy(ObjectToCopy.PrimaryFieldName)
      End If

      If String.IsNullOrEmpty(ObjectToCopy.PrimaryFieldValue) = False Then
        Me.PrimaryFieldValue = String.Copy(ObjectToCopy.PrimaryFieldValue)
      End If

      If String.IsNullOrEmpty(ObjectToCopy.PrimaryFieldDescription) = False Then
        Me.PrimaryFieldDescription = String.Copy(ObjectToCopy.PrimaryFieldDescription)
      End If

      ' Reading the source's Content, Medium, Sender and Recipient through their getters creates
      ' defaults on the source when missing, so the nested copy constructors never receive Nothing
      ' from here.
      Me.Content = New MailMergeContent(ObjectToCopy.Content)
      Me.Medium = New MailMergeMedium(ObjectToCopy.Medium)
      Me.Sender = New MailMergeTarget(ObjectToCopy.Sender)
      Me.Recipient = New MailMergeTarget(ObjectToCopy.Recipient)

      ' Each file is copied, so the new item does not share MailMergeFile instances with the
      ' source.
      For Each ObjectFileToCopy As MailMergeFile In ObjectToCopy.Files
        Me.Files.Add(New MailMergeFile(ObjectFileToCopy))
      Next

    End If

  End Sub

  Public Property PrimaryFieldName As String

    Get
      Return mPrimaryFieldName
    End Get

    Set(ByVal value As String)
      mPrimaryFieldName = value
    End Set

  End Property

  Public Property PrimaryFieldValue As String

    Get
      Return mPrimaryFieldValue
    End Get

    Set(ByVal value As String)
      mPrimaryFieldValue = value
    End Set

  End Property

  Public Property PrimaryFieldDescription As String

    Get
      Return mPrimaryFieldDescription
    End Get

    Set(ByVal value As String)
      mPrimaryFieldDescription = value
    End Set

  End Property

  ''' <summary>
  ''' Lazy getter: assigning Nothing only lasts until the next read, which creates a fresh empty
  ''' content object; Medium, Sender, Recipient and Files follow the same rule.
  ''' </summary>
  Public Property Content As MailMergeContent

    Get
      If mContent Is Nothing Then
        mContent = New MailMergeContent()
      End If

      Return mContent
    End Get

    Set(ByVal value As MailMergeContent)
      mContent = value
    End Set

  End Property

  Public Property Medium As MailMergeMedium

    Get
      If mMedium Is Nothing Then
        mMedium = New MailMergeMedium()
      End If

      Return mMedium
    End Get

    Set(ByVal value As MailMergeMedium)
      mMedium = value
    End Set

  End Property

  Public Property Sender As MailMergeTarget

    Get
      If mSender Is Nothing Then
        mSender = New MailMergeTarget()
      End If

      Return mSender
    End Get

    Set(ByVal value As MailMergeTarget)
      mSender = value
    End Set

  End Property

  Public Property Recipient As MailMergeTarget

    Get
      If mRecipient Is Nothing Then
        mRecipient = New MailMergeTarget()
      End If

      Return mRecipient
    End Get

    Set(ByVal value As MailMergeTarget)
      mRecipient = value
    End Set

  End Property

  Public Property Exception As System.Exception

    Get
      Return mException
    End Get

    Set(ByVal value As System.Exception)
      mException = value
    End Set

  End Property

  Public Property Files As List(Of MailMergeFile)

    Get
      If mFiles Is Nothing Then
        mFiles = New List(Of MailMergeFile)()
      End If

      Return mFiles
    End Get

    Set(ByVal value As List(Of MailMergeFile))
      mFiles = value
    End Set

  End Property

  ''' <summary>
  ''' Addresses go through MailAddress, and only its FormatException is turned into a message naming
  ''' the bad address. A Nothing or empty address raises MailAddress's argument exception instead,
  ''' and it is not caught here.
  ''' </summary>
  Private Function ToMailMessage() As EmailDocument

    Dim Sender As MailAddress = Nothing
    Dim Recipients As MailAddress = Nothing
    Dim Result As EmailDocument
    Dim MailMessageAttachment As Attachment
    Dim MailMessageContentDisposition As ContentDisposition
    Dim MailMergeFileAttachmentInfo As FileInfo

    Try

      ' UTF-8 is used for the display names, subject and body, so non-ASCII text passes
      ' through intact.
      Sender = New MailAddress(Me.Sender.RalrivelContactEmail, Me.Sender.DisplayName, Encoding.UTF8)
    Catch ex As FormatException

      ' The original FormatException is not kept as the inner exception, so only this message
      ' reaches the caller.
      Throw New FormatException("The format of the sending E-mail address " + Me.Sender.RalrivelContactEmail + " is not valid.")

    End Try

    Try

      Recipients = New MailAddress(Me.Recipient.RalrivelContactEmail, Me.Recipient.DisplayName, Encoding.UTF8)
    Catch ex As FormatException

      Throw New FormatException("The format of the recipient E-mail address " + Me.Recipient.RalrivelContactEmail + " is not valid.")

    End Try

    'Create the mail message object
    Result = New EmailDocument(Sender, Recipients)

    'Add the subject to the mail message
    Result.Subject = Me.Content.Subject
    Result.SubjectEncoding = Encoding.UTF8

    'Add the body to the mail message
    Result.Body = Me.Content.Body
    Result.BodyEncoding = Encoding.UTF8

    'Add the attachments to the mail message
    Try
    ' Every attachment is sent as application/octet-stream. The disposition carries the display
    ' name instead of the path's file name, plus the file's creation, write and access times and
    ' its length read from disk.
    For Each MailMergeFileAttachement As MailMergeFile In Files

      'Create the file attachment
      MailMessageAttachment = New Attachment(MailMergeFileAttachement.Path, "application/octet-stream")

      'Set the file attachment properties
      MailMergeFileAttachmentInfo = New FileInfo(MailMergeFileAttachement.Path)
      MailMessageContentDisposition = MailMessageAttachment.ContentDisposition
      MailMessageContentDisposition.FileName = MailMergeFileAttachement.DisplayName
      MailMessageContentDisposition.CreationDate = MailMergeFileAttachmentInfo.CreationTime
      MailMessageContentDisposition.ModificationDate = MailMergeFileAttachmentInfo.LastWriteTime
      MailMessageContentDisposition.ReadDate = MailMergeFileAttachmentInfo.LastAccessTime
      MailMessageContentDisposition.Size = MailMergeFileAttachmentInfo.Length
      MailMessageContentDisposition.Inline = False
      ' Clearing the local only drops this variable's reference; the attachment keeps the
      ' disposition that was just filled in.
      MailMessageContentDisposition = Nothing

      'Add the file attachment to the email message
      Result.Attachments.Add(MailMessageAttachment)

    Next
    Catch
      ' Any failure while attaching (for example a missing file) disposes the partly built
      ' document and rethrows the original exception, so the caller never receives a half-built
      ' message.
      Result.Dispose()
      Throw
    End Try

    Return Result

  End Function

  ''' <summary>
  ''' The document is built before the Try, so a bad address throws here with nothing to dispose.
  ''' Once built, the Finally block disposes it whether or not serialization succeeds.
  ''' </summary>
  Public Function ToMailMessageXml() As String

    Dim TempMailMessage As EmailDocument = Me.ToMailMessage()
    Dim Result As String = Nothing

    Try

      Using Sb As New StringWriter()

        Using Writer As XmlWriter = XmlWriter.Create(Sb)

          TempMailMessage.WriteXml(Writer)

        End Using

        ' The StringWriter is read only after the XmlWriter's Using block ends, because disposing
        ' the XmlWriter flushes its buffered output.
        Result = Sb.ToString()

      End Using

    Finally

      TempMailMessage.Dispose()
      TempMailMessage = Nothing

    End Try

    Return Result

  End Function

  ''' <summary>
  ''' A fax carries a single document: only the first attached file's path becomes the body, and any
  ''' later files are ignored. With no files the body is Nothing. The e-mail body text becomes the
  ''' cover note.
  ''' </summary>
  Private Function ToFaxMessage() As FaxDocument

    Dim Result As New FaxDocument()

    Result.DocumentName = Me.Content.DocumentName
    Result.Subject = Me.Content.Subject
    Result.Body = If(Me.Files.Count > 0, Me.Files(0).Path, Nothing)
    Result.Note = Me.Content.Body
    Result.Priority = FAXCOMEXLib.FAX_PRIORITY_TYPE_ENUM.fptNORMAL  'Set this to normal
    ' The sender's e-mail is stored as the receipt address even though the receipt type below
    ' requests no receipt.
    Result.ReceiptAddress = Me.Sender.RalrivelContactEmail
    Result.ReceiptType = FAXCOMEXLib.FAX_RECEIPT_TYPE_ENUM.frtNONE

    With Result.Sender

      ' Sender and Recipient here are this item's properties, not locals, so they are created
      ' empty when unset.
      .Name = Sender.DisplayName
      .StreetAddress = Sender.AddressLine1
      .City = Sender.City
      .State = Sender.ST
      .ZipCode = Sender.ZipCode
      .FaxNumber = Sender.FaxNumber
      .Email = Sender.RalrivelContactEmail

    End With

    Result.Recipients.Add(Recipient.FaxNumber, Recipient.DisplayName)

    Return Result

  End Function

  ''' <summary>
  ''' Unlike the e-mail path, the fax document is not disposed; the Finally block only drops the
  ''' local reference.
  ''' </summary>
  Public Function ToFaxMessageXml() As String

    Dim TempFaxMessage As FaxDocument = Me.ToFaxMessage()
    Dim Result As String = Nothing

    Try

      Using Sb As New StringWriter()

        Using Writer As XmlWriter = XmlWriter.Create(Sb)

          TempFaxMessage.WriteXml(Writer)

        End Using

        Result = Sb.ToString()

      End Using

    Finally

      TempFaxMessage = Nothing

    End Try

    Return Result

  End Function

End Class
End Namespace
