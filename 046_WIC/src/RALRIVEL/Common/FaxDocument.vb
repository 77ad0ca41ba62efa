' Lets a fax document from the fax COM library be saved to and rebuilt from XML through
' IXmlSerializable. WriteXml builds an XmlDocument whose root element carries the document
' settings as attributes, holds Subject and Note as child elements, and inlines the Body and
' CoverPage files as Base64 text, followed by one Sender element and one Recipient element per
' recipient. ReadXml loads the incoming XML into an XmlDocument, finds those elements by name and
' applies them back onto this instance through ReadRoot, ReadSender and the recipient collection.
' Inlined files are decoded into new .tif files in the temp folder, and those paths replace Body
' and CoverPage. Both directions depend on the names in the two nested constant classes, so a
' change on one side must be matched on the other.
Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports System.IO
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Runtime.InteropServices

Namespace WIC.Common
    ''' <summary>
    ''' Marks the class as not CLS compliant, so its public surface, including what it inherits from
    ''' the COM interop base class, is not checked against CLS rules.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Class FaxDocument
        Inherits FAXCOMEXLib.FaxDocumentClass

        Implements IXmlSerializable

        ''' <summary>
        ''' Element names shared by writing and reading. ReadXml looks up the root, Sender and
        ''' Recipient names through these constants, but ReadRoot searches for Subject, Note, Body
        ''' and CoverPage by literal strings, so renaming a constant here breaks reading of those
        ''' four.
        ''' </summary>
        Private Class Elements
            Public Const RootElement As String = "FaxDocumentClass"
            Public Const Sender As String = "Sender"
            Public Const Recipient As String = "Recipient"
            Public Const CoverPage As String = "CoverPage"
            Public Const Body As String = "Body"
            Public Const Note As String = "Note"
            Public Const Subject As String = "Subject"
        End Class
        ''' <summary>
        ''' Attribute names used by both directions. FaxNumber and Name also serve as Recipient
        ''' attributes; ReadXml reads those two by literal strings, so they must stay equal to these
        ''' constants.
        ''' </summary>
        Private Class Attributes
            Public Const AttachFaxToReceipt As String = "AttachFaxToReceipt"
            Public Const DocumentName As String = "DocumentName"
            Public Const GroupBroadcastReceipts As String = "GroupBroadcastReceipts"
            Public Const Priority As String = "Priority"
            Public Const ReceiptAddress As String = "ReceiptAddress"
            Public Const ReceiptType As String = "ReceiptType"
            Public Const ScheduleType As String = "ScheduleType"
            Public Const ScheduleTime As String = "ScheduleTime"
            Public Const CoverPageType As String = "CoverPageType"
            Public Const BillingCode As String = "BillingCode"
            Public Const City As String = "City"
            Public Const Company As String = "Company"
            Public Const Country As String = "Country"
            Public Const Department As String = "Department"
            Public Const Email As String = "Email"
            Public Const FaxNumber As String = "FaxNumber"
            Public Const HomePhone As String = "HomePhone"
            Public Const Name As String = "Name"
            Public Const OfficeLocation As String = "OfficeLocation"
            Public Const OfficePhone As String = "OfficePhone"
            Public Const State As String = "State"
            Public Const StreetAddress As String = "StreetAddress"
            Public Const Title As String = "Title"
            Public Const TSID As String = "TSID"
            Public Const ZipCode As String = "ZipCode"
        End Class


        ''' <summary>
        ''' No schema is supplied, so XmlSerializer relies only on ReadXml and WriteXml for the
        ''' format.
        ''' </summary>
        Public Function GetSchema() As XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
            Return Nothing
        End Function

        ''' <summary>
        ''' Copies settings from the root element onto this document. An attribute is applied only
        ''' when it is present, so a missing attribute leaves the current property value unchanged
        ''' rather than resetting it. Values arrive as strings and are converted implicitly to each
        ''' property's type, so a value the conversion cannot accept makes the assignment throw.
        ''' </summary>
        Public Sub ReadRoot(ByVal oXmlNode As XmlNode)

            Dim oAttributeNode As XmlAttribute
            Dim oElement As XmlElement
            Dim oCoverPageElement As XmlElement
            Dim oBodyElement As XmlElement
            Dim sTempFilename As String
            ' AttachFaxToReceipt
            oAttributeNode = oXmlNode.Attributes(Attributes.AttachFaxToReceipt)
            If oAttributeNode IsNot Nothing Then
                Me.AttachFaxToReceipt = oAttributeNode.Value

            End If

            ' DocumentName
            oAttributeNode = oXmlNode.Attributes(Attributes.DocumentName)
            If oAttributeNode IsNot Nothing Then
                Me.DocumentName = oAttributeNode.Value

            End If

            ' GroupBroadcastReceipts
            oAttributeNode = oXmlNode.Attributes(Attributes.GroupBroadcastReceipts)
            If oAttributeNode IsNot Nothing Then
                Me.GroupBroadcastReceipts = oAttributeNode.Value

            End If
            ' Priority
            oAttributeNode = oXmlNode.Attributes(Attributes.Priority)
            If oAttributeNode IsNot Nothing Then
                Me.Priority = oAttributeNode.Value

            End If
            ' ReceiptAddress
            oAttributeNode = oXmlNode.Attributes(Attributes.ReceiptAddress)
            If oAttributeNode IsNot Nothing Then
                Me.ReceiptAddress = oAttributeNode.Value

            End If
            ' ReceiptType
            oAttributeNode = oXmlNode.Attributes(Attributes.ReceiptType)
            If oAttributeNode IsNot Nothing Then
                Me.ReceiptType = oAttributeNode.Value

            End If

            ' ScheduleTime
            oAttributeNode = oXmlNode.Attributes(Attributes.ScheduleTime)
            If oAttributeNode IsNot Nothing Then
                Me.ScheduleTime = oAttributeNode.Value

            End If
            ' ScheduleType
            oAttributeNode = oXmlNode.Attributes(Attributes.ScheduleType)
            If oAttributeNode IsNot Nothing Then
                Me.ScheduleType = oAttributeNode.Value

            End If
            ' The relative XPath matches only direct children of the root. An empty element still
            ' sets the property, to an empty string. WriteRoot always emits Subject and Note, so a
            ' round trip always overwrites both.
            oElement = oXmlNode.SelectSingleNode("Subject")
            If oElement IsNot Nothing Then
                Me.Subject = oElement.InnerText
            End If

            oElement = oXmlNode.SelectSingleNode("Note")
            If oElement IsNot Nothing Then
                Me.Note = oElement.InnerText
            End If
            ' Body


            oBodyElement = oXmlNode.SelectSingleNode("Body")
            ' An empty or missing Body element leaves Body as it was. Invalid Base64 makes
            ' Convert.FromBase64String throw before any file is created.
            If oBodyElement IsNot Nothing AndAlso oBodyElement.InnerText.Length > 0 Then
                ' GetTempPath ends with a directory separator, so plain concatenation gives a full
                ' path such as the temp folder plus a new GUID plus ".tif". The fresh GUID keeps
                ' repeated reads from overwriting each other's files.
                sTempFilename = System.IO.Path.GetTempPath + Guid.NewGuid().ToString() + ".tif"
                System.IO.File.WriteAllBytes(sTempFilename, Convert.FromBase64String(oBodyElement.InnerText))
                ' Body receives the path of the newly written file, not the XML content.
                Me.Body = sTempFilename

            End If
            ' Coverpage

            oCoverPageElement = oXmlNode.SelectSingleNode("CoverPage")
            ' Unlike Body, the cover page is reset when absent. Without a non-empty CoverPage
            ' element, CoverPage is cleared and CoverPageType becomes 0. For example, XML written
            ' while CoverPage pointed to a missing file has no CoverPage element, so reading it
            ' yields Nothing and 0.
            If oCoverPageElement IsNot Nothing AndAlso oCoverPageElement.InnerText.Length > 0 Then
                sTempFilename = System.IO.Path.GetTempPath + Guid.NewGuid().ToString() + ".tif"
                System.IO.File.WriteAllBytes(sTempFilename, Convert.FromBase64String(oCoverPageElement.InnerText))
                Me.CoverPage = sTempFilename
                oAttributeNode = oCoverPageElement.Attributes(Attributes.CoverPageType)
                If oAttributeNode IsNot Nothing Then
                    Me.CoverPageType = oAttributeNode.Value
                Else
                    ' A cover page with no CoverPageType attribute gets the value 1.
                    Me.CoverPageType = 1
                End If
            Else
                Me.CoverPage = Nothing
                Me.CoverPageType = 0
            End If

        End Sub
        ''' <summary>
        ''' Fills the given sender object, not necessarily Me.Sender, from the attributes of one
        ''' element. As in ReadRoot, only attributes that are present overwrite fields, and the
        ''' names match what WriteSender emits.
        ''' </summary>
        Public Sub ReadSender(ByVal Sender As FAXCOMEXLib.FaxSender, ByVal oXmlNode As XmlNode)
            Dim oAttributeNode As XmlAttribute

            With Sender
                ' BillingCode
                oAttributeNode = oXmlNode.Attributes(Attributes.BillingCode)
                If oAttributeNode IsNot Nothing Then
                    .BillingCode = oAttributeNode.Value

                End If
                ' City
                oAttributeNode = oXmlNode.Attributes(Attributes.City)
                If oAttributeNode IsNot Nothing Then
                    .City = oAttributeNode.Value

                End If
                ' Company
                oAttributeNode = oXmlNode.Attributes(Attributes.Company)
                If oAttributeNode IsNot Nothing Then
                    .Company = oAttributeNode.Value

                End If
                ' Country
                oAttributeNode = oXmlNode.Attributes(Attributes.Country)
                If oAttributeNode IsNot Nothing Then
                    .Country = oAttributeNode.Value

                End If
                ' Department
                oAttributeNode = oXmlNode.Attributes(Attributes.Department)
                If oAttributeNode IsNot Nothing Then
                    .Department = oAttributeNode.Value

                End If
                ' Email
                oAttributeNode = oXmlNode.Attributes(Attributes.Email)
                If oAttributeNode IsNot Nothing Then
                    .Email = oAttributeNode.Value

                End If
                ' FaxNumber
                oAttributeNode = oXmlNode.Attributes(Attributes.FaxNumber)
                If oAttributeNode IsNot Nothing Then
                    .FaxNumber = oAttributeNode.Value

                End If
                ' HomePhone
                oAttributeNode = oXmlNode.Attributes(Attributes.HomePhone)
                If oAttributeNode IsNot Nothing Then
                    .HomePhone = oAttributeNode.Value

                End If
                ' Name
                oAttributeNode = oXmlNode.Attributes(Attributes.Name)
                If oAttributeNode IsNot Nothing Then
                    .Name = oAttributeNode.Value

                End If
                ' OfficeLocation
                oAttributeNode = oXmlNode.Attributes(Attributes.OfficeLocation)
                If oAttributeNode IsNot Nothing Then
                    .OfficeLocation = oAttributeNode.Value

                End If
                ' OfficePhone
                oAttributeNode = oXmlNode.Attributes(Attributes.OfficePhone)
                If oAttributeNode IsNot Nothing Then
                    .OfficePhone = oAttributeNode.Value

                End If

                oAttributeNode = oXmlNode.Attributes(Attributes.State)
                If oAttributeNode IsNot Nothing Then
                    .State = oAttributeNode.Value

                End If
                oAttributeNode = oXmlNode.Attributes(Attributes.StreetAddress)
                If oAttributeNode IsNot Nothing Then
                    .StreetAddress = oAttributeNode.Value

                End If
                ' TITLE
                oAttributeNode = oXmlNode.Attributes(Attributes.Title)
                If oAttributeNode IsNot Nothing Then
                    .Title = oAttributeNode.Value

                End If

                oAttributeNode = oXmlNode.Attributes(Attributes.TSID)
                If oAttributeNode IsNot Nothing Then
                    .TSID = oAttributeNode.Value

                End If
                oAttributeNode = oXmlNode.Attributes(Attributes.ZipCode)
                If oAttributeNode IsNot Nothing Then
                    .ZipCode = oAttributeNode.Value

                End If

            End With
        End Sub

        ''' <summary>
        ''' Loads the whole reader into a DOM first, so the XML is searched by tag name rather than
        ''' read as a stream. Root settings are applied first, then the sender, then the recipients.
        ''' </summary>
        Public Sub ReadXml(ByVal reader As XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml

            Dim oDocument As XmlDocument = New XmlDocument()

            oDocument.Load(reader)

            ' GetElementsByTagName searches at any depth, so an element that wraps the root does
            ' not matter. Only the first FaxDocumentClass match is used.
            Dim oXmlDocumentNodeList As XmlNodeList = oDocument.GetElementsByTagName(FaxDocument.Elements.RootElement)
            If oXmlDocumentNodeList IsNot Nothing AndAlso oXmlDocumentNodeList.Count > 0 Then
                Dim oFaxDocumentNode As XmlNode = oXmlDocumentNodeList.Item(0)
                Me.ReadRoot(oFaxDocumentNode)
            End If
            ' Only the first Sender element is applied, and its values go into the existing
            ' Me.Sender object.
            Dim oXmlSenderNodeList As XmlNodeList = oDocument.GetElementsByTagName(FaxDocument.Elements.Sender)
            If oXmlSenderNodeList IsNot Nothing AndAlso oXmlSenderNodeList.Count > 0 Then
                Dim oXmlSenderNode As XmlNode = oXmlSenderNodeList.Item(0)
                Me.ReadSender(Me.Sender, oXmlSenderNode)

            End If

            ' Every Recipient element is added, at any depth. The collection is not cleared first,
            ' so reading into an instance that already has recipients appends to them.
            Dim oRecipientNodeList As XmlNodeList = oDocument.GetElementsByTagName(FaxDocument.Elements.Recipient)
            If oRecipientNodeList IsNot Nothing AndAlso oRecipientNodeList.Count > 0 Then
                Dim oRecipientNode As XmlNode
                For Each oRecipientNode In oRecipientNodeList
                    Dim roFaxNumberAttributeNode As XmlAttribute = oRecipientNode.Attributes("FaxNumber")
                    Dim roNameAttributeNode As XmlAttribute = oRecipientNode.Attributes("Name")
                    ' A missing FaxNumber or Name attribute is passed as an empty string, so an
                    ' element with neither attribute still adds a recipient with two empty values.
                    Me.Recipients.Add((If(roFaxNumberAttributeNode Is Nothing, "", roFaxNumberAttributeNode.Value)), (If(roNameAttributeNode Is Nothing, "", roNameAttributeNode.Value)))
                Next
            End If

        End Sub

        ''' <summary>
        ''' Writes the root settings onto the given element. All eight attributes, and the Subject
        ''' and Note elements, are written every time, even when empty. Body and CoverPage are
        ''' written only when they name an existing file.
        ''' </summary>
        Private Sub WriteRoot(ByVal oXmlNode As XmlNode, ByVal oXmlDocument As XmlDocument)

            Dim oAttributeNode As XmlAttribute
            Dim oElement As XmlElement
            ' AttachFaxToReceipt
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.AttachFaxToReceipt)
            oAttributeNode.Value = Me.AttachFaxToReceipt
            oXmlNode.Attributes.Append(oAttributeNode)
            ' DocumentName
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.DocumentName)
            oAttributeNode.Value = Me.DocumentName
            oXmlNode.Attributes.Append(oAttributeNode)
            ' GroupBroadcastReceipts
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.GroupBroadcastReceipts)
            oAttributeNode.Value = Me.GroupBroadcastReceipts
            oXmlNode.Attributes.Append(oAttributeNode)
            ' Priority
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Priority)
            oAttributeNode.Value = Me.Priority
            oXmlNode.Attributes.Append(oAttributeNode)
            ' ReceiptAddress
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.ReceiptAddress)
            oAttributeNode.Value = Me.ReceiptAddress
            oXmlNode.Attributes.Append(oAttributeNode)
            ' ReceiptType
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.ReceiptType)
            oAttributeNode.Value = Me.ReceiptType
            oXmlNode.Attributes.Append(oAttributeNode)
            ' ScheduleTime
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.ScheduleTime)
            oAttributeNode.Value = Me.ScheduleTime
            oXmlNode.Attributes.Append(oAttributeNode)
            ' ScheduleType
            oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.ScheduleType)
            oAttributeNode.Value = Me.ScheduleType
            oXmlNode.Attributes.Append(oAttributeNode)

            ' SUBJECT
            oElement = oXmlDocument.CreateElement(FaxDocument.Elements.Subject)
            oElement.InnerText = Me.Subject
            oXmlNode.AppendChild(oElement)

            ' NOTE
            oElement = oXmlDocument.CreateElement(FaxDocument.Elements.Note)
            oElement.InnerText = Me.Note
            oXmlNode.AppendChild(oElement)

            ' Body
            If Not String.IsNullOrEmpty(Me.Body) AndAlso System.IO.File.Exists(Me.Body) Then
                oElement = oXmlDocument.CreateElement(FaxDocument.Elements.Body)
                ' The file bytes are inlined as Base64, which grows the size by about a third: a
                ' 3000-byte file becomes 4000 characters. The read reverses this into a new temp
                ' file, not the original path.
                oElement.InnerText = Convert.ToBase64String(System.IO.File.ReadAllBytes(Me.Body))
                oXmlNode.AppendChild(oElement)
            End If

            ' CoverPage
            If Not String.IsNullOrEmpty(Me.CoverPage) AndAlso System.IO.File.Exists(Me.CoverPage) Then
                Dim oCoverPageElement As XmlElement
                ' Cover page has an attribute 
                Dim oAttribute As XmlAttribute
                oAttribute = oXmlDocument.CreateAttribute(FaxDocument.Attributes.CoverPageType)
                oAttribute.Value = Me.CoverPageType

                oCoverPageElement = oXmlDocument.CreateElement(FaxDocument.Elements.CoverPage)
                oCoverPageElement.InnerText = Convert.ToBase64String(System.IO.File.ReadAllBytes(Me.CoverPage))
                ' The attribute is created before the element but attached to it only here, on the
                ' cover page element rather than the root.
                oCoverPageElement.Attributes.Append(oAttribute)
                oXmlNode.AppendChild(oCoverPageElement)
            End If


        End Sub

        ''' <summary>
        ''' Writes every sender field as an attribute on the given node, using the same names
        ''' ReadSender looks up. No field is skipped when empty.
        ''' </summary>
        Private Sub WriteSender(ByVal Sender As FAXCOMEXLib.FaxSender, ByVal oXmlNode As XmlNode, ByVal oXmlDocument As XmlDocument)
            Dim oAttributeNode As XmlAttribute

            With Sender
                ' BillingCode
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.BillingCode)
                oAttributeNode.Value = .BillingCode
                oXmlNode.Attributes.Append(oAttributeNode)

                ' City
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.City)
                oAttributeNode.Value = .City
                oXmlNode.Attributes.Append(oAttributeNode)

                ' Company
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Company)
                oAttributeNode.Value = .Company
                oXmlNode.Attributes.Append(oAttributeNode)

                ' Country
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Country)
                oAttributeNode.Value = .Country
                oXmlNode.Attributes.Append(oAttributeNode)

                ' Department
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Department)
                oAttributeNode.Value = .Department
                oXmlNode.Attributes.Append(oAttributeNode)

                ' Email
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Email)
                oAttributeNode.Value = .Email
                oXmlNode.Attributes.Append(oAttributeNode)

                ' FaxNumber
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.FaxNumber)
                oAttributeNode.Value = .FaxNumber
                oXmlNode.Attributes.Append(oAttributeNode)

                ' HomePhone
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.HomePhone)
                oAttributeNode.Value = .HomePhone
                oXmlNode.Attributes.Append(oAttributeNode)

                ' Name
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Name)
                oAttributeNode.Value = .Name
                oXmlNode.Attributes.Append(oAttributeNode)

                ' OfficeLocation
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.OfficeLocation)
                oAttributeNode.Value = .OfficeLocation
                oXmlNode.Attributes.Append(oAttributeNode)

                ' OfficePhone
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.OfficePhone)
                oAttributeNode.Value = .OfficePhone
                oXmlNode.Attributes.Append(oAttributeNode)

                ' State
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.State)
                oAttributeNode.Value = .State
                oXmlNode.Attributes.Append(oAttributeNode)

                ' StreetAddress
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.StreetAddress)
                oAttributeNode.Value = .StreetAddress
                oXmlNode.Attributes.Append(oAttributeNode)

                ' TITLE
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Title)
                oAttributeNode.Value = .Title
                oXmlNode.Attributes.Append(oAttributeNode)

                ' TSID
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.TSID)
                oAttributeNode.Value = .TSID
                oXmlNode.Attributes.Append(oAttributeNode)

                ' ZIPCODE
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.ZipCode)
                oAttributeNode.Value = .ZipCode
                oXmlNode.Attributes.Append(oAttributeNode)

            End With
        End Sub

        ''' <summary>
        ''' Only the fax number and name of a recipient are saved, which are the only two values
        ''' ReadXml passes back to Recipients.Add.
        ''' </summary>
        Private Sub WriteRecipient(ByVal Recipient As FAXCOMEXLib.FaxRecipient, ByVal oXmlNode As XmlNode, ByVal oXmlDocument As XmlDocument)
            Dim oAttributeNode As XmlAttribute
            With Recipient
                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.FaxNumber)
                oAttributeNode.Value = .FaxNumber
                oXmlNode.Attributes.Append(oAttributeNode)

                oAttributeNode = oXmlDocument.CreateAttribute(FaxDocument.Attributes.Name)
                oAttributeNode.Value = .Name
                oXmlNode.Attributes.Append(oAttributeNode)


            End With
        End Sub

        ''' <summary>
        ''' Builds the XML as detached nodes, then writes it in one call. The child order comes out
        ''' as Subject, Note, optional Body, optional CoverPage, Sender, then one Recipient per
        ''' entry in Recipients. Reading does not depend on this order.
        ''' </summary>
        Public Sub WriteXml(ByVal writer As XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml

            Dim oXmlDocument As XmlDocument
            Dim oXmlFaxDocumentNode As XmlNode
            Dim oXmlSenderNode As XmlNode
            Dim oXmlRecipientNode As XmlNode
            oXmlDocument = New XmlDocument()
            ' FaxDocument
            oXmlFaxDocumentNode = oXmlDocument.CreateNode(XmlNodeType.Element, FaxDocument.Elements.RootElement, Nothing)
            ' WriteRoot runs before the sender and recipient nodes are appended, which is why its
            ' Subject, Note and file elements come first among the children.
            Me.WriteRoot(oXmlFaxDocumentNode, oXmlDocument)
            ' Sender
            oXmlSenderNode = oXmlDocument.CreateNode(XmlNodeType.Element, FaxDocument.Elements.Sender, Nothing)
            Me.WriteSender(Me.Sender, oXmlSenderNode, oXmlDocument)
            oXmlFaxDocumentNode.AppendChild(oXmlSenderNode)
            Dim oRecipient As FAXCOMEXLib.FaxRecipient
            For Each oRecipient In Me.Recipients
                oXmlRecipientNode = oXmlDocument.CreateNode(XmlNodeType.Element, FaxDocument.Elements.Recipient, Nothing)
                Me.WriteRecipient(oRecipient, oXmlRecipientNode, oXmlDocument)
                oXmlFaxDocumentNode.AppendChild(oXmlRecipientNode)
            Next
            ' The root joins the document only after all its children are in place. The document
            ' has no declaration added.
            oXmlDocument.AppendChild(oXmlFaxDocumentNode)
            ' WriteTo writes the root element and everything beneath it to the caller's writer.
            ' The writer is neither flushed nor closed here.
            oXmlDocument.WriteTo(writer)
        End Sub

    End Class
End Namespace
