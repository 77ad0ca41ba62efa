' A user control that lists a vendor's events and activities for one activity category in a grid,
' with a per-row icon chosen by type, and reports the chosen row to its host through RowSelected.
' Initialize loads the follow-up definitions for the current EventActivity and joins their
' external IDs into a list. It then fetches matching events in the contract date range, masks
' comments the staff member may not read, and binds the result. The mbLoading flag keeps
' SelectionChanged quiet while the grid is rebuilt, so Initialize raises the first RowSelected
' itself. Clear drops the binding and the loaded-contract marker.
Imports WIC.Vendor
Imports WIC.Windows.Vendor.VendorEventAlerts
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Security
Imports System.ComponentModel
Imports WIC.Shared
Imports DRALENIA.BPDS.Windows
Imports System.Xml.XPath


Partial Public Class ctlEventsTab

    Inherits UserControl

#Region " Enums "

    ''' <summary>
    ''' Passed unchanged to GetSubTabEventsFollowups to choose which follow-up set a tab lists; NONE
    ''' holds the zero value.
    ''' </summary>
    Public Enum EventActivityType
        NONE ' << DEFAULT >>
        Application
        Claims
        Communications
        ComplianceInvestigation
        Monitoring
        Sanctions
        Training
        OtherActivities
    End Enum

#End Region

#Region " Fields "

    Private mVendorInfo As VendorInfo
    Private mContractStartDate As Date
    Private mContractEndDate As Date
    Private mContract As String
    ''' <summary>
    ''' Replaced on every Initialize call; its EventsFollowups table supplies the EXTERNALID values
    ''' used to query events.
    ''' </summary>
    Private dsEventsFollowups As New DataSet
    ''' <summary>
    ''' Starts True so that selection changes before the first Initialize do not raise RowSelected.
    ''' </summary>
    Private mbLoading As Boolean = True
    ''' <summary>
    ''' Set to mContract only after a successful bind, and reset to an empty string by Clear.
    ''' </summary>
    Private mContractLoaded As String = ""
    ''' <summary>
    ''' Must be assigned before the grid has rows, because CellFormatting indexes it by each row's
    ''' TYPE value.
    ''' </summary>
    Private mIList As System.Windows.Forms.ImageList

    ' mEventActivity could be different from one tab to another
    Private mEventActivity As EventActivityType = EventActivityType.Application
    Private mResourceManager As WIC.Common.ResourceManager

    ''' <summary>
    ''' Column names for grid lookups; apart from Icon, which the control inserts itself, they must
    ''' match columns of the EventsActivities table.
    ''' </summary>
    Public Class dgvCols
        Public Const Icon As String = "Icon"
        Public Const StartDate As String = "StartDate"
        Public Const Description As String = "DESCRIPTION"
        Public Const Comments As String = "Comments"
        Public Const EID As String = "EID"
        Public Const FID As String = "FID"
        Public Const Type As String = "TYPE"
    End Class

#End Region

#Region " Properties "
    <Bindable(False)> _
    <BrowsableAttribute(True)> _
    <DefaultValueAttribute(0)> _
    <[ReadOnly]((False))> _
    <CategoryAttribute("User Defined")> _
    <DesignOnly(False)> _
    <DescriptionAttribute("Select the Type of Tab this is.")> _
    Public Property EventActivity() As EventActivityType
        Get
            Return mEventActivity
        End Get

        Set(ByVal value As EventActivityType)
            mEventActivity = value
        End Set
    End Property

    Public Property IList() As ImageList
        Get
            Return mIList
        End Get
        Set(ByVal Value As ImageList)
            mIList = Value
        End Set
    End Property
    ''' <summary>
    ''' Created on first access and reused afterwards.
    ''' </summary>
    Public ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

#End Region
#Region " Events "
    ''' <summary>
    ''' Raised with Nothing when a load produces no rows.
    ''' </summary>
    Public Event RowSelected(ByVal mCurrentrow As DataGridViewRow)
#End Region


#Region " Private Methods "

    ''' <summary>
    ''' The Icon column check guards formatting that runs before Initialize inserts that column.
    ''' </summary>
    Private Sub dgEventsActivities_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgEventsActivities.CellFormatting
        If dgEventsActivities.Columns("Icon") IsNot Nothing Then
            If e.ColumnIndex = dgEventsActivities.Columns("Icon").Index Then
                ' TYPE is 1-based while the image list is 0-based, so a row with TYPE 3 shows
                ' Images(2).
                e.Value = mIList.Images(CInt(dgEventsActivities.Rows(e.RowIndex).Cells("TYPE").Value) - 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports the row of the first selected cell, and only once loading has finished.
    ''' </summary>
    Private Sub dgEventsActivities_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgEventsActivities.SelectionChanged
        Try
            If Not mbLoading Then
                If dgEventsActivities.SelectedCells.Count > 0 Then
                    RaiseEvent RowSelected(dgEventsActivities.Rows(dgEventsActivities.SelectedCells(0).RowIndex))
                End If
            End If
        Catch ex As Exception
            ' This assumes the control sits on a DRALENIA.BPDS.Windows.Forms.Form; any other
            ' parent makes the cast fail.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub SetUpGridPreLoad()
        dgEventsActivities.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgEventsActivities.RowHeadersVisible = False
    End Sub

#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Setting DataSource to Nothing first allows RowCount to be set, which is not allowed while
    ''' the grid is bound.
    ''' </summary>
    Public Sub Clear()
        mContractLoaded = ""
        dgEventsActivities.DataSource = Nothing
        dgEventsActivities.RowCount = 0
    End Sub
    ''' <summary>
    ''' StartingID defaults to -1, and only positive values are searched for, so the default keeps
    ''' the grid's own initial selection.
    ''' </summary>
    Public Sub Initialize(ByVal vendorinfo As VendorInfo, ByVal contractStartDate As Date, ByVal contractEndDate As Date, ByVal contract As String, Optional ByVal StartingID As Integer = -1)
        Try
            mVendorInfo = vendorinfo
            mContractStartDate = contractStartDate
            mContractEndDate = contractEndDate
            mContract = contract
            SetUpGridPreLoad()
            mbLoading = True
            Dim ds As New DataSet
            Dim bCommentsVisible As Boolean
            Dim sFollowupIDs As String
            Dim dr As DataRow
            Dim sbFollowupIDs As New System.Text.StringBuilder

            dsEventsFollowups = Instance.VendorServicesAgent.GetSubTabEventsFollowups(mEventActivity)
            ' On early exit the grid keeps its previous contents, and the Finally block still
            ' clears mbLoading.
            If dsEventsFollowups Is Nothing OrElse dsEventsFollowups.Tables.Contains("EventsFollowups") = False Then
                Exit Sub
            End If
            ' Each ID is followed by a comma, so external IDs 12 and 15 produce "12,15,"; an empty
            ' table gives "" and is replaced by "-1".
            For Each dr In dsEventsFollowups.Tables("EventsFollowups").Rows
                sbFollowupIDs.Append(dr("EXTERNALID").ToString & ",")
            Next
            sFollowupIDs = sbFollowupIDs.ToString
            If sFollowupIDs = "" Then
                sFollowupIDs = "-1"
            End If

            ' The same ID list is passed for both list arguments.
            ds = Instance.VendorServicesAgent.GetEventsandActivities(mVendorInfo.Vendor.VendorId, sFollowupIDs, sFollowupIDs, contractStartDate, contractEndDate)
            dgEventsActivities.DataSource = Nothing

            ' Removes all earlier columns, including the inserted Icon column, so a repeat
            ' Initialize does not add a second Icon column.
            Me.dgEventsActivities.ColumnCount = 0

            ' The Comments column is shown only if some row has a non-empty comment, and masking
            ' runs only in that case.
            bCommentsVisible = ShowComments(ds.Tables("EventsActivities"))

            If bCommentsVisible = True Then
                SetCommentSecurity(ds.Tables("EventsActivities"))
            End If

            'make the datagridview invisible while we're working with it.
            dgEventsActivities.Visible = False
            'set up the datagridview
            dgEventsActivities.DataSource = ds.Tables("EventsActivities")
            mContractLoaded = mContract
            WIC.Common.DBUtil.SetColumnText(dgEventsActivities)
            dgEventsActivities.Columns(dgvCols.StartDate).DefaultCellStyle.Format = "MM/dd/yyyy"
            dgEventsActivities.Columns(dgvCols.Comments).Visible = bCommentsVisible
            dgEventsActivities.Columns(dgvCols.EID).Visible = False
            dgEventsActivities.Columns(dgvCols.FID).Visible = False
            dgEventsActivities.Columns(dgvCols.Type).Visible = False

            ' Inserted after binding so it sits before the data columns; its cells get their
            ' images in CellFormatting.
            dgEventsActivities.Columns.Insert(0, New DataGridViewImageColumn() With {.Name = dgvCols.Icon, .HeaderText = ""})

            dgEventsActivities.Refresh()

            DataGridViewHelper.modDataGridViewHelper.AutoSizeColsExpandLast(dgEventsActivities, 0) 'pass 0 so the first column size is set from the database (we know it's OK)
            dgEventsActivities.Visible = True
            If dgEventsActivities.Rows.Count > 0 Then
                ' Begins from the row the grid selected on binding, which stays selected if no row
                ' matches StartingID.
                Dim selectedRow As DataGridViewRow = dgEventsActivities.SelectedRows(0)
                If StartingID > 0 Then
                    For Each dgvRow As DataGridViewRow In dgEventsActivities.Rows
                        ' Rows are scanned in order and EID is checked before FID, so the first
                        ' row matching either field wins. For example, StartingID 40 found as the
                        ' FID of row 2 and the EID of row 5 selects row 2.
                        If Not IsDBNull(dgvRow.Cells(dgvCols.EID).Value) AndAlso dgvRow.Cells(dgvCols.EID).Value = StartingID Then
                            selectedRow = dgvRow
                            Exit For
                        End If
                        If Not IsDBNull(dgvRow.Cells(dgvCols.FID).Value) AndAlso dgvRow.Cells(dgvCols.FID).Value = StartingID Then
                            selectedRow = dgvRow
                            Exit For
                        End If
                    Next
                End If

                DataGridViewHelper.modDataGridViewHelper.DisplayRowInCenter(dgEventsActivities, selectedRow.Index)
                selectedRow.Selected = True
                ' Raised directly because mbLoading suppressed the SelectionChanged events caused
                ' by this selection.
                RaiseEvent RowSelected(selectedRow)

            Else
                RaiseEvent RowSelected(Nothing)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' Runs on success, early exit and error alike, so later user selections raise
            ' RowSelected.
            mbLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns True at the first row whose Comments is neither DBNull nor empty; a null or empty
    ''' table gives False.
    ''' </summary>
    Private Function ShowComments(ByVal dtEventsActivities As DataTable) As Boolean
        If Not dtEventsActivities Is Nothing Then
            For Each dr As DataRow In dtEventsActivities.Rows
                If Not TypeOf dr("Comments") Is DBNull AndAlso dr("Comments").ToString.Length > 0 Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Edits the table in place before it is bound. Each row whose TYPE maps to a feature without
    ''' Read permission for the current staff member has its comment replaced by a resource message.
    ''' Prefixing "" turns a DBNull EID into an empty string, so rows without an EID take the 5111
    ''' message and the others take 5110.
    ''' </summary>
    Private Sub SetCommentSecurity(ByRef dtEventsActivities As DataTable)
        If Not dtEventsActivities Is Nothing Then
            For Each dr As DataRow In dtEventsActivities.Rows
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Read, WIC.Windows.Vendor.CheckVendorEventPermissions.LookupFeatureTypeEnum(CInt(dr("TYPE")))) = False Then
                    Dim strComment As String = Nothing
                    If Not String.IsNullOrEmpty(CStr("" & dr("EID"))) Then
                        strComment = String.Format(ResourceManager.GetString(5110), "view", WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FeatureType, CStr(dr("TYPE")), True))
                    Else
                        strComment = String.Format(ResourceManager.GetString(5111), "view", WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FeatureType, CStr(dr("TYPE")), True))
                    End If

                    dr("Comments") = strComment
                End If
            Next
        End If
    End Sub
#End Region

End Class
