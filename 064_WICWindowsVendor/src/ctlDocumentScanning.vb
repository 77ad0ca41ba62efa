' A tab control that lists a vendor's scanned and uploaded documents in a grid and lets the user
' view, reassign, delete, scan or upload them. On load it builds a four-column grid style, then
' DisplayVendorImageItems fetches the images through the vendor service agent, narrowed to
' ParentOccurence when one is set, looks up each row's document-type description in the local
' dictionary cache and flattens its comments to one line. Scan and upload each show a capture
' dialog and hand its bytes, extension and hash to SaveImageAndOccurence, which builds a new
' occurence and shows it in frmDocument. The Occurence property carries that occurence from
' SaveImageAndOccurence to ReselectRow and is cleared when the click handler finishes. View,
' reassign and delete first fetch the selected row's occurence and check permission, plus
' capability for reassign and delete, before acting.
Imports System.Security
Imports System.Security.Principal

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor
Imports WIC.LocalCache
Imports WIC.LocalCache.Dictionary
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common

Public Class ctlDocumentScanning
    Inherits ctlTabBase
#Region "Contants"
    ''' <summary>
    ''' Filter string in the OpenFileDialog format: label and pattern pairs separated by "|". The
    ''' first entry combines every allowed extension, so all allowed types show by default. It is
    ''' passed only to frmUploadDocument.
    ''' </summary>
    Const FileFilter As String = "All Allowed Files (*.pdf, *.bmp, *.gif, *.jpg, *.tif, *.tiff, *.doc, *.docx, *.xls, *.xlsx, *.txt)|*.pdf;*.bmp;*.gif;*.jpg;*.tif;*.tiff;*.doc;*.docx;*.xls;*.xlsx;*.txt|Adobe PDF Files (*.pdf)|*.pdf|Image Files (*.bmp, *.gif, *.jpg, *.tif, *.tiff)|*.bmp;*.gif;*.jpg;*.tif;*.tiff|Microsoft Office Word Files (*.doc, *.docx)|*.doc;*.docx|Microsoft Office Excel Files (*.xls, *.xlsx)|*.xls;*.xlsx|Text Files (*.txt)|*.txt"
    ''' <summary>
    ''' 32 * 1024 = 32768, passed to GetMaxRequestLength. The scan and upload dialogs receive three
    ''' quarters of the returned value as their size limit.
    ''' </summary>
    Const ReservedSize As Long = 32 * 1024
#End Region
#Region "Class members"
    ''' <summary>
    ''' While this is Nothing, DisplayVendorImageItems returns at once and leaves the grid as it
    ''' was.
    ''' </summary>
    Private mVendorID As String
    ''' <summary>
    ''' Holds the last image fetched by the View button, contents included.
    ''' </summary>
    Private mVendorImage As New VendorImage
    ''' <summary>
    ''' The grid's data source. The View, Reassign and Delete handlers pair grid row i with item i
    ''' of this list, so the two must be replaced together.
    ''' </summary>
    Private mVendorImageItems As VendorImages = New VendorImages
    ''' <summary>
    ''' Chooses which images are fetched, the type given to a new occurence and the type passed to
    ''' every frmDocument created here.
    ''' </summary>
    Private mOccurenceTypeID As Integer
    ''' <summary>
    ''' Set to the ActionDate the user entered when a new document is saved.
    ''' </summary>
    Private mSelectedDate As Date
    ''' <summary>
    ''' When set, the list is narrowed to this occurence and new documents become FollowupActivity
    ''' children with its OccurenceID as ParentID.
    ''' </summary>
    Private mParentOccurence As Occurence

    ''' <summary>
    ''' Set by SaveImageAndOccurence and read by ReselectRow when no row index is given. Cleared in
    ''' the scan and upload click handlers' Finally blocks.
    ''' </summary>
    Private mOccurence As Occurence 'Object encapsulating the audit information of the current occurence.
#End Region
#Region "Class public properties"
    Public Property VendorId() As String
        Set(ByVal value As String)
            mVendorID = value
        End Set
        Get
            Return mVendorID
        End Get
    End Property

    Public Property OccurenceTypeID() As Integer
        Set(ByVal Value As Integer)
            mOccurenceTypeID = Value
        End Set
        Get
            Return mOccurenceTypeID
        End Get
    End Property

    Public Property Occurence() As WIC.Vendor.Occurence
        Set(ByVal value As WIC.Vendor.Occurence)
            mOccurence = value
        End Set
        Get
            Return mOccurence
        End Get
    End Property

    Public Property ParentOccurence() As WIC.Vendor.Occurence
        Set(ByVal value As WIC.Vendor.Occurence)
            mParentOccurence = value
        End Set
        Get
            Return mParentOccurence
        End Get
    End Property

    Public Property SelectedDate() As Date
        Set(ByVal Value As Date)
            mSelectedDate = Value
        End Set
        Get
            Return mSelectedDate
        End Get
    End Property
#End Region
#Region "Private class functions"
    ''' <summary>
    ''' Builds the grid's only table style, with columns in a fixed order.
    ''' dgScannedDocuments_SizeChanged depends on exactly four column styles, with Comments at index
    ''' 2.
    ''' </summary>
    Private Sub BindVendorImageColumns()
        Try
            Dim mTotalColumnWidth As Integer
            Dim mTableStyleTemp As New DataGridTableStyle
            ' For a list-bound DataGrid the style applies only when MappingName equals the bound
            ' list's type name, here VendorImages.
            mTableStyleTemp.MappingName = "VendorImages"
            mTableStyleTemp.RowHeadersVisible = dgScannedDocuments.RowHeadersVisible

            ' Comments takes whatever the other three columns leave, minus 4 pixels. For example,
            ' a 600-pixel grid with a preferred width of 75 gives 600 - 225 - 4 = 371.
            mTotalColumnWidth = Me.dgScannedDocuments.Width - 3 * dgScannedDocuments.PreferredColumnWidth - 4

            GuiUtils.AddColumnToTableStyle(mTableStyleTemp, "AddedDate", "Date/Time Scanned", dgScannedDocuments.PreferredColumnWidth, "", HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(mTableStyleTemp, "Description", "Document Type", dgScannedDocuments.PreferredColumnWidth, "", HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(mTableStyleTemp, "Comments", "Comments", mTotalColumnWidth, "", HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(mTableStyleTemp, "DocFileExtension", "Document Extension", dgScannedDocuments.PreferredColumnWidth, "", HorizontalAlignment.Left)

            dgScannedDocuments.TableStyles.Add(mTableStyleTemp)
            Dictionary.GetList(DictionaryCategoryEnum.DocumentImageImageType)

        Catch ex As Exception
            MyBase.HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Public reload entry point, also called on Load. Errors are reported through HandleException
    ''' instead of being thrown to the caller.
    ''' </summary>
    Public Sub Initialize()
        Try

            DisplayVendorImageItems()
        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Replaces mVendorImageItems with a fresh fetch and rebinds the grid. The three row buttons
    ''' end up enabled only when at least one image came back.
    ''' </summary>
    Private Sub DisplayVendorImageItems()
        Try
            If mVendorID Is Nothing Then
                Exit Sub
            End If
            Dim translator As New Translator
            Dim vendorImageTemp As New VendorImages
            mVendorImageItems = New VendorImages

            Dim strVendorCtr As String
            Dim strOccID As String
            Dim strID As String
            strVendorCtr = ""
            strOccID = ""
            strID = ""
            Dim filters As New Filters
            ' Without a parent occurence the images are fetched by vendor and occurence type. With
            ' one, the parent's OccurenceID is passed as well.
            If Me.ParentOccurence Is Nothing Then
                'Change:Added call to GetVendorImages method of WebService with Occurence Type ID as parameter
                mVendorImageItems = ServiceAgents.Instance.VendorServicesAgent.GetVendorImages(Me.mVendorID, Me.OccurenceTypeID)
            Else
                'Change:Added call to GetVendorImages method with Occurence ID as parameter
                mVendorImageItems = ServiceAgents.Instance.VendorServicesAgent.GetVendorImages(Me.mVendorID, Me.OccurenceTypeID, Me.ParentOccurence.OccurenceID)
            End If

            If mVendorImageItems.Count > 0 Then
                Dim searchFilters As New Filters
                Dim mDictList As DictionaryListItems
                ' One ExternalID filter is built once and only its value is swapped for each
                ' image. A description is set only when the dictionary has a match; otherwise the
                ' value from the service is kept.
                mDictList = LocalCache.Dictionary.GetList(DictionaryCategoryEnum.DocumentImageImageType)
                searchFilters.Add(New Filter("ExternalID", OperatorType.Equal, ""), ComparerType.None)
                For Each objVI As VendorImage In mVendorImageItems
                    searchFilters.Item(0).Value = objVI.DocumentImageTypeCd
                    Dim results As DictionaryListItems = mDictList.Search(searchFilters)
                    If results.Count > 0 Then objVI.Description = results(0).Description
                    If objVI.Comments Is Nothing Then objVI.Comments = ""
                    ' CRLF and LF become CR, every CR becomes a space, and the result is trimmed.
                    ' For example, "Late" & vbCrLf & "fee " becomes "Late fee", which keeps each
                    ' grid row to one line.
                    objVI.Comments = Trim(Replace(Replace(Replace(objVI.Comments, vbCrLf, vbCr), vbLf, vbCr), vbCr, " "))

                Next
                ' Clearing and then setting DataSource rebinds the grid. Each change raises
                ' DataSourceChanged, which reruns the Comments width calculation.
                dgScannedDocuments.DataSource = Nothing
                dgScannedDocuments.DataSource = mVendorImageItems
                'select the first row on the grid
                dgScannedDocuments.Select(0)
                ' Row 0 was just selected, so the row actions start out enabled.
                btnViewDocument.Enabled = True
                btnDeleteDocuments.Enabled = True
                btnReassignDocuments.Enabled = True
                Exit Sub
            End If

            ' Reached only for an empty result. The grid is cleared and the three row buttons are
            ' disabled, while Scan and Upload are left as they were.
            dgScannedDocuments.DataSource = Nothing
            dgScannedDocuments.Refresh()
            btnViewDocument.Enabled = False
            btnDeleteDocuments.Enabled = False
            btnReassignDocuments.Enabled = False

        Catch ex As Exception
            MyBase.HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Matches the action name without regard to case; prefixing "" turns Nothing into an empty
    ''' string. The parent form's caption, or Nothing when there is no parent form, is passed to the
    ''' permission check. Any action name other than View, Delete or Reassign returns True.
    ''' </summary>
    Private Function HasPermission(ByVal parentOccurence As WIC.Vendor.Occurence, ByVal actionName As String) As Boolean

        Select Case ("" & actionName).ToUpper()

            Case "VIEW"
                Return CheckVendorEventPermissions.HasViewPermission(parentOccurence, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
            Case "DELETE"
                Return CheckVendorEventPermissions.HasDeletePermission(parentOccurence, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
            Case "REASSIGN"
                Return CheckVendorEventPermissions.HasReassignPermission(parentOccurence, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Same dispatch as HasPermission, using the capability checks. The Reassign and Delete
    ''' handlers call it only after HasPermission has returned True.
    ''' </summary>
    Private Function HasCapability(ByVal parentOccurence As WIC.Vendor.Occurence, ByVal actionName As String) As Boolean

        Select Case ("" & actionName).ToUpper()

            Case "VIEW"
                Return CheckVendorEventPermissions.HasViewCapability(parentOccurence, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
            Case "DELETE"
                Return CheckVendorEventPermissions.HasDeleteCapability(parentOccurence, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
            Case "REASSIGN"
                Return CheckVendorEventPermissions.HasReassignCapability(parentOccurence, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
        End Select

        Return True

    End Function
    ''' <summary>
    ''' Creates the frmDocument that will later hold the metadata and runs its precondition check
    ''' before the scan dialog opens. It returns True only when both the scan dialog and frmDocument
    ''' are closed with OK.
    ''' </summary>
    Private Function ScanDocument() As Boolean
        Dim objScanDocument As Windows.Common.frmScanDocument = Nothing
        Dim mfrmDocument As frmDocument = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            mfrmDocument = New frmDocument(OccurenceTypeID, FormModeTypeEnum.Add)
            mfrmDocument.CheckPreConditionsOK()
            objScanDocument = New Windows.Common.frmScanDocument(
                                      WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor),
                                      "Scan Document",
                                      HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FC),
                                      "24800",
                                      CLng(ServiceAgents.Instance.SystemServicesAgent.GetMaxRequestLength(ReservedSize) * 0.75), True)


            If objScanDocument.ShowDialog() = DialogResult.OK Then
                Return SaveImageAndOccurence(mfrmDocument, objScanDocument.DocumentData, objScanDocument.DocumentExtension, objScanDocument.SHA512Hash)
            End If


        Catch ex As Exception
            Throw (ex)
        Finally
            ' Both forms are disposed on every path. SaveImageAndOccurence has already copied
            ' frmDocument's occurence into this control's Occurence, so disposing the form
            ' afterwards loses nothing.
            Me.Cursor = Cursors.Default
            If objScanDocument IsNot Nothing Then
                objScanDocument.Dispose()
                objScanDocument = Nothing
            End If
            If mfrmDocument IsNot Nothing Then
                mfrmDocument.Dispose()
                mfrmDocument = Nothing
            End If

        End Try
        ' Reached only when the scan dialog isn't closed with OK, because a return from inside the
        ' Try skips these lines.
        Occurence = Nothing
        Return False
    End Function
    ''' <summary>
    ''' Same flow as ScanDocument. Here frmDocument is marked as a file upload, and the dialog gets
    ''' FileFilter and an Integer size limit from the same three-quarters calculation.
    ''' </summary>
    Private Function UploadDocument() As Boolean
        Dim objUploadDocument As frmUploadDocument = Nothing
        Dim mfrmDocument As frmDocument = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            mfrmDocument = New frmDocument(OccurenceTypeID, FormModeTypeEnum.Add)
            mfrmDocument.CheckPreConditionsOK()
            mfrmDocument.IsFileUpload = True

            objUploadDocument = New frmUploadDocument(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor),
                                                   "Upload Document",
                                                   HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FC),
                                                   "25000",
                                                   FileFilter, CInt(ServiceAgents.Instance.SystemServicesAgent.GetMaxRequestLength(ReservedSize) * 0.75))

            If objUploadDocument.ShowDialog() = DialogResult.OK Then
                Return SaveImageAndOccurence(mfrmDocument, objUploadDocument.DocumentData, objUploadDocument.DocumentExtension, objUploadDocument.SHA512Hash)
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            Me.Cursor = Cursors.Default
            If objUploadDocument IsNot Nothing Then
                objUploadDocument.Dispose()
                objUploadDocument = Nothing
            End If

            If mfrmDocument IsNot Nothing Then
                mfrmDocument.Dispose()
                mfrmDocument = Nothing
            End If


        End Try
        Occurence = Nothing
        Return False
    End Function
    ''' <summary>
    ''' Has two modes. An Integer index, passed after a reassign or delete, selects that row,
    ''' clamped to the last row. With no index, passed after a scan or upload, the row is chosen by
    ''' comparing dates with Occurence.ActionDate. Nothing happens while the control is hidden.
    ''' </summary>
    Public Sub ReselectRow(Optional ByVal LastRowIndex As Object = Nothing)
        If Me.Visible = False Then Exit Sub
        ' Only a boxed Integer takes the index path; any other value falls through to the date
        ' search.
        If LastRowIndex IsNot Nothing AndAlso TypeOf LastRowIndex Is Integer Then

            Dim LastSelectedRowIndex As Integer = CInt(LastRowIndex)
            If dgScannedDocuments.RowCount = 0 Then
                Exit Sub
            End If

            ' Clamps to the last row. After the last of five rows is deleted, index 4 >= 4 - 1, so
            ' row 3 is selected.
            If LastSelectedRowIndex >= dgScannedDocuments.RowCount - 1 Then
                dgScannedDocuments.SelectRow(dgScannedDocuments.RowCount - 1)
                dgScannedDocuments.ScrollToRow(dgScannedDocuments.RowCount - 1)
            Else
                dgScannedDocuments.SelectRow(LastSelectedRowIndex)
                dgScannedDocuments.ScrollToRow(LastSelectedRowIndex)
            End If

        ElseIf Occurence IsNot Nothing Then
            ' After sorting in postgres it throws exception in cast which is the date time
            'so we have to loop through each row and do compare
            Dim ActionDate = Occurence.ActionDate
            Dim FirstIndex As Integer = 0
            Dim FoundIndex As Boolean = False
            Dim RowIndex As Integer = -1
            ' The rows come newest scan first, and a new document is scanned after its ActionDate
            ' (today), so the first row dated after ActionDate is the new document. Rows dated on
            ' or before it are used only until such a row is met. With ActionDate 10:00 and rows
            ' at 12:00, 11:00, 09:30 and 09:00, RowIndex is 0. Every row is read; a row whose first
            ' cell can't be read as a Date throws and is skipped by the empty Catch.
            For i As Integer = 0 To dgScannedDocuments.RowCount - 1
                Try
                    Dim dateString As Date = dgScannedDocuments(i, 0)
                    If dateString <= ActionDate Then
                        If FoundIndex = False Then RowIndex = i
                        Continue For
                    End If
                    If FoundIndex = False Then
                        RowIndex = i
                        FoundIndex = True
                    End If
                Catch ex As Exception
                End Try
            Next
            ' Select the matching row and ensure it is visible
            If RowIndex >= 0 Then
                dgScannedDocuments.SelectRow(RowIndex)
                dgScannedDocuments.ScrollToRow(RowIndex)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Pairs a new VendorImage with a new occurence and shows them in frmDocument. It returns True
    ''' only when the user confirms with OK; on cancel it returns False and leaves Occurence holding
    ''' the unsaved object for the caller to clear.
    ''' </summary>
    Private Function SaveImageAndOccurence(ByVal frmDocument As frmDocument,
                                           ByVal DocumentData As Byte(), ByVal DocumentExtension As String, ByVal SHA512Hash As Byte()) As Boolean

        Dim objVendorImage As VendorImage = Nothing
        Try

            objVendorImage = New VendorImage
            objVendorImage.VendorId = Me.VendorId
            objVendorImage.Contents = DocumentData
            objVendorImage.DocFileExtension = DocumentExtension
            objVendorImage.SHA512Hash = SHA512Hash
            ' The current thread principal's name is used as the creator of the image and as both
            ' the user and the creator of the occurence.
            objVendorImage.CreateUserId = Threading.Thread.CurrentPrincipal.Identity.Name

            ' With no parent the new record is a VendorEvent. Otherwise it is a FollowupActivity
            ' linked through ParentID. Both take their description from EventTypeDescriptions,
            ' keyed by OccurenceTypeID.
            If Me.ParentOccurence Is Nothing Then
                Occurence = New VendorEvent
                Occurence.Description = LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.EventTypeDescriptions, Me.OccurenceTypeID)
            Else
                Occurence = New FollowupActivity
                Occurence.ParentID = Me.ParentOccurence.OccurenceID
                Occurence.Description = LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.EventTypeDescriptions, Me.OccurenceTypeID)
            End If
            Occurence.VendorId = Me.VendorId
            Occurence.UserId = objVendorImage.CreateUserId
            Occurence.Type = Me.OccurenceTypeID
            Occurence.CreateUserId = objVendorImage.CreateUserId

            frmDocument.Occurence = Occurence
            frmDocument.VendorImage = objVendorImage

            If frmDocument.ShowDialog = DialogResult.OK Then
                'The date actual date entered on the document. This is used only to set the visual selection
                Me.SelectedDate = frmDocument.Occurence.ActionDate
                ' The form's occurence replaces this control's, so ReselectRow searches against
                ' the ActionDate the user entered.
                Occurence = frmDocument.Occurence

                If ParentOccurence IsNot Nothing Then
                    ' Adds the new activity to the in-memory parent so callers holding
                    ' ParentOccurence see it without refetching.
                    ParentOccurence.FollowupActivities.Add(Occurence)
                End If

                Return True

            End If

        Catch ex As Exception
            Throw ex
        Finally
            objVendorImage = Nothing
        End Try

        Return False

    End Function

#End Region
#Region "Constructor"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region "Control events"
    ''' <summary>
    ''' The table style must exist before Initialize binds data. The resize logic runs on
    ''' DataSourceChanged and does nothing until the four column styles are present.
    ''' </summary>
    Public Sub cltScannedDocuments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Cursor = Cursors.WaitCursor
            BindVendorImageColumns()
            Initialize()

        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected row is used. Its occurence is fetched for the View permission check,
    ''' and its image is then fetched by vendor ID and the row's AddedDate.
    ''' </summary>
    Public Sub btnViewDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDocument.Click

        Dim mVendorImageOccurence As Occurence = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To mVendorImageItems.Count - 1
                If dgScannedDocuments.IsSelected(i) = True Then
                    mVendorImageOccurence = ServiceAgents.Instance.VendorServicesAgent.GetOccurenceAndActivities(mVendorImageItems(i).OccurenceId)
                    mVendorImageOccurence.FollowupActivities = Nothing
                    Exit For
                End If
            Next

            If mVendorImageOccurence Is Nothing Then
                Exit Sub
            Else


                If HasPermission(mVendorImageOccurence, "View") Then


                    Dim rowIndex As Integer
                    Dim VisibleRowIndex As Integer = dgScannedDocuments.VisibleRowCount
                    For rowIndex = 0 To mVendorImageItems.Count - 1
                        If dgScannedDocuments.IsSelected(rowIndex) = True Then
                            Dim addedDate As Date = mVendorImageItems(rowIndex).AddedDate
                            Dim addedTime As String = String.Empty

                            mVendorImage = ServiceAgents.Instance.VendorServicesAgent.GetVendorImage( _
                                        Me.mVendorID, addedDate)

                            ' A missing image, missing contents or zero-length contents shows a
                            ' message instead of a preview.
                            If Not mVendorImage Is Nothing AndAlso Not mVendorImage.Contents Is Nothing AndAlso mVendorImage.Contents.Length > 0 Then
                                ImagingUtils.PreviewFile(mVendorImage.Contents, mVendorImage.DocFileExtension)
                            Else
                                MsgBox("The selected file does not contain any data.", MsgBoxStyle.Exclamation)
                            End If

                            Exit For
                        End If
                    Next rowIndex


                End If
            End If
        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Needs both the Reassign permission and the capability. After the reassignment dialog is
    ''' closed with OK, the grid is reloaded and the same row index is reselected, clamped if the
    ''' list got shorter.
    ''' </summary>
    Public Sub btnReassignDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReassignDocuments.Click

        Dim mVendorImageOccurence As Occurence = Nothing
        Dim mfrmReassignment As frmReassignment = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim selectedRowIndex As Integer = -1
            For i As Integer = 0 To mVendorImageItems.Count - 1
                If dgScannedDocuments.IsSelected(i) = True Then
                    selectedRowIndex = i
                    mVendorImageOccurence = ServiceAgents.Instance.VendorServicesAgent.GetOccurenceAndActivities(mVendorImageItems.Item(i).OccurenceId)
                    Exit For
                End If
            Next i

            If mVendorImageOccurence Is Nothing Then Exit Sub
            If HasPermission(mVendorImageOccurence, "Reassign") Then
                If HasCapability(mVendorImageOccurence, "Reassign") Then
                    mfrmReassignment = New frmReassignment(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor), mVendorImageOccurence)

                    If mfrmReassignment.ShowDialog() = DialogResult.OK Then
                        DisplayVendorImageItems()
                        ReselectRow(selectedRowIndex)
                        Me.RaiseVendorInfoChanged(VendorInfoChangedEnum.Documentation)
                    End If

                End If
            End If


        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Needs both the Delete permission and the capability, then a Yes answer, before
    ''' DeleteOccurence is called. The grid is then reloaded and the old index is reselected.
    ''' </summary>
    Public Sub btnDeleteDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDocuments.Click

        Dim mVendorImageOccurence As Occurence = Nothing
        Dim eventOrActivityType As String

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim selectedRowIndex As Integer = -1
            For i As Integer = 0 To mVendorImageItems.Count - 1
                If dgScannedDocuments.IsSelected(i) = True Then
                    selectedRowIndex = i
                    mVendorImageOccurence = ServiceAgents.Instance.VendorServicesAgent.GetOccurenceAndActivities(mVendorImageItems.Item(i).OccurenceId)
                    Exit For
                End If
            Next i

            If mVendorImageOccurence Is Nothing Then Exit Sub
            If HasPermission(mVendorImageOccurence, "Delete") Then
                If HasCapability(mVendorImageOccurence, "Delete") Then
                    'check for related activities
                    eventOrActivityType = If(TypeOf mVendorImageOccurence Is VendorEvent, "event", "follow-up activity")
                    eventOrActivityType = eventOrActivityType & If(mVendorImageOccurence.FollowupActivities IsNot Nothing AndAlso mVendorImageOccurence.FollowupActivities.Count > 0, " and all activities related to it", "")

                    ' "delete" and the noun phrase are passed as the two format arguments of the
                    ' resource string.
                    Dim prompt As String = String.Format(ResourceManager.GetString(10617D), "delete", eventOrActivityType)
                    If AskQuestion(prompt) = DialogResult.Yes Then
                        ServiceAgents.Instance.VendorServicesAgent.DeleteOccurence(mVendorImageOccurence.OccurenceID)
                        DisplayVendorImageItems()
                        ReselectRow(selectedRowIndex)
                        Me.RaiseVendorInfoChanged(VendorInfoChangedEnum.Documentation)
                    End If
                End If

            End If
        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' ReselectRow is called without an index, so it selects the new row by the Occurence that
    ''' SaveImageAndOccurence left set. Occurence is cleared in Finally, so a later call without an
    ''' index does nothing.
    ''' </summary>
    Public Sub btnScanDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanDocument.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            If ScanDocument() Then
                DisplayVendorImageItems()
                ReselectRow()
                Me.RaiseVendorInfoChanged(VendorInfoChangedEnum.Documentation)
            End If

        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
            Occurence = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the scan handler: reload, reselect by the new occurence's date, raise
    ''' Documentation, then clear Occurence.
    ''' </summary>
    Public Sub btnUploadDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadDocument.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            If UploadDocument() Then
                DisplayVendorImageItems()
                ReselectRow()
                Me.RaiseVendorInfoChanged(VendorInfoChangedEnum.Documentation)
            End If

        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
            Occurence = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Delegates to a temporary frmDocument built with this tab's Mode, which the Using block
    ''' disposes. If the check throws, the control is hidden, the error is reported and False is
    ''' returned.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean


        Using frmStaffHoursWorked As New frmDocument(OccurenceTypeID, Me.Mode)

            Try
                Return frmStaffHoursWorked.CheckPreConditionsOK()
            Catch ex As Exception
                If Me.Visible Then Me.Visible = False
                Me.HandleException(ex)
                Return False
            End Try

        End Using

    End Function
    ''' <summary>
    ''' Rebinding can add or remove the vertical scroll bar, so the Comments width is recalculated.
    ''' </summary>
    Private Sub dgScannedDocuments_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgScannedDocuments.DataSourceChanged
        dgScannedDocuments_SizeChanged(dgScannedDocuments, e)
    End Sub

    ''' <summary>
    ''' The row actions are enabled only when exactly one row is selected; zero or several selected
    ''' rows disable all three.
    ''' </summary>
    Private Sub dgScannedDocuments_SelectionChanged() Handles dgScannedDocuments.SelectionChanged
        Try
            If Me.dgScannedDocuments.SelectedRowCount = 1 Then
                btnViewDocument.Enabled = True
                btnReassignDocuments.Enabled = True
                btnDeleteDocuments.Enabled = True

            Else
                btnViewDocument.Enabled = False
                btnReassignDocuments.Enabled = False
                btnDeleteDocuments.Enabled = False
            End If
        Catch ex As Exception
            MyBase.HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The title is "Documents" when the control sits in a form whose type is named
    ''' frmVendorFolder; otherwise it is the parent form's caption. DefaultButton2 makes No the
    ''' default, so pressing Enter doesn't confirm.
    ''' </summary>
    Private Function AskQuestion(ByVal Prompt As String) As DialogResult

        Dim titleText As String = String.Empty
        If Me.ParentForm IsNot Nothing AndAlso Me.ParentForm.GetType().Name = "frmVendorFolder" Then
            titleText = "Documents"
        Else
            titleText = Me.ParentForm.Text
        End If
        Return MsgBox(Prompt, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, titleText)

    End Function

#End Region
    ''' <summary>
    ''' Gives Comments the width left over after the other three columns and a scroll-bar allowance.
    ''' The allowance is 5/4 of the system scroll-bar width when there are more rows than fit, else
    ''' 4. For example, a 600-pixel grid, three 75-pixel columns and a 17-pixel scroll bar give 600
    ''' - 225 - 21 = 354. Without the scroll bar it is 371, as in BindVendorImageColumns.
    ''' </summary>
    Private Sub dgScannedDocuments_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgScannedDocuments.SizeChanged
        Try
            If dgScannedDocuments.TableStyles.Count > 0 AndAlso dgScannedDocuments.TableStyles(0).GridColumnStyles.Count = 4 Then

                ' Calculate the width of the vertical scroll bar, if displayed.
                Dim scrollBarWidth As Integer = If(dgScannedDocuments.RowCount > dgScannedDocuments.VisibleRowCount, 5 / 4 * System.Windows.Forms.SystemInformation.VerticalScrollBarWidth, 4)
                Dim widthCol1 As Integer = dgScannedDocuments.TableStyles(0).GridColumnStyles(0).Width
                Dim widthCol2 As Integer = dgScannedDocuments.TableStyles(0).GridColumnStyles(1).Width
                Dim widthCol4 As Integer = dgScannedDocuments.TableStyles(0).GridColumnStyles(3).Width

                Dim newWidthCol3 As Integer = dgScannedDocuments.Width - widthCol1 - widthCol2 - widthCol4 - scrollBarWidth
                ' A result of zero or less leaves the Comments width as it was.
                If newWidthCol3 > 0 Then
                    dgScannedDocuments.TableStyles(0).GridColumnStyles(2).Width = newWidthCol3

                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex)
        End Try
    End Sub

End Class
