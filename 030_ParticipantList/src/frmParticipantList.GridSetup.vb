' Sets up and drives the participant list grid: it maps grid column names to ParticipantListItem
' properties, shows a different column set for each search-scope radio button, shades duplicate
' rows, and turns row selection into the current participant item. Sorting does not reorder the
' grid itself. It sorts mParticipantListItems by the clicked column's DataPropertyName and rebinds
' the grid. This keeps grid row indexes equal to list indexes, which the selection handler depends
' on. DatagridviewSetup rewrites each DataPropertyName to the property's exact name, and the sort
' handler later passes that name to the list. The menu handlers open the batch issue and
' redemption forms, the first two only when the staff member has view permission.
#Region " Imports "

Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Wic.Authentication
Imports Wic.Participant
Imports Wic.FoodInstruments
Imports Wic.Reporting
Imports Wic.CaseloadMgmt
Imports Wic.CertificationMgmt
Imports Wic.LocalCache
Imports Wic.Queue.AppStateListener
Imports Wic.Shared
Imports Wic.SystemManagement
Imports Wic.Inventory
Imports WIC.Windows.LocalCache
Imports Wic.Text
Imports Wic.Breastfeeding

#End Region

#Region " Form Class "

Partial Public Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Columns Name Class "

    ''' <summary>
    ''' Each constant is the Name of a designer column and is used as a key into
    ''' dgParticipantList.Columns. If a constant does not match a column name, the lookups below get
    ''' Nothing and throw when Visible or DisplayIndex is set.
    ''' </summary>
    Private Class Cols
        Public Const STATEWICID As String = "colSTATEWICID"
        Public Const HOUSEHOLDID As String = "colHOUSEHOLDID"
        Public Const LASTNAME As String = "colLASTNAME"
        Public Const FIRSTNAME As String = "colFIRSTNAME"
        Public Const MIDDLEINITIAL As String = "colMIDDLEINITIAL"
        Public Const DATEOFBIRTH As String = "colDATEOFBIRTH"
        Public Const SSN As String = "ColSSN"
        Public Const ONPREMISESDTTM As String = "colONPREMISESDTTM"
        Public Const AGENCYID As String = "colAGENCYID"
        Public Const SERVICESITEID As String = "colSERVICESITEID"
        Public Const WICSTATUS As String = "colWICSTATUS"
        Public Const GENDER As String = "colGENDER"
        Public Const AUTHREPLASTNAME As String = "colAUTHREPLASTNAME"
        Public Const AUTHREPFIRSTNAME As String = "colAUTHREPFIRSTNAME"
        Public Const AUTHREPMIDDLEINITIAL As String = "colAUTHREPMIDDLEINITIAL"
        Public Const DuplicateOf As String = "colDuplicateOf"
        Public Const EXTERNALID As String = "colExternalID"
        Public Const AppointmentTime As String = "colAppointmentTime"
        Public Const AppointmentType As String = "colAppointmentType"
        Public Const Kept As String = "colKept"
        Public Const Resource As String = "colResource"
    End Class

#End Region

#Region " Member Variables "

#End Region

#Region " Controls "

#End Region

#Region " Data Grid Set Up "

    ''' <summary>
    ''' Rebuilds the visible column set and display order from the selected search scope, then
    ''' restores a current row if the grid has none.
    ''' </summary>
    Private Sub SetColumnVisibility()

        '//  Change Column Visibility based on user selection Algorithm
        For Each col As DataGridViewColumn In dgParticipantList.Columns
            '//  Set the current column settings if accidentally hidden
            If col.MinimumWidth > 5 Then
                ' Any column whose MinimumWidth is above 5 is shown again. Columns with a minimum
                ' width of 5 or less keep whatever visibility they already had.
                col.Visible = True
            End If

        Next

        '//  Finally turn off the mandatory columns
        dgParticipantList.Columns(Cols.HOUSEHOLDID).Visible = False
        ' All twelve scope-dependent columns are hidden first, so each case below only has to
        ' switch on its own columns.
        dgParticipantList.Columns(Cols.STATEWICID).Visible = False
        dgParticipantList.Columns(Cols.ONPREMISESDTTM).Visible = False
        dgParticipantList.Columns(Cols.AppointmentTime).Visible = False
        dgParticipantList.Columns(Cols.AppointmentType).Visible = False
        dgParticipantList.Columns(Cols.Kept).Visible = False
        dgParticipantList.Columns(Cols.Resource).Visible = False
        dgParticipantList.Columns(Cols.GENDER).Visible = False
        dgParticipantList.Columns(Cols.AGENCYID).Visible = False
        dgParticipantList.Columns(Cols.SERVICESITEID).Visible = False
        dgParticipantList.Columns(Cols.EXTERNALID).Visible = False
        dgParticipantList.Columns(Cols.SSN).Visible = False

        ' Select Case True runs only the first case whose radio button is checked. If none is
        ' checked, all twelve columns stay hidden. Example: radAgency in LocalAgency mode shows
        ' household, WIC ID, service site and gender.
        Select Case True

            Case radAppointmentsForToday.Checked
                dgParticipantList.Columns(Cols.HOUSEHOLDID).Visible = True
                dgParticipantList.Columns(Cols.STATEWICID).Visible = True
                dgParticipantList.Columns(Cols.AppointmentTime).Visible = True
                dgParticipantList.Columns(Cols.AppointmentType).Visible = True
                dgParticipantList.Columns(Cols.Kept).Visible = True
                dgParticipantList.Columns(Cols.Resource).Visible = True

            Case radOnSite.Checked
                dgParticipantList.Columns(Cols.HOUSEHOLDID).Visible = True
                dgParticipantList.Columns(Cols.STATEWICID).Visible = True
                dgParticipantList.Columns(Cols.ONPREMISESDTTM).Visible = True

            Case radLocal.Checked
                dgParticipantList.Columns(Cols.HOUSEHOLDID).Visible = True
                dgParticipantList.Columns(Cols.STATEWICID).Visible = True
                ' The service site column appears in local scope only when the application runs in
                ' ClinicSite mode.
                If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ClinicSite Then
                    dgParticipantList.Columns(Cols.SERVICESITEID).Visible = True
                End If

            Case radAgency.Checked
                dgParticipantList.Columns(Cols.HOUSEHOLDID).Visible = True
                dgParticipantList.Columns(Cols.STATEWICID).Visible = True
                dgParticipantList.Columns(Cols.SERVICESITEID).Visible = True
                If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalAgency Then
                    dgParticipantList.Columns(Cols.GENDER).Visible = True
                End If

            Case radStatewide.Checked
                dgParticipantList.Columns(Cols.HOUSEHOLDID).Visible = True
                dgParticipantList.Columns(Cols.STATEWICID).Visible = True
                dgParticipantList.Columns(Cols.SERVICESITEID).Visible = True
                dgParticipantList.Columns(Cols.GENDER).Visible = True
                dgParticipantList.Columns(Cols.AGENCYID).Visible = True

            ' External data mode shows the external ID and SSN but leaves the household and WIC ID
            ' columns hidden.
            Case radExternalData.Checked
                dgParticipantList.Columns(Cols.EXTERNALID).Visible = True
                dgParticipantList.Columns(Cols.SSN).Visible = True

        End Select

        '//  Arrange columns based on display order effeciently
        Dim colIndex As Integer = 0
        ' Visible columns get consecutive display positions in collection order. For example, if
        ' only columns 0, 2 and 5 are visible, they get display indexes 0, 1 and 2.
        For count As Integer = 0 To (dgParticipantList.Columns.Count - 1)
            If dgParticipantList.Columns(count).Visible Then
                dgParticipantList.Columns(count).DisplayIndex = colIndex
                colIndex += 1
            End If
        Next

        ' This runs after the renumbering, so in ClinicSite mode the household and WIC ID columns
        ' trade places whatever order they came out in. It also runs when both columns are hidden.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.ClinicSite Then
            '//  Swap the Positions of WICID and HOUSEHOLDID
            Dim tempIndex As Integer = dgParticipantList.Columns(Cols.HOUSEHOLDID).DisplayIndex
            dgParticipantList.Columns(Cols.HOUSEHOLDID).DisplayIndex = _
                dgParticipantList.Columns(Cols.STATEWICID).DisplayIndex
            dgParticipantList.Columns(Cols.STATEWICID).DisplayIndex = _
                tempIndex
        End If

        ' When the grid has lost its current cell or row, the row from CurrentRowIndex is selected
        ' again. A value of -1 means there is no row to restore.
        If dgParticipantList.CurrentCell Is Nothing Or dgParticipantList.CurrentRow Is Nothing Then
            Dim i As Integer = CurrentRowIndex()
            If i <> -1 Then
                SelectGridRow(i)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets up formats, the external ID header and the property bindings. It must run before
    ''' binding, because AutoGenerateColumns is switched off here.
    ''' </summary>
    Private Sub DatagridviewSetup()
        dgParticipantList.Columns(Cols.AppointmentTime).DefaultCellStyle.Format = "hh:mm tt"
        ' The external ID column's header text comes from a business rule rather than the
        ' designer.
        dgParticipantList.Columns(Cols.EXTERNALID).HeaderText = Wic.LocalCache.BusinessRules.GetExternalIDName()
        dgParticipantList.Columns(Cols.DATEOFBIRTH).DefaultCellStyle.Format = "MM/dd/yyyy"
        '// Do not alow auto generation of columns
        dgParticipantList.AutoGenerateColumns = False

        '//  Make sure that all the columns in the data grid view's Data Property Name has the
        '//  Property name from the type string exactly (Case Sensitive)
        Dim classProperties() As System.Reflection.PropertyInfo = _
                GetType(ParticipantListItem).GetProperties
        ' Properties are keyed by lower-case name so that column bindings match regardless of
        ' case. Two properties differing only in case would make Add throw.
        Dim classPropertyNames As New Generic.Dictionary(Of String, System.Reflection.PropertyInfo)
        For Each propInfo As System.Reflection.PropertyInfo In classProperties
            classPropertyNames.Add(propInfo.Name.ToLower, propInfo)
        Next

        For Each column As DataGridViewColumn In dgParticipantList.Columns
            Dim tmpprop As String = (column.DataPropertyName).ToLower
            ' A column whose DataPropertyName matches no property keeps the name it already had.
            If classPropertyNames.ContainsKey(tmpprop) Then
                column.DataPropertyName = classPropertyNames(tmpprop).Name
            Else
                Dim errorstr As String = tmpprop
            End If

            ' The header shares the same style object as the cells, so the header shows the cell
            ' formatting. A later change to either style also shows in the other.
            column.HeaderCell.Style = column.DefaultCellStyle
        Next

    End Sub

    ''' <summary>
    ''' A row is white when its DuplicateOf cell is Nothing or empty text, and Gainsboro otherwise.
    ''' </summary>
    Private Sub Colorize()
        '//  Make the entries that do not contain duplicates white/
        '//  and making all the duplicate entries with color that is a shadow white gray
        '//  I go to all the trouble to make it Black and White so that the screen has that 
        '//  XEROX Look. Otherwise, black jaggies on the white screen would discourage usage
        '//  of this feature. This is based on the user feedback from their experience 
        '//  reviewing the actual feature.
        For Each current As DataGridViewRow In dgParticipantList.Rows
            If current.Cells(Cols.DuplicateOf).Value Is Nothing OrElse _
                current.Cells(Cols.DuplicateOf).Value.ToString = "" Then
                current.DefaultCellStyle.BackColor = Color.White
            Else
                current.DefaultCellStyle.BackColor = Color.Gainsboro
            End If
        Next

    End Sub

#End Region

#Region " Grid Event Handlers "

    ''' <summary>
    ''' The selected grid row index is used directly as an index into mParticipantListItems. This is
    ''' only correct because sorting reorders that list and rebinds the grid.
    ''' </summary>
    Private Sub dgParticipantList_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgParticipantList.SelectionChanged

        Try

            Me.Cursor = Cursors.WaitCursor
            Dim current As Integer = CurrentRowIndex()

            ' mPreviousRowIndex skips the reload when the selection moves between cells of the
            ' same row.
            If current <> mPreviousRowIndex Then

                ' An index outside the list, or a list that is Nothing, clears the current item
                ' instead of throwing.
                If current >= 0 AndAlso Not mParticipantListItems Is Nothing AndAlso
                   current < mParticipantListItems.Count Then
                    mParticipantListItem = mParticipantListItems.Item(current)
                Else
                    mParticipantListItem = Nothing
                End If

                ' Participant details are reloaded only while the details panel is visible.
                If pnlParticipantDetails.Visible Then
                    RefreshParticipantItem()
                    DisplayDetails()
                End If

                ' The index is read again after the refresh, so the stored value is the row that
                ' is current after RefreshParticipantItem and DisplayDetails have run.
                mPreviousRowIndex = CurrentRowIndex()

            End If

            ' EnableDisable runs on every selection change, including moves within the same row.
            EnableDisable()

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sorts by reordering the bound list rather than letting the grid sort, so row indexes keep
    ''' matching list positions.
    ''' </summary>
    Private Sub dgParticipantList_ColumnHeaderMouseClick(ByVal sender As Object, _
                            ByVal e As DataGridViewCellMouseEventArgs) Handles dgParticipantList.ColumnHeaderMouseClick

        Try
            ' Clicks whose column index is not below the column count are ignored.
            If e.ColumnIndex >= dgParticipantList.Columns.Count Then Exit Sub
            Dim clickedColumn As DataGridViewColumn = dgParticipantList.Columns(e.ColumnIndex)
            ' Any edit is committed and the current cell cleared before the data source is
            ' replaced. If clearing the cell throws, the sort is dropped without a message.
            If dgParticipantList.CurrentCell IsNot Nothing Then
                Dim currentRow As DataGridViewRow = _
                    dgParticipantList.Rows(dgParticipantList.CurrentCell.RowIndex)
                Dim currentItem As Wic.Participant.ParticipantListItem = _
                    DirectCast(currentRow.DataBoundItem, ParticipantListItem)
                dgParticipantList.EndEdit()
                Try
                    dgParticipantList.CurrentCell = Nothing
                Catch ex As Exception
                    Exit Sub
                End Try
            End If

            ' In Programmatic mode the grid does not sort on its own. Only the glyph and the list
            ' sort below take effect.
            If clickedColumn.SortMode <> DataGridViewColumnSortMode.Programmatic Then
                clickedColumn.SortMode = DataGridViewColumnSortMode.Programmatic
            End If

            ' The direction toggles from the clicked column's glyph: no glyph gives ascending,
            ' ascending gives descending, and descending gives ascending.
            Dim direction As ListSortDirection = ListSortDirection.Ascending
            If clickedColumn.HeaderCell.SortGlyphDirection <> SortOrder.None Then
                direction = (If(clickedColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending, _
                                ListSortDirection.Descending, ListSortDirection.Ascending))
            End If

            '//  When changing sort order, reset the column sort images
            For Each col As DataGridViewColumn In dgParticipantList.Columns
                If col.Index <> clickedColumn.Index Then
                    col.HeaderCell.SortGlyphDirection = SortOrder.None
                End If
            Next

            '//  Sort the Participant list base on the current grid column. 
            mParticipantListItems.Sort(clickedColumn.DataPropertyName, _
                                       If(direction = ListSortDirection.Ascending, _
                                            DRALENIA.BPDS.DataAccess.SortDirection.Ascending, _
                                            DRALENIA.BPDS.DataAccess.SortDirection.Descending))

            ' Clearing and resetting DataSource makes the grid read the items again in their new
            ' order.
            dgParticipantList.DataSource = Nothing
            dgParticipantList.DataSource = mParticipantListItems
            clickedColumn.HeaderCell.SortGlyphDirection = (If(direction = ListSortDirection.Ascending, 
                                                      SortOrder.Ascending, SortOrder.Descending))

        Catch ex As Exception
            ' Sort failures are shown with the full exception text instead of going through
            ' HandleException.
            MsgBox("Sort Error in DataGridView" & ControlChars.CrLf & ControlChars.CrLf & ex.ToString)
        End Try
    End Sub

#End Region

#Region " UMEs On Click Shortcut "

    ''' <summary>
    ''' When the box is empty, the caret is put at position 0, so typing starts at the beginning
    ''' rather than where the click landed.
    ''' </summary>
    Private Sub umeStateWicID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStateWicID.Click
        If umeStateWicID.Text.Length = 0 Then umeStateWicID.Select(0, 0)
    End Sub

    Private Sub umeHouseholdID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHouseholdID.Click
        If umeHouseholdID.Text.Length = 0 Then umeHouseholdID.Select(0, 0)
    End Sub

    Private Sub umePAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePAN.Click
        If umePAN.Text.Length = 0 Then umePAN.Select(0, 0)
    End Sub

#End Region

#Region " Grid Event"

    ''' <summary>
    ''' Only the current cell's value is copied, as text. The True argument keeps the data on the
    ''' clipboard after the application exits. Modifiers must be exactly Control, so Ctrl+Shift+C is
    ''' not handled here.
    ''' </summary>
    Private Sub dgParticipantList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgParticipantList.KeyDown
        If (e.KeyCode = Keys.C) AndAlso (e.Modifiers = Keys.Control) Then
            If Not dgParticipantList.CurrentCell Is Nothing AndAlso Not dgParticipantList.CurrentCell.Value Is Nothing Then
                Clipboard.SetDataObject(dgParticipantList.CurrentCell.Value.ToString, True)
            End If
        End If
    End Sub

#End Region

#Region " Menu Event Handlers "

    ''' <summary>
    ''' Without VIEW access to the batch issue resolution feature, the user gets resource message
    ''' 5109 filled with the access level and feature name, and no form opens.
    ''' </summary>
    Private Sub miBatchIssueResolution_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miBatchIssueResolution.Click
        Try

            If Not (Wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission( _
                Wic.Security.AccessLevelTypeEnum.VIEW, _
                CType(Wic.Security.FeatureTypeEnum.BATCH_ISSUE_RESOLUTION, Wic.Security.FeatureTypeEnum))) Then

                MsgBox(Wic.Common.ResourceManager.GetString(5109D, New String() {"View", "Batch Issue Resolution"}), MsgBoxStyle.Exclamation, Me.Text)
                Return
            End If

            Me.Cursor = Cursors.WaitCursor
            ' One form instance is reused while it is open. A new one is created only when there
            ' is none yet or the old one has been disposed.
            If mBatchIssueResolutionForm Is Nothing OrElse mBatchIssueResolutionForm.IsDisposed Then
                mBatchIssueResolutionForm = New frmBatchIssueResolution()
            End If

            mBatchIssueResolutionForm.Show()
            mBatchIssueResolutionForm.BringToFront()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The permission check uses the same BATCH_ISSUE_RESOLUTION feature as the resolution menu.
    ''' Only the feature name in the message differs.
    ''' </summary>
    Private Sub miBatchIssueHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miBatchIssueHistory.Click
        Try
            If Not (Wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(
                Wic.Security.AccessLevelTypeEnum.VIEW, _
                CType(Wic.Security.FeatureTypeEnum.BATCH_ISSUE_RESOLUTION, Wic.Security.FeatureTypeEnum))) Then

                MsgBox(Wic.Common.ResourceManager.GetString( _
                        5109D, _
                        New String() {"View", _
                                      "Batch Issue History"}), _
                       MsgBoxStyle.Exclamation, Me.Text)
                Return
            End If

            Me.Cursor = Cursors.WaitCursor
            If mBatchHistoryForm Is Nothing OrElse mBatchHistoryForm.IsDisposed Then
                mBatchHistoryForm = New frmBatchIssueHistory()
            End If

            ' The history form takes this form's icon before it is shown.
            mBatchHistoryForm.Icon = Me.Icon
            mBatchHistoryForm.Show()
            mBatchHistoryForm.BringToFront()
        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The redemptions form is modal and is disposed when the Using block ends, so each click
    ''' creates a new instance.
    ''' </summary>
    Private Sub miViewServiceRedemptions_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miViewServiceSiteRedemptions.Click

        Using redemptionsForm As New Wic.Windows.FoodInstruments.frmEBTViewServiceSiteRedemptions()

            redemptionsForm.ShowDialog()
        End Using
    End Sub

#End Region

End Class

#End Region
