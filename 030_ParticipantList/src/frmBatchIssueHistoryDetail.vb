' Shows the benefit rows of one batch issue in a grid and lets the user filter them, check rows,
' and start void, reprint, export, detail and receipt-confirmation actions on them. The row-taking
' constructor copies the batch header into labels and stores the batch ID. Load then calls
' DisplayGridData, which fetches that batch's detail dataset and binds its first table. The text
' box and both combo boxes filter only by toggling Row.Visible, and each one resets the others, so
' the shared SkipFilter flag keeps those resets from filtering again. Void and reprint gather the
' IDs of checked non-error rows, open a modal dialog, and on OK reload and refilter the grid.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Windows.Common
Imports WIC.Windows.Common.DataGridViewHelper
Imports WIC.Windows.Participant
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Common.modDBHelper
Imports WIC.Common.HelpIntegration
Imports WIC.Security
Imports WIC.Shared.Security
Public Class frmBatchIssueHistoryDetail


  ''' <summary>
  ''' Column Name values used to address grid cells by name. They must match the grid's column
  ''' names, or the by-name cell lookups throw.
  ''' </summary>
  Private Class dgvCols
    Public Shared Selected As String = "colSelected"
    Public Shared foodinstrumentid As String = "colfoodinstrumentid"
    Public Shared SerialNO As String = "colSerialNO"
    Public Shared voideddate As String = "colvoideddate"
    Public Shared voidreason As String = "colvoidreason"
    Public Shared statewicid As String = "colstatewicid"
    Public Shared householdid As String = "colhouseholdid"
    Public Shared Firstusedate As String = "colFirstusedate"
    Public Shared lastusedate As String = "collastusedate"
    Public Shared printedFDTU As String = "colprintedFDTU"
    Public Shared FullName As String = "colFullName"
    Public Shared confirmed As String = "colconfirmed"
    Public Shared Details As String = "colDetails"
    Public Shared ErrorTxt As String = "colErrorTxt"
    Public Shared foodinstrumentsetid As String = "colfoodinstrumentsetid"
  End Class

#Region " Windows Form Designer generated code "

  Private Sub frmBatchIssueHistoryDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Try
      ' In SpiritDesignMode, skip all help setup and data loading.
      If WIC.Common.modDBHelper.SpiritDesignMode Then Return

      DGV.AutoGenerateColumns = False

      ' The help file depends on application mode: RightToLeft and Server each get their own path,
      ' and any other mode keeps the designer's HelpNamespace. The topic keyword below is set in
      ' every mode.
      If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.RightToLeft Then
        'SPanish FI help
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Spanish, WIC.Common.HelpIntegration.MainExecutableModeEnum.WinPartSpanishFI)

      ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Server Then
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Spanish, WIC.Common.HelpIntegration.MainExecutableModeEnum.WinPart)

      End If

      HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
      HelpProvider1.SetHelpKeyword(Me, "95900")

      ' Rows must be bound before the combo indexes are set. Setting them raises
      ' SelectedIndexChanged, and because PreviousConfIndex and PreviousRowIndex start at -1,
      ' index 0 counts as a change and makes every row visible.
      DisplayGridData()

      'Initialize to all rows
      cboConfirm.SelectedIndex = 0
      cboRowType.SelectedIndex = 0

      ' Runs after binding, so the action buttons reflect the loaded row count.
      SetButtonsState()

    Catch ex As Exception
      ' Any load failure is reported and the form is closed, not left half-initialised.
      HandleException(ex, Text)
      Me.Close()
    End Try
  End Sub

  Private Sub frmBatchIssueHistoryDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    ' Escape is routed through the Close button handler. A form-level KeyDown sees keys only when
    ' the form receives them, for example with KeyPreview on.
    If e.KeyData = Keys.Escape Then btnClose_Click(sender, e)

  End Sub
#End Region
  'Class-level Variables
  Private mAgencyID As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
  ''' <summary>
  ''' Agency and clinic of the logged-in staff member, read once when the form object is created.
  ''' </summary>
  Private mClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
  ''' <summary>
  ''' Agency and clinic taken from the batch row in the constructor and passed to the reprint
  ''' dialog. They stay "" when the row holds nulls.
  ''' </summary>
  Private mSelectedAgencyID As String = ""
  Private mSelectedClinicID As String = ""
  ''' <summary>
  ''' Batch whose details are loaded. It stays 0 when the parameterless constructor is used, so
  ''' DisplayGridData then requests batch 0.
  ''' </summary>
  Private mBatchIssueID As Int32 = 0
  ''' <summary>
  ''' Replaced with a freshly fetched dataset on each DisplayGridData call.
  ''' </summary>
  Private mdsBatchIssueHistory As WIC.FoodInstruments.dsBatchIssueHistoryDetails = New dsBatchIssueHistoryDetails
  ''' <summary>
  ''' Supplies the message text shown when the user lacks Full food-instrument permission in void
  ''' and reprint.
  ''' </summary>
  Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
  Private mACC As WIC.Windows.Common.AgencyClinicComboBoxController
  Private MSearch_Userid As String = CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
  ''' <summary>
  ''' Batch void reason copied from the header row, or "" when it is null.
  ''' </summary>
  Private mVoidReason As String
  ''' <summary>
  ''' Last combo indexes that were applied. The handlers compare against these to ignore a
  ''' reselection of the same entry.
  ''' </summary>
  Private PreviousRowIndex As Integer = -1
  Private PreviousConfIndex As Integer = -1
  ''' <summary>
  ''' Guard set while one filter resets the others, so the handlers raised by those resets only
  ''' record their index and return.
  ''' </summary>
  Private SkipFilter As Boolean = False

  Private Sub SetButtonsState()
    '--------------------------------------------------------------
    'Purpose: Set state of the Action buttons based on whether the grid has rows

    '--------------------------------------------------------------
    Dim TrueState As Boolean = DGV.Rows.Count > 0

    ' All three actions are enabled or disabled together, from whether the grid has any rows.
    btnVoidChecked.Enabled = TrueState
    btnReprintChecked.Enabled = TrueState
    btnExport.Enabled = TrueState

  End Sub

  Private Sub DisplayGridData()
    '------------------------------------------------------------------------
    'Purpose: Bind the Dataset to the DataGridView
    '------------------------------------------------------------------------
    Try
      ' Unbinding before the fetch means the grid is empty, not stale, if the service call throws.
      DGV.DataSource = Nothing

      ' Always refetches from the service by mBatchIssueID, so the grid reflects changes made by
      ' the void, reprint and confirmation dialogs.
      mdsBatchIssueHistory = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetBatchIssueHistoryDetail(mBatchIssueID)

      DGV.AutoGenerateColumns = False
      ' Only the first table of the dataset is shown. Columns come from the designer because
      ' auto-generation is off.
      DGV.DataSource = mdsBatchIssueHistory.Tables(0)

      'set column headers alignment to middle center
      AutoAlign(DGV, False)

      '-- Set readonly status depending on state.
      DGV.ReadOnly = False

      ' Rebinding recreates the rows, so this loop must run after every bind. It fills the Details
      ' cell with its button text and makes the check box cell editable.
      Dim Row As DataGridViewRow
      For Each Row In DGV.Rows
        Row.Cells(dgvCols.Details).Value = "Details"
        Row.Cells(dgvCols.Selected).ReadOnly = False
      Next

    Catch ex As Exception
      ' On failure the grid is left empty before the error is reported.
      DGV.DataSource = Nothing
      HandleException(ex, Text)

    End Try

  End Sub

  Public Sub New()
    'Paramerterless contsructor for testing only.
    InitializeComponent()

  End Sub


  ''' <summary>
  ''' Fills the header labels from the selected batch history row. A null field becomes an empty
  ''' label, and dates use the short date format.
  ''' </summary>
  Public Sub New(ByVal R As dsBatchIssueHistory.BatchIssueHistoryRow)
    '------------------------------------------------------------------------
    'Purpose: Override constructor to pass the parent R form.
    '------------------------------------------------------------------------
    InitializeComponent()

    ' Stored for DisplayGridData, which Load calls after construction. The void, reprint and
    ' confirmation dialogs also use it.
    mBatchIssueID = R.BatchIssueID

    lblBatchIssueID.Text = R.BatchIssueID.ToString
    lblNumberOfChecks.Text = If(R.IsNumberOfChecksNull, "", R.NumberOfChecks.ToString)
    lblIssueDate.Text = If(R.IsdtIssueDateNull, "", R.dtIssueDate.ToShortDateString)
    lblIssuedBy.Text = If(R.IsIssuedByNull, "", R.IssuedBy)
    lblVoidedBy.Text = If(R.IsVoidedUserNull, "", R.VoidedUser)
    lblVoidedDate.Text = If(R.IsdtVoidedDateNull, "", R.dtVoidedDate.ToShortDateString)
    mVoidReason = If(R.IsVoidReasonNull, "", R.VoidReason)

    ' One Filters variable is rebuilt for the agency lookup and again for the service site lookup.
    Dim Criteria As Filters
    '-- set description of the agency
    Dim LRD As LocalReferenceData = New LocalReferenceData

    ' Agency name is looked up in local reference data by AgencyId. When no match is found, the
    ' raw ID is shown instead.
    If R.IsAgencyIDNull Then
      lblAgency.Text = ""
    Else
      mSelectedAgencyID = R.AgencyID
      Dim sa As Agencies = New Agencies
      Criteria = New Filters
      Criteria.Add(New Filter("AgencyId", OperatorType.Equal, R.AgencyID), ComparerType.And)
      LRD.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, sa, Criteria, False)
      If sa.Count > 0 Then
        lblAgency.Text = sa(0).Name
      Else
        lblAgency.Text = mSelectedAgencyID
      End If
      sa = Nothing
    End If

    '-- set description of the Service Site.
    If R.IsClinicIDNull Then
      lblClinic.Text = ""
    Else
      ' The service site lookup filters on both AgencyId and ServiceSiteId, and falls back to
      ' showing the raw clinic ID when nothing matches.
      mSelectedClinicID = R.ClinicID

      Dim sa As ServiceSites = New ServiceSites
      Criteria = New Filters
      Criteria.Add(New Filter("AgencyId", OperatorType.Equal, R.AgencyID), ComparerType.And)
      Criteria.Add(New Filter("ServiceSiteId", OperatorType.Equal, R.ClinicID), ComparerType.And)
      LRD.GetData(LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, sa, Criteria, False)
      If sa.Count > 0 Then
        lblClinic.Text = sa(0).Name
      Else
        lblClinic.Text = mSelectedClinicID
      End If
      sa = Nothing
    End If

  End Sub

#Region "Export"

  Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles btnExport.Click

    ' The Finally block restores the default cursor on every path, including cancel and error.
    Me.Cursor = Cursors.WaitCursor

    Try

      'Get the file dialog to get the file name and path
      Dim FileName As String
      Dim sfD As SaveFileDialog = New SaveFileDialog
      sfD.Filter = "Excel files (*.xlsx)|*.xlsx"
      If sfD.ShowDialog() = DialogResult.OK Then
        FileName = sfD.FileName
      Else
        ' Cancelling the save dialog leaves the Try. Nothing is written, and the cursor is still
        ' reset in Finally.
        Exit Try
      End If

      ' An unbound copy of the grid is built so that export follows the current filter and can
      ' change cell text without touching the bound data.
      Dim TDGV As DataGridView = New DataGridView
      TDGV.Columns.Clear()
      Dim col As DataGridViewColumn
      For Each col In DGV.Columns
            TDGV.Columns.Add(col.Name, col.HeaderText)
      Next
      TDGV.Rows.Clear()
      Dim row As DataGridViewRow
      Dim Index As Integer
      For Each row In DGV.Rows
            ' Rows hidden by any filter are skipped, so only what the user currently sees is
            ' exported.
            If Not row.Visible Then Continue For
            Index = TDGV.Rows.Add
            For i As Integer = 0 To row.Cells.Count - 1
                ' The check is by position: when the column at index 10 reads "Enter", the export
                ' shows "N/A". Reordering the grid's columns changes which column this hits.
                If i = 10 AndAlso row.Cells(i).Value.ToString.Trim = "Enter" Then
                    TDGV.Rows(Index).Cells(i).Value = "N/A"
                Else
                    TDGV.Rows(Index).Cells(i).Value = row.Cells(i).Value
                End If
            Next
        Next
      Dim colArr() As Integer = New Integer() {}
      Dim HeaderArr() As String = New String() {}

      Dim dtp As DatasetExcelConversion = New DatasetExcelConversion
      ' The selection, Details, void reason, set ID and benefit ID columns are hidden in the copy
      ' before it is handed to the converter.
      TDGV.Columns(dgvCols.Selected).Visible = False
      TDGV.Columns(dgvCols.Details).Visible = False
      TDGV.Columns(dgvCols.voidreason).Visible = False
      TDGV.Columns(dgvCols.foodinstrumentsetid).Visible = False
      TDGV.Columns(dgvCols.foodinstrumentid).Visible = False

      ' Writes the copy to the chosen .xlsx path, passing the two empty arrays.
      dtp.ConvertDgvToFile(TDGV, HeaderArr, colArr, FileName, False, False)


    Catch ex As Exception
      HandleException(ex, Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub
#End Region
#Region "Details"

  ''' <summary>
  ''' Opens the check details window for the current row. A row with benefit ID "0" is an error row
  ''' and only shows its error text.
  ''' </summary>
  Private Sub ShowDetails()

    Me.Cursor = Cursors.WaitCursor

    Try

      ' Without a current cell there is no row to read.
      If DGV.CurrentCell Is Nothing Then Exit Try

      Dim R As DataGridViewRow = DGV.Rows(DGV.CurrentCell.RowIndex)
      Dim StateWicID As String = R.Cells(dgvCols.statewicid).Value.ToString
      Dim Id As String = R.Cells(dgvCols.foodinstrumentid).Value.ToString
      If Id = "0" Then
        'Show the error message
        MsgBox(R.Cells(dgvCols.ErrorTxt).Value.ToString, , Text)
        Exit Try
      End If

      ' The participant's whole set and benefit histories are fetched, then narrowed on the
      ' client: first to this benefit ID, then to the set that benefit belongs to.
      Dim FoodInstrumentSets As FISetHistoryItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFISetHistory(StateWicID)
      Dim FoodInstruments As FIHistoryItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFIHistory(StateWicID)

      Dim Criteria As Filters = New Filters
      Dim Fld As Filter = New Filter("FoodInstrumentID", OperatorType.Equal, Id)
      Criteria.Add(Fld, ComparerType.And)

      FoodInstruments = CType(FoodInstruments.Search(Criteria), WIC.FoodInstruments.FIHistoryItems)

      ' Uses the set ID of the first matching benefit. If the search finds none, indexing (0)
      ' throws and the error goes to HandleException.
      Fld = New Filter("FoodInstrumentSetID", OperatorType.Equal, FoodInstruments(0).FoodInstrumentSetID)
      Criteria.Clear()
      Criteria.Add(Fld, ComparerType.And)

      FoodInstrumentSets = CType(FoodInstrumentSets.Search(Criteria), WIC.FoodInstruments.FISetHistoryItems)

      Dim frmCheckDetails As frmCheckDetails = New frmCheckDetails

      frmCheckDetails.SelectedCheckSet = FoodInstrumentSets(0)
      frmCheckDetails.SelectedCheck = FoodInstruments(0)
      ' Shown modeless with Show, so this form stays usable while the details window is open.
      frmCheckDetails.Show()

    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub

  ''' <summary>
  ''' Opens the receipt confirmation dialog for the current row. Only rows whose confirmed cell has
  ''' text are eligible.
  ''' </summary>
  Private Sub ShowConfirmation()

    Me.Cursor = Cursors.WaitCursor

    Try

      If DGV.CurrentCell Is Nothing Then Exit Try

      Dim R As DataGridViewRow = DGV.Rows(DGV.CurrentCell.RowIndex)
      Dim Id As String = R.Cells(dgvCols.confirmed).Value.ToString
      If Id = "" Then Exit Try

      Dim frmReceiptConfirmation As New frmBatchIssueReceiptConfirmation()
      frmReceiptConfirmation.Icon = Me.Icon
      frmReceiptConfirmation.StateWicId = R.Cells(dgvCols.statewicid).Value.ToString
      frmReceiptConfirmation.FoodInstrumentSetID = CInt(R.Cells(dgvCols.foodinstrumentsetid).Value)
      ' The batch ID is parsed back from the label, which the constructor filled from
      ' BatchIssueID.
      frmReceiptConfirmation.BatchID = CInt(lblBatchIssueID.Text)
      frmReceiptConfirmation.IssuedDate = lblIssueDate.Text
      frmReceiptConfirmation.IssuedBy = lblIssuedBy.Text
      ' On OK the data is reloaded and the text filter reapplied. FilterGrid also resets both
      ' combo filters to all rows.
      If frmReceiptConfirmation.ShowDialog = DialogResult.OK Then
        DisplayGridData()
        FilterGrid()
      End If
      ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
      frmReceiptConfirmation.Dispose()

    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub
#End Region
#Region "Void"

  ''' <summary>
  ''' Guards run in this order: Add permission on batch issue resolution, batch not already voided
  ''' (void date label empty), Full food-instrument permission. Only when all pass are the checked
  ''' rows collected.
  ''' </summary>
  Private Sub btnVoidChecked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVoidChecked.Click
    Me.Cursor = Cursors.WaitCursor

    Try
      Dim msg As String
      If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.BatchIssueResolution) Then
        msg = "You need Add or Full permission for Batch Issue Resolution."
        MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
      ElseIf lblVoidedDate.Text <> "" Then
        msg = "Batch has already been Voided."
        MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
      ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.FoodInstrument) Then
        'Find out which selected row is an error row and remove it from the array
        Dim cntvoid As Integer = 0
        Dim cntAll As Integer = 0
        Dim fArr As List(Of Integer) = New List(Of Integer)()
        Dim voidDate As String = ""
        Dim r As DataGridViewRow
        ' A row counts as checked when its first cell holds "1". Hidden rows are included, so a
        ' checked row that a filter has hidden is still collected.
        For Each r In DGV.Rows
          If r.Cells(0).Value.ToString = "1" Then
            cntAll += 1
            'Only add rows without errors
            Dim fiId As String = r.Cells(dgvCols.foodinstrumentid).Value.ToString
            Dim error_text As String = r.Cells(dgvCols.ErrorTxt).Value.ToString
            ' Holds the void date of the last checked row seen. It is only tested when exactly one
            ' row is checked.
            voidDate = r.Cells(dgvCols.voideddate).Value.ToString
            ' Error rows (benefit ID "0" or with error text) are counted in cntAll but left out of
            ' the ID list. Example: three checked rows, one of them an error row, gives cntAll 3,
            ' cntvoid 2 and two IDs.
            If fiId <> "0" AndAlso error_text = "" Then
              fArr.Add(CInt(fiId))
              cntvoid += 1
            End If
          End If
        Next
        If cntAll > 0 Then
          ' The already-voided message covers only a single checked row. With several checked
          ' rows, voided ones go on to the dialog.
          If cntAll = 1 AndAlso voidDate <> "" Then
            msg = "Checked benefit has already been Voided."
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
          ElseIf cntvoid = 0 Then
            msg = "Checked row(s) is an Error row. Please check rows that are not Error rows to Void."
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
          Else
            Dim fList() As Integer = fArr.ToArray
            ' The void dialog receives the batch ID, the count of valid rows and their benefit
            ' IDs. On OK the grid is reloaded and the text filter reapplied.
            Using frm As frmBatchIssueVoid = New frmBatchIssueVoid(mBatchIssueID, cntvoid, False, fList)
              frm.Icon = Me.Icon
              If frm.ShowDialog = DialogResult.OK Then
                DisplayGridData()
                FilterGrid()
              End If
              frm.Dispose()
            End Using
          End If
        Else
          MsgBox("Please check a benefit row to Void.", , Me.Text)
        End If

      Else
        MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5034)), MsgBoxStyle.Exclamation, Me.Text)
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub
#End Region
#Region "DGV"

  Private Sub dgv_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV.CellBeginEdit
    Try
      'Only the selected (checkbox) column is editable, so cancel any other edit.
      If e.ColumnIndex <> DGV.Columns(dgvCols.Selected).Index Then
        e.Cancel = True
      End If

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  ''' <summary>
  ''' Header double-clicks (row -1) are ignored. Setting CurrentCell first makes ShowDetails read
  ''' the clicked row.
  ''' </summary>
  Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
    Try
      'Show the Details
      If e.RowIndex < 0 Then Exit Try
      DGV.CurrentCell = DGV.Rows(e.RowIndex).Cells(e.ColumnIndex)
      ShowDetails()

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
    Try
      'Filter the Grid
      FilterGrid()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  ''' <summary>
  ''' Shows rows whose name, serial number, household ID or state ID contains the filter text,
  ''' ignoring case. For example, "smi" matches "Smith". An empty filter shows every row.
  ''' </summary>
  Private Sub FilterGrid()
    ' Reentry guard: this returns at once while a combo handler is resetting txtFilter.
    If SkipFilter Then Exit Sub
    Try
      ' With the guard set, resetting both combos to 0 here makes their handlers just record index
      ' 0 and return, without filtering.
      SkipFilter = True
      cboRowType.SelectedIndex = 0 'Initialize to all rows
      cboConfirm.SelectedIndex = 0 'Initialize to all rows
      '-- Setup the variables
      Dim SearchTxt As String = txtFilter.Text.ToUpper
      ' The current cell is cleared before rows are hidden, because DataGridView throws when asked
      ' to hide the row holding the current cell.
      DGV.CurrentCell = Nothing

      Dim R As DataGridViewRow
      For Each R In DGV.Rows
        ' Rows with no serial number value, such as a placeholder row, are left as they are.
        If R.Cells(dgvCols.SerialNO).Value Is Nothing Then Continue For
        If SearchTxt = "" OrElse _
          (R.Cells(dgvCols.FullName).Value.ToString.ToUpper.Contains(SearchTxt) OrElse _
          R.Cells(dgvCols.SerialNO).FormattedValue.ToString.ToUpper.Contains(SearchTxt) OrElse _
          R.Cells(dgvCols.householdid).FormattedValue.ToString.ToUpper.Contains(SearchTxt) OrElse _
          R.Cells(dgvCols.statewicid).FormattedValue.ToString.ToUpper.Contains(SearchTxt)) Then
          R.Visible = True
          ' The first matching row becomes current, so the context menu and details actions have a
          ' row to work on.
          If DGV.CurrentCell Is Nothing Then DGV.CurrentCell = R.Cells(dgvCols.SerialNO)
        Else
          R.Visible = False
        End If
      Next

    Finally
      ' There is no Catch here. The guard is always cleared, and any exception reaches the calling
      ' handler's Catch.
      SkipFilter = False
    End Try

  End Sub

  ''' <summary>
  ''' Clicks on the Details button open check details, and clicks on the confirmed cell open receipt
  ''' confirmation. Header clicks and other columns are ignored.
  ''' </summary>
  Private Sub DGV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellContentClick
    Try
      If e.RowIndex < 0 Then Exit Try

      Select Case e.ColumnIndex
        Case DGV.Columns(dgvCols.Details).Index
          ShowDetails()
        Case DGV.Columns(dgvCols.confirmed).Index
          ShowConfirmation()
      End Select

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  ''' <summary>
  ''' Filters rows by confirmation state: 0 shows all, 1 shows unvoided rows still marked "Enter"
  ''' (missing), 2 shows rows with other confirmation text (returned).
  ''' </summary>
  Private Sub cboConfirm_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboConfirm.SelectedIndexChanged
    If SkipFilter Then
      ' When changed by another filter's reset, only the index is recorded, so the user
      ' reselecting that same entry later does nothing.
      PreviousConfIndex = cboConfirm.SelectedIndex
      Exit Sub
    End If
    If PreviousConfIndex = cboConfirm.SelectedIndex Then Exit Sub

    Try
      SkipFilter = True
      ' Clearing the text filter raises TextChanged, but FilterGrid returns at once because the
      ' guard is set.
      txtFilter.Text = ""
      Select Case cboConfirm.SelectedIndex
        Case 0
          'All Rows
          Dim R As DataGridViewRow
          For Each R In DGV.Rows
            R.Visible = True
          Next
        Case 1
          '-- Missing since Receipt Confirmation Returned field is blank
          cboRowType.SelectedIndex = 0 'Initialize to all rows
          ' The current cell is cleared before rows are hidden, for the same reason as in
          ' FilterGrid.
          DGV.CurrentCell = Nothing

          For Each R As DataGridViewRow In DGV.Rows
            Dim ConfTxt As String = ""
            If R.Cells(dgvCols.confirmed).Value IsNot Nothing Then
              ConfTxt = R.Cells(dgvCols.confirmed).Value.ToString
            End If
            ' A null void date is treated as "", so that row counts as not voided.
            Dim VoidDate As String = If(R.Cells(dgvCols.voideddate).Value, "").ToString
            If ConfTxt.Trim = "Enter" AndAlso VoidDate = "" Then
              R.Visible = True
            Else
              R.Visible = False
            End If
          Next
        Case 2
          '-- Returned since Receipt Confirmation Returned field is NOT blank
          cboRowType.SelectedIndex = 0 'Initialize to all rows
          DGV.CurrentCell = Nothing

          For Each R As DataGridViewRow In DGV.Rows
            Dim ConfTxt As String = R.Cells(dgvCols.confirmed).Value.ToString
            ' Blank and "Enter" rows are both hidden. Only rows with actual confirmation text stay
            ' visible.
            If ConfTxt = "" OrElse ConfTxt.Trim = "Enter" Then
              R.Visible = False
            Else
              R.Visible = True
            End If
          Next
      End Select
      PreviousConfIndex = cboConfirm.SelectedIndex

    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      SkipFilter = False
    End Try
  End Sub
  ''' <summary>
  ''' Filters rows by type using the confirmed cell: 1 shows rows with text there (benefit rows), 2
  ''' shows rows left blank (error rows). These split every row into exactly one of the two groups.
  ''' </summary>
  Private Sub cboRowType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRowType.SelectedIndexChanged
    If SkipFilter Then
      ' Same guard handling as cboConfirm: when another filter resets this combo, only the new
      ' index is recorded.
      PreviousRowIndex = cboRowType.SelectedIndex
      Exit Sub
    End If
    If PreviousRowIndex = cboRowType.SelectedIndex Then Exit Sub
    Try
      SkipFilter = True
      txtFilter.Text = ""

      Select Case cboRowType.SelectedIndex
        Case 0
          'All Rows
          Dim R As DataGridViewRow
          For Each R In DGV.Rows
            R.Visible = True
          Next
        Case 1
          '-- Food Instruments
          cboConfirm.SelectedIndex = 0 'Initialize to all rows
          DGV.CurrentCell = Nothing

          For Each R As DataGridViewRow In DGV.Rows
            Dim ConfTxt As String = ""
            If R.Cells(dgvCols.confirmed).Value IsNot Nothing Then
              ConfTxt = R.Cells(dgvCols.confirmed).Value.ToString
            End If
            If ConfTxt.Trim = "" Then
              R.Visible = False
            Else
              R.Visible = True
            End If
          Next
        Case 2
          '-- Errors
          cboConfirm.SelectedIndex = 0 'Initialize to all rows
          DGV.CurrentCell = Nothing

          For Each R As DataGridViewRow In DGV.Rows
            Dim ConfTxt As String = ""
            If R.Cells(dgvCols.confirmed).Value IsNot Nothing Then
              ConfTxt = R.Cells(dgvCols.confirmed).Value.ToString
            End If

            If ConfTxt.Trim = "" Then
              R.Visible = True
            Else
              R.Visible = False
            End If
          Next
      End Select
      PreviousRowIndex = cboRowType.SelectedIndex

    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      SkipFilter = False
    End Try
  End Sub

  ''' <summary>
  ''' The check-above and check-below menu items need a current row as their anchor, so the menu is
  ''' cancelled without one.
  ''' </summary>
  Private Sub cmnuDGV_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmnuDGV.Opening
    Try

      If DGV.CurrentCell Is Nothing Then e.Cancel = True

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  Private Sub cmnuDGV_CheckAbove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_CheckAbove.Click
    Try
      CheckUnCheckContextMenu(True)

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub
  Private Sub cmnuDGV_UncheckAbove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_UncheckAbove.Click
    Try
      CheckUnCheckContextMenu(False)

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  Private Sub cmnuDGV_CheckBelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_CheckBelow.Click
    Try
      CheckUnCheckContextMenu(True, True)

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  Private Sub cmnuDGV_UncheckBelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDGV_UncheckBelow.Click
    Try
      CheckUnCheckContextMenu(False, True)

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  ''' <summary>
  ''' Sets the selection cell to 1 or 0 for every row from the top down to the current row, or from
  ''' the current row to the bottom, both inclusive. A cell's Visible is false when its row is
  ''' hidden, so filtered-out rows in range are left unchanged. Example: current row 3 with Below
  ''' False touches rows 0 to 3.
  ''' </summary>
  Private Sub CheckUnCheckContextMenu(ByVal Checked As Boolean, Optional Below As Boolean = False)
    If DGV.CurrentCell Is Nothing Then Exit Sub

    Dim currow As Integer = DGV.CurrentCell.RowIndex
    Dim SelectValue As Integer = If(Checked, 1, 0)

    For Each Row As DataGridViewRow In DGV.Rows
      If Row.Cells(dgvCols.Details).Visible Then
        If Below Then
          If Row.Index >= currow Then Row.Cells(dgvCols.Selected).Value = SelectValue
        Else
          If Row.Index <= currow Then Row.Cells(dgvCols.Selected).Value = SelectValue
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Unlike the context menu, this sets every row, including rows hidden by a filter. The 1 and 0
  ''' values match the "1" test in void and reprint.
  ''' </summary>
  Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
    Try
      Dim SelectValue As Integer = If(chkSelectAll.Checked, 1, 0)

      For Each row As DataGridViewRow In DGV.Rows
        row.Cells(dgvCols.Selected).Value = SelectValue
      Next
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub
#End Region
#Region "Reprint"

  ''' <summary>
  ''' Uses the same permission and voided-batch guards as void. In addition it collects the distinct
  ''' household IDs of the valid checked rows, plus the batch's agency and clinic, for the reprint
  ''' dialog.
  ''' </summary>
  Private Sub btnReprintChecked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReprintChecked.Click
    Me.Cursor = Cursors.WaitCursor

    Try
      Dim msg As String
      If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.BatchIssueResolution) Then
        msg = "You need Add or Full permission for Batch Issue Resolution."
        MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
      ElseIf lblVoidedDate.Text <> "" Then
        msg = "Batch has already been Voided and Reprinted."
        MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
      ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.FoodInstrument) Then

        'Find out which selected row is an error row and remove it from the array
        Dim cntAll As Integer = 0
        Dim cntvoid As Integer = 0
        Dim fArr As List(Of Integer) = New List(Of Integer)()
        Dim PArr As List(Of String) = New List(Of String)()
        Dim r As DataGridViewRow
        Dim voidDate As String = ""
        For Each r In DGV.Rows
          ' Checked rows are found through the Selected column by name. Hidden rows are included,
          ' as in void.
          If r.Cells(dgvCols.Selected).Value.ToString = "1" Then
            cntAll += 1
            'Only add rows without errors
            Dim FiID As String = r.Cells(dgvCols.foodinstrumentid).Value.ToString
            Dim PID As String = r.Cells(dgvCols.householdid).Value.ToString
            Dim error_text As String = r.Cells(dgvCols.ErrorTxt).Value.ToString
            voidDate = r.Cells(dgvCols.voideddate).Value.ToString
            If FiID <> "0" AndAlso error_text = "" Then
              fArr.Add(CInt(FiID))
              ' Households are added once each. Example: valid checked rows in households 101, 101
              ' and 205 give three benefit IDs and the households {101, 205}.
              If Not PArr.Contains(PID) Then
                PArr.Add(PID)
              End If
              cntvoid += 1
            End If
          End If
        Next

        If cntAll > 0 Then
          If cntAll = 1 AndAlso voidDate <> "" Then
            msg = "Checked benefit has already been Voided."
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
          ElseIf cntvoid = 0 Then
            msg = "Checked row(s) is an Error row. Please check rows that are not Error rows to Reprint."
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
          Else
            Dim fList() As Integer = fArr.ToArray
            Using frm As frmBatchIssueOptionsReprint = New frmBatchIssueOptionsReprint(mBatchIssueID, False, fList, mSelectedAgencyID, mSelectedClinicID, PArr.ToArray)
              frm.Icon = Me.Icon
              ' On OK this form reloads and refilters, then asks its owner to reload too. This
              ' requires the form to have been shown with a frmBatchIssueHistory owner; otherwise
              ' FH is Nothing and the call ends in the Catch.
              If frm.ShowDialog = DialogResult.OK Then
                DisplayGridData()
                FilterGrid()
                Dim FH As frmBatchIssueHistory = CType(Me.Owner, frmBatchIssueHistory)
                FH.DisplayGridData()
              End If
              frm.Dispose()
            End Using
          End If
        Else
          MsgBox("Please check a benefit row to Reprint.", , Me.Text)
        End If

      Else
        MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5036)), MsgBoxStyle.Exclamation, Me.Text)
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub
#End Region
#Region "Button events"

  Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Try
      Close()

    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

#End Region

End Class
