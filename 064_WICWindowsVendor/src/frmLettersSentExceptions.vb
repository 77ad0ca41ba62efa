' Lists the failed letter runs held in a list of worker objects and exports the ones the user
' selects. Each WordprocessingDocumentConverter whose RunData is a MailMergeItem becomes one grid
' row, and the WorkerProcesses setter decides from the first such item whether the ID and name
' columns describe vendors or corporate parents. That choice, kept in mSearchType, shapes the
' table that LoadExceptionLog builds on Load, the detail labels that LoadRunData fills when the
' grid selection changes, and the XML export. The export buttons run VerifyButton first, then
' write selected rows as tab-separated text to a file or the clipboard, or as XML with one element
' per distinct ID.
Imports System.Threading
Imports System.IO
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports DRALENIA.BPDS
Imports System.Xml
Imports System.Text

Public Class frmLettersSentExceptions

#Region " Private Class Constants "

    ''' <summary>
    ''' These names serve as DataTable column names, as the names of the grid columns generated from
    ''' them, as detail-label captions, and, with spaces removed, as XML attribute names. Renaming
    ''' one changes all of these together. The widths are minimum pixel widths applied in
    ''' LoadExceptionLog.
    ''' </summary>
    Private Class dgvCols
        Private Const DefaultMinWidth As Single = 90.0
        Public Const TableName = "Exceptions"
        Public Const RunID = "Run ID"
        Public Const RunIDMinWidth As Single = 50.0
        Public Const ReferenceID = "Reference ID"
        Public Const ReferenceIDMinWidth As Single = 65.0
        Public Const Description = "Reference Message"
        Public Const DescriptionMinWidth As Single = 135.0
        Public Const CorporateParentID = "Corporate Parent ID"
        Public Const CorporateParentIDMinWidth As Single = 90.0
        Public Const CorporateParentName = "Corporate Parent Name"
        Public Const CorporateParentNameMinWidth As Single = 135.0
        Public Const VendorID = "Vendor ID"
        Public Const VendorIDMinWidth As Single = 65.0
        Public Const VendorName = "Vendor Name"
        ''' <summary>
        ''' This works out to 90 * 1.75 = 157.5. Assigning it to the integer MinimumWidth rounds
        ''' half to even, giving 158.
        ''' </summary>
        Public Const VendorNameMinWidth As Single = DefaultMinWidth * 1.75
        Public Const CommunicationOption = "Communication Option"
        Public Const CommunicationOptionMinWidth As Single = DefaultMinWidth
        Public Const CommunicationTarget = "Recipient"
        Public Const CommunicationTargetMinWidth As Single = DefaultMinWidth * 1.75
    End Class

    ''' <summary>
    ''' These are SaveFileDialog filters in description|pattern pairs. The CSV filter lists *.txt
    ''' first, so the dialog opens on the .txt choice.
    ''' </summary>
    Private Class Constants
        Public Const SaveAsCSVFilter As String = "Text File (*.txt)|*.txt|CSV File (*.csv)|*.csv"
        Public Const SaveAsXMLFilter As String = "Xml File (*.xml)|*.xml"
    End Class

#End Region

#Region " Private Enum "

    ''' <summary>
    ''' None means no known primary field was found. The grid then has no ID or name columns, and
    ''' the XML export yields an empty string.
    ''' </summary>
    Private Enum SearchTypeEnum
        None
        Vendor
        CorporateParent
    End Enum

#End Region

#Region " Private Variables "

    ''' <summary>
    ''' Only VerifyButton reads this, to fetch the message text for resource 10603.
    ''' </summary>
    Private mResourceManager As ResourceManager
    Private mSearchType As SearchTypeEnum
    ''' <summary>
    ''' Holds objects of any type, but only converters carrying a MailMergeItem are shown or looked
    ''' up.
    ''' </summary>
    Private mWorkerProcesses As List(Of Object)

#End Region

#Region " Private Properties "

    ''' <summary>
    ''' Creates the manager the first time it is read and reuses that instance afterwards.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

    ''' <summary>
    ''' Changes only through the WorkerProcesses setter; there is no other writer.
    ''' </summary>
    Private ReadOnly Property SearchType() As SearchTypeEnum
        Get
            Return mSearchType
        End Get
    End Property

#End Region

#Region " Public Properties "

    Public Property WorkerProcesses() As List(Of Object)
        Get
            Return mWorkerProcesses
        End Get
        Set(ByVal Value As List(Of Object))
            mWorkerProcesses = Value
            mSearchType = SearchTypeEnum.None
            If mWorkerProcesses IsNot Nothing Then
                For Each ListItem As Object In mWorkerProcesses
                    If TypeOf (ListItem) Is OpenXml.WordprocessingDocumentConverter Then
                        Dim converter As OpenXml.WordprocessingDocumentConverter = CType(ListItem, OpenXml.WordprocessingDocumentConverter)
                        If TypeOf (converter.RunData) Is MailMerge.MailMergeItem Then
                            Dim item As MailMerge.MailMergeItem = CType(converter.RunData, MailMerge.MailMergeItem)
                            ' The comparison ignores case, so "VendorId" and "VENDORID" both
                            ' select Vendor.
                            Select Case item.PrimaryFieldName.ToUpper
                                Case "VENDORID"
                                    mSearchType = SearchTypeEnum.Vendor
                                Case "CORPORATEPARENTID"
                                    mSearchType = SearchTypeEnum.CorporateParent
                            End Select
                            Exit Property
                        End If
                    End If
                Next
            End If
        End Set
    End Property

#End Region

#Region " Constructor(s) "

#Region " Overloaded frmLettersSentExceptions "

    ''' <summary>
    ''' Goes through the property rather than the field so the search type is fixed before Load
    ''' builds the columns. The ?. operator lets a Nothing icon pass through as Nothing.
    ''' </summary>
    Public Sub New(ByVal FormIcon As Drawing.Icon, ByVal FormTitle As String, ByVal WorkerProcesses As List(Of Object))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = CType(FormIcon?.Clone, Drawing.Icon)
        Me.Text = FormTitle
        Me.WorkerProcesses = WorkerProcesses
    End Sub

#End Region

#End Region

#Region " Event Procedures "

    ''' <summary>
    ''' Builds the columns in a fixed order: run, reference, message, then the optional ID/name
    ''' pair, then communication option and recipient. One row is added per qualifying converter,
    ''' and the result is bound to the grid.
    ''' </summary>
    Private Sub LoadExceptionLog()

        dgvExceptionLog.Rows.Clear()
        dgvExceptionLog.Columns.Clear()

        ' Create an exceptions table
        Dim dtExceptionLog As New Data.DataTable(dgvCols.TableName)
        dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.RunID, GetType(Int32)))
        dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.ReferenceID, GetType(Int32)))
        dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.Description, GetType(String)))
        Select Case SearchType
            Case SearchTypeEnum.CorporateParent
                dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.CorporateParentID, GetType(String)))
                dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.CorporateParentName, GetType(String)))
            Case SearchTypeEnum.Vendor
                dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.VendorID, GetType(String)))
                dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.VendorName, GetType(String)))
        End Select
        dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.CommunicationOption, GetType(String)))
        dtExceptionLog.Columns.Add(New Data.DataColumn(dgvCols.CommunicationTarget, GetType(String)))
        If WorkerProcesses IsNot Nothing Then
            For Each obj As Object In mWorkerProcesses
                Dim drNewExceptionLog As Data.DataRow
                If TypeOf (obj) Is OpenXml.WordprocessingDocumentConverter Then
                    Dim item As OpenXml.WordprocessingDocumentConverter = CType(obj, OpenXml.WordprocessingDocumentConverter)
                    If TypeOf (item.RunData) Is MailMerge.MailMergeItem Then
                        Dim MergeItem As MailMerge.MailMergeItem = CType(item.RunData, MailMerge.MailMergeItem)
                        drNewExceptionLog = dtExceptionLog.NewRow
                        ' The run ID is shown one-based, so RunId 0 appears as 1. The
                        ' SelectionChanged handler subtracts 1 to look the converter back up.
                        drNewExceptionLog(dgvCols.RunID) = item.RunId + 1
                        drNewExceptionLog(dgvCols.ReferenceID) = item.ExceptionLogId
                        drNewExceptionLog(dgvCols.Description) = item.Exception.Message
                        Select Case SearchType
                            Case SearchTypeEnum.CorporateParent
                                drNewExceptionLog(dgvCols.CorporateParentID) = MergeItem.PrimaryFieldValue
                                drNewExceptionLog(dgvCols.CorporateParentName) = MergeItem.PrimaryFieldDescription
                            Case SearchTypeEnum.Vendor
                                drNewExceptionLog(dgvCols.VendorID) = MergeItem.PrimaryFieldValue
                                drNewExceptionLog(dgvCols.VendorName) = MergeItem.PrimaryFieldDescription
                        End Select
                        ' E-mail and fax rows show the display name followed by an address in
                        ' angle brackets. Trim only strips outer spaces, so an empty name with
                        ' address x gives "<x>". Every receipt mode other than Email and Fax is
                        ' shown as Mail.
                        Select Case MergeItem.Medium.ReceiptMode
                            Case MailMerge.MailMergeMedium.ReceiptModeEnum.Email
                                drNewExceptionLog(dgvCols.CommunicationOption) = "E-mail"
                                drNewExceptionLog(dgvCols.CommunicationTarget) = Trim(MergeItem.Recipient.DisplayName & " <" & MergeItem.Recipient.RalrivelContactEmail & ">")
                            Case MailMerge.MailMergeMedium.ReceiptModeEnum.Fax
                                drNewExceptionLog(dgvCols.CommunicationOption) = "Fax"
                                drNewExceptionLog(dgvCols.CommunicationTarget) = Trim(MergeItem.Recipient.DisplayName & " <" & WIC.Common.Utilities.FormatPhone(MergeItem.Recipient.FaxNumber) & ">")
                            Case Else
                                drNewExceptionLog(dgvCols.CommunicationOption) = "Mail"
                                ' The line breaks in the formatted address become spaces here so
                                ' it fits one grid cell. LoadRunData keeps the breaks for its
                                ' label.
                                drNewExceptionLog(dgvCols.CommunicationTarget) = Replace(WIC.Common.Utilities.FormatAddress(MergeItem.Recipient.DisplayName, MergeItem.Recipient.AddressLine1, MergeItem.Recipient.AddressLine2, MergeItem.Recipient.City, MergeItem.Recipient.ST, MergeItem.Recipient.ZipCode), ControlChars.CrLf, " ")
                        End Select
                        dtExceptionLog.Rows.Add(drNewExceptionLog)
                    End If
                End If
            Next
            ' Sorting on the Int32 column is numeric, so run 10 follows run 9. ToTable copies the
            ' rows in that order into a new table, and that copy stays bound after the view is
            ' disposed.
            Using dvExceptionLog As New DataView(dtExceptionLog)
                dvExceptionLog.Sort = "[" & dgvCols.RunID & "] ASC"
                dgvExceptionLog.DataSource = (dvExceptionLog.ToTable)
            End Using
            ' The bound columns are named after the DataColumn names, which is why matching .Name
            ' against the dgvCols names finds them.
            For Each dgvcolumn As DataGridViewColumn In dgvExceptionLog.Columns
                With dgvcolumn
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .DefaultCellStyle.NullValue = String.Empty
                    .Width = .MinimumWidth
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
                    .ReadOnly = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    Select Case .Name
                        Case dgvCols.CommunicationOption
                            .MinimumWidth = dgvCols.CommunicationOptionMinWidth
                        Case dgvCols.CommunicationTarget
                            .MinimumWidth = dgvCols.CommunicationTargetMinWidth
                        Case dgvCols.CorporateParentID
                            .MinimumWidth = dgvCols.CorporateParentIDMinWidth
                        Case dgvCols.CorporateParentName
                            .MinimumWidth = dgvCols.CorporateParentNameMinWidth
                        Case dgvCols.Description
                            .MinimumWidth = dgvCols.DescriptionMinWidth
                        Case dgvCols.ReferenceID
                            .MinimumWidth = dgvCols.ReferenceIDMinWidth
                        Case dgvCols.RunID
                            .MinimumWidth = dgvCols.RunIDMinWidth
                        Case dgvCols.VendorID
                            .MinimumWidth = dgvCols.VendorIDMinWidth
                        Case dgvCols.VendorName
                            .MinimumWidth = dgvCols.VendorNameMinWidth
                    End Select
                End With
            Next
            ' Selecting the first row raises SelectionChanged, which fills the detail labels. With
            ' no rows, the labels are reset instead so the captions still match the search type.
            If dgvExceptionLog.Rows.Count > 0 Then
                dgvExceptionLog.Rows(0).Selected = True
            Else
                LoadRunData(Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' RunId is the zero-based converter RunId as text, and the first converter whose RunId
    ''' converts to an equal string wins. For example, grid Run ID 3 arrives as "2". Nothing never
    ''' equals a number's text, so it always reaches the blank branch.
    ''' </summary>
    Private Sub LoadRunData(ByVal RunId As String)

        Dim converter As OpenXml.WordprocessingDocumentConverter = Nothing
        Dim objExceptionWorker As MailMerge.MailMergeItem = Nothing
        If WorkerProcesses IsNot Nothing Then
            For Each obj As Object In mWorkerProcesses
                If TypeOf (obj) Is OpenXml.WordprocessingDocumentConverter Then
                    If CStr(CType(obj, OpenXml.WordprocessingDocumentConverter).RunId) = RunId Then
                        converter = CType(obj, OpenXml.WordprocessingDocumentConverter)
                        objExceptionWorker = CType(converter.RunData, MailMerge.MailMergeItem)
                        Exit For
                    End If
                End If
            Next
        End If
        ' Mirrors the grid row's values, except that the mail address keeps its line breaks.
        If converter IsNot Nothing AndAlso objExceptionWorker IsNot Nothing Then
            lblRunID.Text = dgvCols.RunID
            lblRunIDData.Text = CType(converter.RunId + 1, String)
            lblExceptionID.Text = dgvCols.ReferenceID
            lblExceptionIDData.Text = CType(converter.ExceptionLogId, String)
            lblExceptionMessage.Text = "Reference Message"
            lblExceptionMessageData.Text = converter.Exception.Message
            Select Case SearchType
                Case SearchTypeEnum.CorporateParent
                    lblID.Text = dgvCols.CorporateParentID
                    lblIDData.Text = objExceptionWorker.PrimaryFieldValue
                    lblName.Text = dgvCols.CorporateParentName
                    lblNameData.Text = objExceptionWorker.PrimaryFieldDescription
                Case SearchTypeEnum.Vendor
                    lblID.Text = dgvCols.VendorID
                    lblIDData.Text = objExceptionWorker.PrimaryFieldValue
                    lblName.Text = dgvCols.VendorName
                    lblNameData.Text = objExceptionWorker.PrimaryFieldDescription
                Case Else
                    lblID.Text = String.Empty
                    lblIDData.Text = String.Empty
                    lblName.Text = String.Empty
                    lblNameData.Text = String.Empty
            End Select
            Select Case objExceptionWorker.Medium.ReceiptMode
                Case MailMerge.MailMergeMedium.ReceiptModeEnum.Email
                    lblCommunicationOption.Text = "Communication Option"
                    lblCommunicationOptionData.Text = "E-mail"
                    lblRecipient.Text = "Recipient"
                    lblRecipientData.Text = Trim(objExceptionWorker.Recipient.DisplayName & " <" & objExceptionWorker.Recipient.RalrivelContactEmail & ">")
                Case MailMerge.MailMergeMedium.ReceiptModeEnum.Fax
                    lblCommunicationOption.Text = "Communication Option"
                    lblCommunicationOptionData.Text = "Fax"
                    lblRecipient.Text = "Recipient"
                    lblRecipientData.Text = Trim(objExceptionWorker.Recipient.DisplayName & " <" & WIC.Common.Utilities.FormatPhone(objExceptionWorker.Recipient.FaxNumber) & ">")
                Case Else
                    lblCommunicationOption.Text = "Communication Option"
                    lblCommunicationOptionData.Text = "Mail"
                    lblRecipient.Text = "Recipient"
                    lblRecipientData.Text = WIC.Common.Utilities.FormatAddress(objExceptionWorker.Recipient.DisplayName, objExceptionWorker.Recipient.AddressLine1, objExceptionWorker.Recipient.AddressLine2, objExceptionWorker.Recipient.City, objExceptionWorker.Recipient.ST, objExceptionWorker.Recipient.ZipCode)
            End Select
        Else
            ' Keeps every caption and clears only the data labels, so the panel looks the same
            ' with or without a selection.
            lblRunID.Text = dgvCols.RunID
            lblRunIDData.Text = String.Empty
            lblExceptionID.Text = dgvCols.ReferenceID
            lblExceptionIDData.Text = String.Empty
            lblExceptionMessage.Text = "Reference Message"
            lblExceptionMessageData.Text = String.Empty
            Select Case SearchType
                Case SearchTypeEnum.CorporateParent
                    lblID.Text = dgvCols.CorporateParentID
                    lblIDData.Text = String.Empty
                    lblName.Text = dgvCols.CorporateParentName
                    lblNameData.Text = String.Empty
                Case SearchTypeEnum.Vendor
                    lblID.Text = dgvCols.VendorID
                    lblIDData.Text = String.Empty
                    lblName.Text = dgvCols.VendorName
                    lblNameData.Text = String.Empty
                Case Else
                    lblID.Text = String.Empty
                    lblIDData.Text = String.Empty
                    lblName.Text = String.Empty
                    lblNameData.Text = String.Empty
            End Select
            lblCommunicationOption.Text = "Communication Option"
            lblCommunicationOptionData.Text = String.Empty
            lblRecipient.Text = "Recipient"
            lblRecipientData.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Despite the name, this joins the header texts of visible columns with tabs. Tabs inside a
    ''' header become spaces so the separator stays unambiguous, and "" &amp; turns a Nothing header
    ''' into "".
    ''' </summary>
    Private Function GetColumnDataAsCSV() As String

        Dim result As New StringBuilder
        For Each column As DataGridViewColumn In dgvExceptionLog.Columns
            If column.Visible Then
                If result.Length > 0 Then
                    result.Append(ControlChars.Tab)
                End If
                result.Append(Replace("" & column.HeaderText, ControlChars.Tab, " "))
            End If
        Next
        Return result.ToString

    End Function

    ''' <summary>
    ''' Walks rows in display order, not selection order, and writes only selected rows. Tabs become
    ''' one space and CrLf becomes two, so each row stays on one line with the same number of fields
    ''' as the header.
    ''' </summary>
    Private Function GetTableDataAsCSV() As String

        Dim result As New StringBuilder
        For Each item As DataGridViewRow In dgvExceptionLog.Rows
            If item.Selected Then
                If result.Length > 0 Then
                    result.Append(ControlChars.CrLf)
                End If
                ' Counts the cells written for this row. result.Length cannot decide the separator
                ' here because it already holds earlier rows.
                Dim Position As Integer = 0
                For Each cell As DataGridViewCell In item.Cells
                    If cell.Visible Then
                        If Position > 0 Then
                            result.Append(ControlChars.Tab)
                        End If
                        result.Append(Replace(Replace("" & cell.Value, ControlChars.Tab, " "), ControlChars.CrLf, "  "))
                        Position += 1
                    End If
                Next
            End If
        Next
        Return result.ToString

    End Function

    ''' <summary>
    ''' Gives the header line, a CrLf only when the header is non-empty, then the rows with no
    ''' trailing newline. For example, two selected vendor rows over seven visible columns give
    ''' three lines of six tabs each.
    ''' </summary>
    Private Function GetGridDataAsCSV() As String

        Dim result As New StringBuilder
        result.Append(GetColumnDataAsCSV())
        If result.Length > 0 Then
            result.Append(ControlChars.CrLf)
        End If
        result.Append(GetTableDataAsCSV())
        Return result.ToString

    End Function

    ''' <summary>
    ''' Produces a Vendors or CorporateParents root element. Under it is one child per distinct ID
    ''' among the selected rows, carrying the ID, name and communication option as attributes, such
    ''' as VendorID, VendorName and CommunicationOption.
    ''' </summary>
    Private Function GetGridDataAsXml() As String

        Dim xmlData As New XmlDocument
        Dim ElementSet As XmlElement = Nothing
        Select Case SearchType
            Case SearchTypeEnum.CorporateParent
                ElementSet = xmlData.CreateElement("CorporateParents")
            Case SearchTypeEnum.Vendor
                ElementSet = xmlData.CreateElement("Vendors")
        End Select
        If ElementSet IsNot Nothing Then
            ' Remembers IDs already written, so for a repeated ID only the first selected row in
            ' grid order is kept. A null ID cell counts as "".
            Dim ElementSearchCache As New List(Of String)
            For Each item As DataGridViewRow In dgvExceptionLog.Rows
                If item.Selected Then
                    Dim Element As XmlElement = Nothing
                    Dim Attribute As XmlAttribute = Nothing
                    Select Case SearchType
                        Case SearchTypeEnum.CorporateParent
                            If Not ElementSearchCache.Contains("" & item.Cells(dgvCols.CorporateParentID).Value) Then
                                ElementSearchCache.Add("" & item.Cells(dgvCols.CorporateParentID).Value)
                                Element = xmlData.CreateElement("CorporateParent")
                                Attribute = xmlData.CreateAttribute(dgvCols.CorporateParentID.Replace(" ", ""))
                                Attribute.Value = "" & item.Cells(dgvCols.CorporateParentID).Value
                                Element.Attributes.Append(Attribute)
                                Attribute = xmlData.CreateAttribute(dgvCols.CorporateParentName.Replace(" ", ""))
                                Attribute.Value = "" & item.Cells(dgvCols.CorporateParentName).Value
                                Element.Attributes.Append(Attribute)
                                Attribute = xmlData.CreateAttribute(dgvCols.CommunicationOption.Replace(" ", ""))
                                Attribute.Value = "" & item.Cells(dgvCols.CommunicationOption).Value
                                Element.Attributes.Append(Attribute)
                            End If
                        Case SearchTypeEnum.Vendor
                            If Not ElementSearchCache.Contains("" & item.Cells(dgvCols.VendorID).Value) Then
                                ElementSearchCache.Add("" & item.Cells(dgvCols.VendorID).Value)
                                Element = xmlData.CreateElement("Vendor")
                                Attribute = xmlData.CreateAttribute(dgvCols.VendorID.Replace(" ", ""))
                                Attribute.Value = "" & item.Cells(dgvCols.VendorID).Value
                                Element.Attributes.Append(Attribute)
                                Attribute = xmlData.CreateAttribute(dgvCols.VendorName.Replace(" ", ""))
                                Attribute.Value = "" & item.Cells(dgvCols.VendorName).Value
                                Element.Attributes.Append(Attribute)
                                Attribute = xmlData.CreateAttribute(dgvCols.CommunicationOption.Replace(" ", ""))
                                Attribute.Value = "" & item.Cells(dgvCols.CommunicationOption).Value
                                Element.Attributes.Append(Attribute)
                            End If
                    End Select
                    If Element IsNot Nothing Then
                        ElementSet.AppendChild(Element)
                    End If
                End If
            Next
            ' The root is appended even when no child was added, giving an empty root element.
            xmlData.AppendChild(ElementSet)
        End If
        ' Child nodes exist only when a root was appended, that is when the search type is Vendor
        ' or CorporateParent. Otherwise an empty string is returned and the saved file is empty.
        If xmlData.ChildNodes.Count > 0 Then
            Using sw As New StringWriter
                Using xw As New XmlTextWriter(sw)
                    xw.Formatting = Formatting.Indented
                    xw.Indentation = 1
                    xw.IndentChar = ControlChars.Tab
                    ' The inner Using disposes the writer, flushing it before sw.ToString is read.
                    ' Each nesting level is indented with one tab.
                    xmlData.WriteTo(xw)
                End Using
                Return sw.ToString
            End Using
        Else
            Return String.Empty
        End If

    End Function

    ''' <summary>
    ''' Runs on its own STA thread started by the clipboard button, because the clipboard needs a
    ''' single-threaded apartment. Clipboard.SetText rejects Nothing or an empty string.
    ''' </summary>
    Private Shared Sub CopyToClipboard(ByVal s As String)

        Clipboard.Clear()
        Clipboard.SetText(s)

    End Sub

    ''' <summary>
    ''' Returns Nothing when the dialog is cancelled, and the callers test for that with
    ''' IsNullOrEmpty. AddExtension appends the chosen filter's extension when the name typed has
    ''' none.
    ''' </summary>
    Private Function GetFileNameToSave(ByVal FormTitle As String, ByVal Filter As String) As String

        Using sfd As New SaveFileDialog
            sfd.Title = FormTitle
            sfd.Filter = Filter
            sfd.AddExtension = True
            sfd.CheckFileExists = False
            sfd.CheckPathExists = True
            If sfd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Return sfd.FileName
            End If
        End Using
        Return Nothing

    End Function

    ''' <summary>
    ''' With no selected rows, an error rule is built from resource 10603 and the button title. It
    ''' is thrown as FormVerificationException, reported through HandleException, and the result is
    ''' False. A partial selection asks for confirmation, and No returns False. Otherwise the result
    ''' is True.
    ''' </summary>
    Private Function VerifyButton(ByVal ButtonTitle As String) As Boolean

        Dim Rules As Rules = Nothing
        Try
            Rules = New Rules
            If dgvExceptionLog.SelectedRows.Count < 1 Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(ResourceManager.GetString(10603), ButtonTitle), String.Empty, Me.dgvExceptionLog.Tag)
            Else
                If dgvExceptionLog.Rows.Count <> dgvExceptionLog.SelectedRows.Count Then
                    If AskQuestion("You have not selected all exceptions." & ControlChars.CrLf & _
                                   "Are you sure you want to continue?", Me.Text) = System.Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
            End If
            ' Rules can only hold an entry from the no-selection branch, so this throw reports
            ' exactly that case.
            If Rules.Count > 0 Then
                Throw New FormVerificationException(Rules)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Return False
        Finally
            Rules = Nothing
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Points help at the help file under the application's base directory, with topic 40900, and
    ''' then fills the grid. A failure in either step is reported, and the form stays open.
    ''' </summary>
    Private Sub frmLettersSentExceptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            With HelpProvider1
                .HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(MainExecutableEnum.VendorGui, MainExecutableModeEnum.Normal)
                .SetHelpNavigator(Me, HelpNavigator.TopicId)
                .SetHelpKeyword(Me, "40900")
            End With
            LoadExceptionLog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnSaveForRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveForRestart.Click

        Dim ButtonTitle As String = Nothing
        Try
            ' Strips the & mnemonic marker and any ellipsis so the text reads cleanly as a dialog
            ' title and in the messages. For example, "&Copy..." becomes "Copy".
            ButtonTitle = btnSaveForRestart.Text.Replace("&", "").Replace("...", "")
            If VerifyButton(ButtonTitle) Then
                Dim FileName As String = GetFileNameToSave(ButtonTitle, Constants.SaveAsXMLFilter)
                If Not String.IsNullOrEmpty(FileName) Then
                    ' WriteAllText replaces any existing file and writes UTF-8 without a byte
                    ' order mark.
                    File.WriteAllText(FileName, GetGridDataAsXml)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the header line plus the selected rows as tab-separated text.
    ''' </summary>
    Private Sub btnSaveForHelpDesk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveForHelpDesk.Click

        Dim ButtonTitle As String = Nothing
        Try
            ButtonTitle = btnSaveForHelpDesk.Text.Replace("&", "").Replace("...", "")
            If VerifyButton(ButtonTitle) Then
                Dim FileName As String = GetFileNameToSave(ButtonTitle, Constants.SaveAsCSVFilter)
                If Not String.IsNullOrEmpty(FileName) Then
                    File.WriteAllText(FileName, GetGridDataAsCSV)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' GetGridDataAsCSV is evaluated on the UI thread before Start, so the grid is only read there.
    ''' The new thread only places the text on the clipboard. The thread is not joined, so the
    ''' handler returns at once.
    ''' </summary>
    Private Sub btnCopyToClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyToClipboard.Click

        Dim ButtonTitle As String = Nothing
        Dim CopyToClipboardThread As Thread = Nothing
        Try
            ButtonTitle = btnCopyToClipboard.Text.Replace("&", "").Replace("...", "")
            If VerifyButton(ButtonTitle) Then
                CopyToClipboardThread = New Thread(AddressOf CopyToClipboard)
                CopyToClipboardThread.SetApartmentState(ApartmentState.STA)
                CopyToClipboardThread.Start(GetGridDataAsCSV)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            CopyToClipboardThread = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Setting DialogResult closes a form shown modally, and Close also covers the non-modal case.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Setting each row's Selected can raise SelectionChanged. Once more than one row is selected,
    ''' the detail labels are blanked. The cursor is restored in Finally even on failure.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Me.dgvExceptionLog.SuspendLayout()
            For Each item As DataGridViewRow In dgvExceptionLog.Rows
                If Not item.Selected Then
                    item.Selected = True
                End If
            Next
            Me.dgvExceptionLog.Refresh()
            Me.dgvExceptionLog.ResumeLayout()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Exactly one selected row loads its details, while zero or several blank them. The displayed
    ''' Run ID minus 1 gives the converter's zero-based RunId, so 5 becomes 4 and is passed as "4".
    ''' </summary>
    Private Sub dgvExceptionLog_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvExceptionLog.SelectionChanged

        Try
            If dgvExceptionLog.SelectedRows.Count = 1 Then
                LoadRunData(dgvExceptionLog.SelectedRows(0).Cells(dgvCols.RunID).Value - 1)
            Else
                LoadRunData(Nothing)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

End Class
