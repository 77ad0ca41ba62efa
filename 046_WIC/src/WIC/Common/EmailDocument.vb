' Turns a mail message into XML and rebuilds it from XML by subclassing MailMessage and
' implementing IXmlSerializable. WriteXml copies the sender, each To, CC and BCC address, the
' subject, the body and every attachment into a small XmlDocument, with attachment bytes as base64
' text and disposition details as attributes. ReadXml loads the incoming element into an
' XmlDocument and finds those elements by tag name at any depth. Both directions take their names
' from the nested Elements and Attributes classes. The memory streams behind rebuilt attachments
' are held in AttachmentData and are disposed only when a later ReadXml replaces the attachments.
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Net.Mail
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Net.Mime

Namespace WIC.Common
    Public Class EmailDocument
        Inherits MailMessage

        Implements IXmlSerializable

#Region "Constructors"
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal from As String, ByVal [to] As String)
            MyBase.New(from, [to])
        End Sub

        Public Sub New(ByVal from As MailAddress, ByVal [to] As MailAddress)
            MyBase.New(from, [to])
        End Sub

        Public Sub New(ByVal from As String, ByVal [to] As String, ByVal subject As String, ByVal body As String)
            MyBase.New([from], [to], subject, body)
        End Sub

#End Region

        ''' <summary>
        ''' Memory streams that back the attachments built by ReadXml; they must stay open because
        ''' each Attachment reads its content from them when the message is sent. Nothing until the
        ''' first ReadXml, and replaced with a new list each time the attachments are reloaded.
        ''' </summary>
        Private AttachmentData As List(Of MemoryStream)

#Region "IXmlSerializable Members"

        ''' <summary>
        ''' Tag names shared by WriteXml and ReadXml; changing one value changes both what is
        ''' written and what reading looks for.
        ''' </summary>
        Private Class Elements
            Public Const RootElement As String = "MailMessage"
            Public Const [To] As String = "To"
            Public Const [From] As String = "From"
            Public Const Bcc As String = "BCC"
            Public Const CC As String = "CC"
            Public Const Subject As String = "Subject"
            Public Const Body As String = "Body"
            Public Const Attachment As String = "Attachment"
        End Class

        ''' <summary>
        ''' Attribute names for address and attachment elements; Size is only read, never written,
        ''' so a rebuilt attachment normally takes its size from the decoded bytes.
        ''' </summary>
        Private Class Attributes
            Public Const DisplayName As String = "DisplayName"
            Public Const Inline As String = "Inline"
            Public Const CreationDate As String = "CreationDate"
            Public Const ModificationDate As String = "ModificationDate"
            Public Const ReadDate As String = "ReadDate"
            Public Const MediaType As String = "MediaType"
            Public Const Size As String = "Size"
        End Class

        ''' <summary>
        ''' Returning Nothing is what IXmlSerializable expects when no schema is supplied.
        ''' </summary>
        Public Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
            Return Nothing
        End Function

        ''' <summary>
        ''' Produces an element named NodeName whose text is the bare address and whose DisplayName
        ''' attribute holds the display name; From, To, CC and BCC all use this same shape.
        ''' </summary>
        Private Function ConvertMailAddressToNode(ByVal oMailAddress As System.Net.Mail.MailAddress, _
                                                  ByVal NodeName As String, _
                                                  ByVal oXmlDocument As XmlDocument) As XmlNode

            Dim oXmlAttribute As XmlAttribute
            Dim oXmlNode As XmlNode = oXmlDocument.CreateElement(NodeName)

            oXmlAttribute = oXmlDocument.CreateAttribute(Attributes.DisplayName)
            oXmlAttribute.Value = oMailAddress.DisplayName
            oXmlNode.InnerText = oMailAddress.Address
            oXmlNode.Attributes.Append(oXmlAttribute)

            Return oXmlNode

        End Function

        ''' <summary>
        ''' Inverse of ConvertMailAddressToNode; a missing DisplayName attribute passes Nothing as
        ''' the display name. The MailAddress constructor throws on a malformed address, and that
        ''' exception propagates out of ReadXml.
        ''' </summary>
        Private Function ConvertNodeToMailAddress(ByVal oXmlNode As System.Xml.XmlNode) As MailAddress

            Dim DisplayName As String
            Dim Address As String

            Address = oXmlNode.InnerText
            DisplayName = If(oXmlNode.Attributes(Attributes.DisplayName) Is Nothing, Nothing, oXmlNode.Attributes(Attributes.DisplayName).Value)

            Return New MailAddress(Address, DisplayName, System.Text.Encoding.UTF8)

        End Function

        ''' <summary>
        ''' Writes the disposition file name, the Inline flag, three dates and the media type as
        ''' attributes, then the content as base64 text. Each date conversion sits in its own Try,
        ''' so a failure still appends the attribute, only empty, and ReadDate later turns that into
        ''' the current time. CStr formats the dates and the Boolean with the current culture, so
        ''' reading them back needs a culture that parses the same text.
        ''' </summary>
        Private Function ConvertAttachmentToNode(ByVal oAttachment As Attachment, _
                                                 ByVal NodeName As String, _
                                                 ByVal oXmlDocument As XmlDocument) As XmlNode

            Dim oXmlAttribute As XmlAttribute
            Dim oXmlNode As XmlNode = oXmlDocument.CreateElement(NodeName)

            oXmlAttribute = oXmlDocument.CreateAttribute(Attributes.DisplayName)
            oXmlAttribute.Value = oAttachment.ContentDisposition.FileName
            oXmlNode.Attributes.Append(oXmlAttribute)

            oXmlAttribute = oXmlDocument.CreateAttribute(Attributes.Inline)
            oXmlAttribute.Value = CStr(oAttachment.ContentDisposition.Inline)
            oXmlNode.Attributes.Append(oXmlAttribute)

            oXmlAttribute = oXmlDocument.CreateAttribute(Attributes.CreationDate)
            Try
                oXmlAttribute.Value = CStr(oAttachment.ContentDisposition.CreationDate)
            Catch ex As Exception
            End Try
            oXmlNode.Attributes.Append(oXmlAttribute)

            oXmlAttribute = oXmlDocument.CreateAttribute(Attributes.ModificationDate)
            Try
                oXmlAttribute.Value = CStr(oAttachment.ContentDisposition.ModificationDate)
            Catch ex As Exception
            End Try
            oXmlNode.Attributes.Append(oXmlAttribute)

            oXmlAttribute = oXmlDocument.CreateAttribute(Attributes.ReadDate)
            Try
                oXmlAttribute.Value = CStr(oAttachment.ContentDisposition.ReadDate)
            Catch ex As Exception
            End Try
            oXmlNode.Attributes.Append(oXmlAttribute)

            oXmlAttribute = oXmlDocument.CreateAttribute(Attributes.MediaType)
            oXmlAttribute.Value = oAttachment.ContentType.MediaType
            oXmlNode.Attributes.Append(oXmlAttribute)

            ' Copies the content stream from its current position to its end in 4096-byte chunks;
            ' a 10000-byte stream is read as 4096, 4096, 1808 and then 0 bytes, and the 0 ends the
            ' loop after an empty write.
            Using ms As New System.IO.MemoryStream()
                Dim myBuffer(4095) As Byte
                Dim nBytesWritten As Integer = 0

                Do
                    nBytesWritten = oAttachment.ContentStream.Read(myBuffer, 0, myBuffer.Length)
                    ms.Write(myBuffer, 0, nBytesWritten)
                Loop While nBytesWritten > 0

                ' Base64 grows the data by a third, rounded up to whole 4-character groups: 10000
                ' bytes become 13336 characters.
                oXmlNode.InnerText = Convert.ToBase64String(ms.ToArray)
            End Using

            Return oXmlNode

        End Function

        ''' <summary>
        ''' A missing or empty attribute counts as False; "True" and "False" convert, and any other
        ''' text throws InvalidCastException.
        ''' </summary>
        Private Function ReadBoolean(ByVal oAttribute As System.Xml.XmlAttribute) As Boolean
            If oAttribute Is Nothing OrElse String.IsNullOrEmpty(oAttribute.Value) Then Return False
            Return CType(oAttribute.Value, Boolean)
        End Function

        ''' <summary>
        ''' A missing or empty attribute yields Now, the local time at reading, rather than a fixed
        ''' date; other text is parsed with the current culture and throws InvalidCastException if
        ''' it is not a date.
        ''' </summary>
        Private Function ReadDate(ByVal oAttribute As System.Xml.XmlAttribute) As Date
            If oAttribute Is Nothing OrElse String.IsNullOrEmpty(oAttribute.Value) Then Return Now
            Return CType(oAttribute.Value, Date)
        End Function

        ''' <summary>
        ''' Rebuilds an attachment from an Attachment element, falling back to
        ''' application/octet-stream when MediaType is absent. The decoded bytes go into a new
        ''' MemoryStream that is kept in AttachmentData instead of being disposed, so AttachmentData
        ''' must already exist, which AppendAttachments ensures. Empty element text decodes to zero
        ''' bytes and gives an empty attachment; text that is not base64 makes FromBase64String
        ''' throw.
        ''' </summary>
        Private Function ConvertNodeToAttachment(ByVal oXmlNode As System.Xml.XmlNode) As Attachment

            Dim DisplayName As String = If(oXmlNode.Attributes(Attributes.DisplayName) Is Nothing, Nothing, oXmlNode.Attributes(Attributes.DisplayName).Value)
            Dim Inline As Boolean = ReadBoolean(oXmlNode.Attributes(Attributes.Inline))
            Dim CreationDate As Date = ReadDate(oXmlNode.Attributes(Attributes.CreationDate))
            Dim ModificationDate As Date = ReadDate(oXmlNode.Attributes(Attributes.ModificationDate))
            Dim ReadDateVal As Date = ReadDate(oXmlNode.Attributes(Attributes.ReadDate))
            Dim MediaType As String = If(oXmlNode.Attributes(Attributes.MediaType) Is Nothing, "application/octet-stream", oXmlNode.Attributes(Attributes.MediaType).Value)
            Dim aAttachment As Byte() = Convert.FromBase64String(oXmlNode.InnerText)
            Dim msAttachment As New System.IO.MemoryStream()

            If aAttachment IsNot Nothing AndAlso aAttachment.Length > 0 Then
                msAttachment.Write(aAttachment, 0, aAttachment.Length)
                aAttachment = Nothing
                aAttachment = Nothing
                ' Writing leaves the position at the end; without rewinding, the attachment would
                ' read no content.
                msAttachment.Position = 0
            End If

            ' Falls back to the stream length; when a Size attribute is present, its text must
            ' convert to Long or CLng throws.
            Dim Size As Long = If(oXmlNode.Attributes(Attributes.Size) Is Nothing, msAttachment.Length, CLng(oXmlNode.Attributes(Attributes.Size).Value))
            Dim oAttachment As New Attachment(msAttachment, DisplayName, MediaType)

            oAttachment.ContentDisposition.FileName = DisplayName
            oAttachment.ContentDisposition.CreationDate = CreationDate
            oAttachment.ContentDisposition.Inline = Inline
            oAttachment.ContentDisposition.ModificationDate = ModificationDate
            oAttachment.ContentDisposition.ReadDate = ReadDateVal
            oAttachment.ContentDisposition.Size = Size

            ' Registered here so ClearStreams can dispose it when the attachments are next
            ' replaced.
            AttachmentData.Add(msAttachment)

            Return oAttachment

        End Function

        ''' <summary>
        ''' Returns the address from the first matching node in document order, or Nothing when
        ''' there is none; later nodes are ignored, so only one From survives a round trip.
        ''' </summary>
        Private Function GetFirstAddress(ByVal oXmlNodes As System.Xml.XmlNodeList) As MailAddress
            If oXmlNodes IsNot Nothing Then
                For Each oMailAddress As XmlNode In oXmlNodes
                    Return ConvertNodeToMailAddress(oMailAddress)
                Next oMailAddress
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Same first-match rule for plain text; an absent element yields Nothing.
        ''' </summary>
        Private Function GetFirstValue(ByVal oXmlNodes As System.Xml.XmlNodeList) As String
            If oXmlNodes IsNot Nothing Then
                For Each oXmlNode As XmlNode In oXmlNodes
                    Return oXmlNode.InnerText
                Next oXmlNode
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Clears the collection before adding, so reading replaces any addresses the message
        ''' already had instead of appending to them.
        ''' </summary>
        Private Sub AppendMailAddresses(ByRef oMailAddresses As MailAddressCollection, ByVal oXmlNodes As System.Xml.XmlNodeList)
            Dim oXmlNode As XmlNode
            oMailAddresses.Clear()
            If oXmlNodes IsNot Nothing Then
                For Each oXmlNode In oXmlNodes
                    oMailAddresses.Add(ConvertNodeToMailAddress(oXmlNode))
                Next oXmlNode
            End If
        End Sub

        ''' <summary>
        ''' The order matters: the old attachments are removed and their streams disposed before a
        ''' new list is created for ConvertNodeToAttachment to fill. The loop adds to
        ''' Me.Attachments, which is the collection ReadXml passes in.
        ''' </summary>
        Private Sub AppendAttachments(ByRef oAttachments As AttachmentCollection, ByVal oXmlNodes As System.Xml.XmlNodeList)
            Dim oXmlNode As XmlNode
            oAttachments.Clear()
            ClearStreams()
            AttachmentData = New List(Of MemoryStream)
            If oXmlNodes IsNot Nothing Then
                For Each oXmlNode In oXmlNodes
                    Attachments.Add(ConvertNodeToAttachment(oXmlNode))
                Next oXmlNode
            End If
        End Sub

        ''' <summary>
        ''' MoveToContent puts the reader on the wrapper element, and ReadSubtree loads only that
        ''' element, so the standalone document holds this message alone. After the subtree reader
        ''' closes, the outer reader still sits on the element's last node; the extra Read moves
        ''' past it so the caller continues with the next node, as IXmlSerializable requires.
        ''' </summary>
        Public Sub ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
            Dim oXmlDocument As New XmlDocument()
            reader.MoveToContent()
            Using oSubtreeReader As XmlReader = reader.ReadSubtree()
                oXmlDocument.Load(oSubtreeReader)
            End Using
            reader.Read()
            Me.From = GetFirstAddress(oXmlDocument.GetElementsByTagName(Elements.From))
            AppendMailAddresses(Me.To, oXmlDocument.GetElementsByTagName(Elements.To))
            AppendMailAddresses(Me.CC, oXmlDocument.GetElementsByTagName(Elements.CC))
            AppendMailAddresses(Me.Bcc, oXmlDocument.GetElementsByTagName(Elements.Bcc))
            Me.Subject = GetFirstValue(oXmlDocument.GetElementsByTagName(Elements.Subject))
            ' Encodings are always set to UTF-8 because the XML carries none.
            Me.SubjectEncoding = System.Text.Encoding.UTF8
            Me.Body = GetFirstValue(oXmlDocument.GetElementsByTagName(Elements.Body))
            Me.BodyEncoding = System.Text.Encoding.UTF8
            AppendAttachments(Me.Attachments, oXmlDocument.GetElementsByTagName(Elements.Attachment))
        End Sub

        ''' <summary>
        ''' Writes a MailMessage element inside whatever element the writer is currently in; under
        ''' XmlSerializer that is the wrapper element, and ReadXml still finds everything because it
        ''' searches by tag name at any depth. Addresses and attachments each become one element, in
        ''' collection order.
        ''' </summary>
        Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
            Dim oXmlDocument As New XmlDocument()
            Dim oXmlNode As XmlNode
            Dim oXmlMail As XmlNode
            oXmlMail = oXmlDocument.CreateNode(XmlNodeType.Element, Elements.RootElement, Nothing)
            oXmlMail.AppendChild(ConvertMailAddressToNode(Me.From, Elements.From, oXmlDocument))
            ' One To element per address, which AppendMailAddresses reads back in the same order.
            For Each mailAddress As System.Net.Mail.MailAddress In Me.To
                oXmlMail.AppendChild(ConvertMailAddressToNode(mailAddress, Elements.To, oXmlDocument))
            Next mailAddress
            For Each mailAddress As System.Net.Mail.MailAddress In Me.CC
                oXmlMail.AppendChild(ConvertMailAddressToNode(mailAddress, Elements.CC, oXmlDocument))
            Next mailAddress
            For Each mailAddress As System.Net.Mail.MailAddress In Me.Bcc
                oXmlMail.AppendChild(ConvertMailAddressToNode(mailAddress, Elements.Bcc, oXmlDocument))
            Next mailAddress
            oXmlNode = oXmlDocument.CreateNode(XmlNodeType.Element, Elements.Subject, Nothing)
            oXmlNode.InnerText = Me.Subject
            oXmlMail.AppendChild(oXmlNode)
            oXmlNode = oXmlDocument.CreateNode(XmlNodeType.Element, Elements.Body, Nothing)
            oXmlNode.InnerText = Me.Body
            oXmlMail.AppendChild(oXmlNode)
            ' Each attachment's content stream is read to its end here and is not rewound.
            For Each attach As System.Net.Mail.Attachment In Me.Attachments
                oXmlMail.AppendChild(ConvertAttachmentToNode(attach, Elements.Attachment, oXmlDocument))
            Next attach
            oXmlDocument.AppendChild(oXmlMail)
            ' Writes only the MailMessage element and its children; no XML declaration is emitted
            ' because the document has none.
            oXmlDocument.WriteTo(writer)
            oXmlDocument = Nothing
        End Sub

        ''' <summary>
        ''' Disposes every stream from the previous read and drops the list; does nothing while
        ''' AttachmentData is Nothing.
        ''' </summary>
        Private Sub ClearStreams()
            If AttachmentData IsNot Nothing Then
                For Each oMemoryStream As MemoryStream In AttachmentData
                    oMemoryStream.Dispose()
                Next
                AttachmentData.Clear()
                AttachmentData = Nothing
            End If
        End Sub

#End Region

    End Class ' EmailDocument
End Namespace
