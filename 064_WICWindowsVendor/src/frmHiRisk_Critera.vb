' Windows Forms dialog that lists high-risk vendor criteria in a grid, lets the user edit them in
' place or through a details dialog, and saves the changed ones through the vendor service agent.
' LoadGrid fills mCrits and the grid either from a fiscal-year snapshot or from the current
' criteria. After that the grid cells are the working copy, and GetCritFromRow and
' WriteRowfromCrit move values between rows and HighRiskCriteria objects. HandleSortOrderChanged
' keeps sort orders contiguous when one row moves, and RenumberSortOrder does the same before
' saving; rows whose Tip is "TOT" are left out of both. The edit-begin, validating, double-click
' and closing handlers share bFormDirty, mRowIsInEditMode and mRowIsInSortEditMode, and Mode and
' FiscalYear are read at load and edit time, so they must be set before the form is shown.
Imports WIC.Windows.Common
Imports WIC.Windows.Common.DataGridViewHelper
Imports WIC.Common
Imports WIC.Common.UtilityClass
Imports WIC.Common.InputValidator
Imports WIC.Vendor
Imports WIC.Common.ResourceManager
Imports WIC.Common.ResourceManager.ResourceIdentifier
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Rule

Public Class frmHiRisk_Critera

#Region " BORDER LINE: do not modify contents of this region in source editor "

    ''' <summary>
    ''' Each shared field describes one grid column (data property, type, column kind, visibility,
    ''' editability, format, alignment). frm_Load hands this type to DgvColDescription.Setup to
    ''' build dgv's columns, and every other method reaches a cell by the descriptor's Name.
    ''' </summary>
    Private Class dgvCols
        'dataPropertyName, DataType, ColType, Visibility, ColWidth, ReadOnly, CellFormat
        Public Shared HighRiskCriteriaID As New DgvColDescription("HighRiskCriteriaID", TypeCode.Int32, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Hidden, 1, DgvColDescription.Editability.Editable, "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared Name As New DgvColDescription("Name", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.[ReadOnly], "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared AutoAssign As New DgvColDescription("Auto_Assign", TypeCode.Boolean, DgvColDescription.ColumnType.CheckBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.Editable, "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared [Operator] As New DgvColDescription("Operator", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.[ReadOnly], "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared Value As New DgvColDescription("Value", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.Editable, "", DgvColDescription.Alignment.MiddleRight, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared Tip As New DgvColDescription("Tip", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.[ReadOnly], "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "TIP")
        Public Shared Factor As New DgvColDescription("Factor", TypeCode.Decimal, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.Editable, "#0.####", DgvColDescription.Alignment.MiddleRight, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared Include As New DgvColDescription("Include", TypeCode.Boolean, DgvColDescription.ColumnType.CheckBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.Editable, "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared SortOrder As New DgvColDescription("Sort_Order", TypeCode.UInt16, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.Editable, "#", DgvColDescription.Alignment.MiddleRight, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        Public Shared Description As New DgvColDescription("Description", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Visible, 1, DgvColDescription.Editability.Editable, "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
        ''' <summary>
        ''' Hidden column that holds each row's number format; WriteRowfromCrit also applies it to
        ''' the Value cell, and dgv_CellValidating reads it to decide rounding.
        ''' </summary>
        Public Shared ValueFormat As New DgvColDescription("ValueFormat", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Hidden, 1, DgvColDescription.Editability.Editable, "", DgvColDescription.Alignment.NotSet, False, DataGridViewColumnSortMode.NotSortable, Nothing, "")
    End Class

#End Region


    ''' <summary>
    ''' Tip code passed to the constructor; when non-empty, frm_Load opens the matching criterion
    ''' straight away and then saves and closes.
    ''' </summary>
    Dim mPreloadedTip As String
    ''' <summary>
    ''' Set by any edit that reaches the grid; it is cleared only after a successful save, and
    ''' FormClosing checks it to offer saving.
    ''' </summary>
    Dim bFormDirty As Boolean = False
    ''' <summary>
    ''' Criteria as loaded, keyed by HighRiskCriteriaID. On save, btnOK_Click looks up each grid
    ''' row's ID here, so every row's ID must be present or Dictionary.Item throws.
    ''' </summary>
    Dim mCrits As New Dictionary(Of Integer, HighRiskCriteria)
    Dim styWhite As New DataGridViewCellStyle
    Dim styGrey As New DataGridViewCellStyle
    Friend HelpProvider1 As New HelpProvider

    ''' <summary>
    ''' An empty Tip gives the normal interactive form; any other value switches frm_Load to the
    ''' single-criterion path.
    ''' </summary>
    Public Sub New(Optional ByVal Tip As String = "")

        ' This call is required by the Windows Form Designer.
        Me.Cursor = Cursors.WaitCursor
        Try

            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            mPreloadedTip = Tip
        Catch ex As Exception
            ' Failures during InitializeComponent are reported, and the cursor is restored in
            ' Finally either way.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "Properties"
    Private mMode As FormModeTypeEnum
    ''' <summary>
    ''' Setting the mode immediately reconfigures the buttons through AccessControl, so it must be
    ''' set after construction, when the buttons exist.
    ''' </summary>
    Public Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mMode = Value
            AccessControl()
        End Set
    End Property

    Private mFiscalYear As String
    ''' <summary>
    ''' A four-character value makes LoadGrid load that year's criteria and makes double-click
    ''' editing do nothing; "" means current criteria.
    ''' </summary>
    Public Property FiscalYear() As String
        Get
            ' Normalises Nothing to "" so callers can test Length and compare with "" without a
            ' null check.
            If mFiscalYear Is Nothing Then
                mFiscalYear = ""
            End If
            Return mFiscalYear
        End Get
        Set(ByVal Value As String)
            mFiscalYear = Value
        End Set
    End Property
#End Region

    Private mResourceManager As New WIC.Common.ResourceManager

    ''' <summary>
    ''' Holds the edited row's original sort order while its SortOrder cell is being edited, or -1;
    ''' dgv_CellValidating uses it as the old value for HandleSortOrderChanged.
    ''' </summary>
    Private mRowIsInSortEditMode As Integer = -1
    ''' <summary>
    ''' Holds the sort order of the row whose cell is being edited (not its index), or -1 when no
    ''' edit is open; the edit button and double click do nothing while it is set.
    ''' </summary>
    Private mRowIsInEditMode As Integer = -1
    ''' <summary>
    ''' Ends as the number of loaded criteria minus one (LoadGrid starts it at -1 and adds one per
    ''' item) and is passed to the details dialog.
    ''' </summary>
    Private mMaxSortOrder As Integer

    ''' <summary>
    ''' ViewOnly hides OK and disables Edit, so Cancel, labelled Close, is the only way out. Usage
    ''' hides OK but labels Cancel "OK". Every other mode shows OK as the default button.
    ''' </summary>
    Private Sub AccessControl()
        Select Case mMode
            Case FormModeTypeEnum.ViewOnly
                btnEdit.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = "Close"
                Me.AcceptButton = btnCancel
            Case FormModeTypeEnum.Usage
                btnOK.Visible = False
                btnCancel.Text = "OK"
                Me.AcceptButton = btnCancel
            Case Else
                btnOK.Visible = True
                btnCancel.Text = "Cancel"
                Me.AcceptButton = btnOK
        End Select
    End Sub
    Private Sub frmHiRisk_Critera_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        ' Unsaved edits prompt before closing. Yes validates and tries to save, and the close is
        ' still cancelled if the save did not clear bFormDirty. Cancel keeps the form open, and
        ' any other answer lets it close without saving.
        If bFormDirty Then
            Select Case MsgBox("Would you like to save your changes?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Me.Text)
                Case MsgBoxResult.Yes
                    If ValidateChildren() Then
                        ' btnOK_Click calls Me.Close itself; by then bFormDirty is already False,
                        ' so this handler does not prompt again.
                        btnOK_Click(Nothing, Nothing)
                    End If
                    If bFormDirty Then e.Cancel = True
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Help for the form opens by topic ID in the help file found under the application's
            ' base directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Main, HelpIntegration.MainExecutableModeEnum.Normal)

            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "31100")

            ' In preloaded-tip mode the form is shrunk to 10x10 so only the details dialog opened
            ' below is really visible.
            If mPreloadedTip <> "" Then Me.Width = 10 : Me.Height = 10

            ' Columns must exist before LoadGrid adds rows, and AutoSizeCols runs afterwards so
            ' widths fit the loaded data.
            DgvColDescription.Setup(dgv, GetType(dgvCols), True, True, False)

            LoadGrid()

            AutoSizeCols(dgv, 0)

            If mPreloadedTip <> "" Then
                For i As Integer = 0 To dgv.Rows.Count - 1
                    ' Finds the first row whose Tip matches the preloaded tip and opens the
                    ' details dialog for it alone.
                    If dgv.Rows(i).Cells(dgvCols.Tip.Name).Value = mPreloadedTip Then
                        Dim Crit As HighRiskCriteria = GetCritFromRow(dgv.Rows(i))
                        ' The old sort order is kept so the other rows can be shifted if the
                        ' dialog changes it.
                        Dim Owas As Integer = Crit.SortOrder
                        Dim frm As New frmHiRisk_CriteriaDetails(Crit, mMaxSortOrder)
                        frm.StartPosition = FormStartPosition.CenterScreen
                        If frm.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                            Dim row As DataGridViewRow = dgv.Rows(i)
                            WriteRowfromCrit(row, Crit)
                            ' The new sort order is read back from the row after WriteRowfromCrit,
                            ' and i is passed so this row itself is not shifted.
                            HandleSortOrderChanged(CInt(row.Cells(dgvCols.SortOrder.Name).Value), Owas, i)
                        End If
                        frm.Dispose()
                        ' Save and close run whether or not the dialog was cancelled; the save
                        ' sends only criteria whose grid values differ from the loaded ones.
                        btnOK_Click(Nothing, Nothing)
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns False at the first row whose Description is Nothing or empty, after moving the
    ''' current cell there and showing a message, so the user lands on the cell to fix.
    ''' </summary>
    Private Function DgvIsValid() As Boolean
        For i As Integer = 0 To dgv.Rows.Count - 1
            If dgv.Rows(i).Cells(dgvCols.Description.Name).Value Is Nothing OrElse dgv.Rows(i).Cells(dgvCols.Description.Name).Value = "" Then
                dgv.CurrentCell = dgv.Rows(i).Cells(dgvCols.Description.Name)
                Dim msg As String = "An entry is required for the Description."
                MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' When OK is hidden (ViewOnly or Usage), the Cancel path runs first, closing with
        ' DialogResult.Cancel.
        If Not btnOK.Visible Then
            btnCancel.PerformClick()
        End If

        ' Saving needs Update access to high-risk criteria management; without it only a message
        ' is shown and the form stays open.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Vendor_HighRiskCriteriaManagement) Then

            Me.Cursor = Cursors.WaitCursor
            Try
                ' Sort orders are made contiguous before validation and comparison, so renumbered
                ' rows count as changed.
                RenumberSortOrder()

                If Not DgvIsValid() Then Exit Sub

                Dim Crits As New HighRiskCriterias

                For i As Integer = 0 To dgv.Rows.Count - 1
                    Dim FromDataGrid As HighRiskCriteria = GetCritFromRow(dgv.Rows(i))
                    ' Pairs each grid row with the object loaded for the same ID.
                    Dim Operative As HighRiskCriteria = mCrits.Item(FromDataGrid.HighRiskCriteriaID)
                    ' The comparison uses HighRiskCriteria's <> operator. Only rows it reports as
                    ' different are copied into the loaded object and sent, so an unchanged grid
                    ' makes no service call.
                    If FromDataGrid <> Operative Then
                        ReadCritFromRow(Operative, dgv.Rows(i))
                        Crits.Add(Operative)
                    End If
                Next
                If Crits.Count > 0 Then
                    Instance.VendorServicesAgent().SaveHighRiskCriterias(Crits)
                End If

                ' Cleared before Close so FormClosing does not ask again.
                bFormDirty = False

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.FiscalYear = ""
                Me.Close()

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        Else
            MsgBox("You do not have sufficient permission to Modify High Risk Vendor Criteria.  Please contact your supervisor.", MsgBoxStyle.Exclamation, "Modify High Risk Vendor Criteria")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds sort orders as 1..n following the current order. Rows are keyed in a SortedList by
    ''' their sort order, and a duplicate key is bumped by 0.001 until it is free, so ties keep grid
    ''' order. For example, values 3, 1, 3 get keys 3, 1, 3.001 and become 2, 1, 3. "TOT" rows are
    ''' not added and keep their values.
    ''' </summary>
    Private Sub RenumberSortOrder()
        Dim SL As New SortedList(Of Decimal, DataGridViewRow)
        For I As Integer = 0 To dgv.Rows.Count - 1
            Dim row = dgv.Rows(I)
            Dim oWas As Decimal = row.Cells(dgvCols.SortOrder.Name).Value
            Do While SL.ContainsKey(oWas)
                oWas = CDec(oWas + 0.001)
            Loop
            If row.Cells(dgvCols.Tip.Name).Value <> "TOT" Then SL.Add(oWas, row)
        Next

        Dim oNew As Integer = 1
        For Each row In SL.Values
            row.Cells(dgvCols.SortOrder.Name).Value = oNew
            oNew += 1
        Next
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Only Normal mode may edit; other modes raise a Halt business exception with resource
            ' message 5109 filled with "edit" and the feature name.
            If Me.Mode <> FormModeTypeEnum.Normal Then
                Dim errString As String = String.Format(mResourceManager.GetString(5109), _
                                                             "edit", "High Risk Vendor Criteria")
                RaiseBusinessException(LevelTypeEnum.Halt, errString, "", "")
            End If

            'If in process of editing -Skip:
            If mRowIsInEditMode <> -1 Then Exit Sub


            If dgv.CurrentCell Is Nothing Then
                Exit Sub
            End If

            ' The dialog edits a fresh object built from the current row; the grid changes only if
            ' the dialog is not cancelled.
            Dim Crit As HighRiskCriteria = GetCritFromRow(dgv.Rows(dgv.CurrentCell.RowIndex))
            Dim frm As New frmHiRisk_CriteriaDetails(Crit, mMaxSortOrder)
            Dim Owas As Integer = Crit.SortOrder
            If frm.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                WriteRowfromCrit(dgv.Rows(dgv.CurrentCell.RowIndex), Crit)
                ' Other rows shift around the new sort order, with the current row excluded by its
                ' index.
                HandleSortOrderChanged(Crit.SortOrder, Owas, dgv.CurrentCell.RowIndex)
                bFormDirty = True
            End If
            frm.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick

        ' ViewOnly ignores double clicks silently, while a user without update permission gets a
        ' message.
        If Mode = FormModeTypeEnum.ViewOnly Then
            Exit Sub
        End If

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Vendor_HighRiskCriteriaManagement) Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Header clicks (RowIndex -1) are ignored, as are double clicks while a cell edit
                ' is open or a fiscal-year snapshot is shown.
                If e.RowIndex >= 0 Then
                    If mRowIsInEditMode <> -1 Then Exit Sub
                    If Me.FiscalYear.Length = 4 Then
                        Exit Sub
                    End If
                    Dim Crit As HighRiskCriteria = GetCritFromRow(dgv.Rows(e.RowIndex))
                    Dim Owas As Integer = Crit.SortOrder
                    ' Edit markers are reset before the dialog so validation state from a previous
                    ' edit does not carry over.
                    mRowIsInSortEditMode = -1
                    mRowIsInEditMode = -1
                    Dim frm As New frmHiRisk_CriteriaDetails(Crit, mMaxSortOrder)
                    frm.StartPosition = FormStartPosition.CenterScreen
                    If frm.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                        ' The edited values go to the current cell's row, while the shifting
                        ' excludes e.RowIndex; both are the clicked row after a normal double
                        ' click.
                        Dim row As DataGridViewRow = dgv.Rows(dgv.CurrentCell.RowIndex)
                        WriteRowfromCrit(row, Crit)
                        HandleSortOrderChanged(CInt(row.Cells(dgvCols.SortOrder.Name).Value), Owas, e.RowIndex)
                        bFormDirty = True
                    End If
                    frm.Dispose()
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        Else
            MsgBox("You do not have sufficient permission to Edit High Risk Vendor Criteria.  Please contact your supervisor.", MsgBoxStyle.Exclamation, "Edit High Risk Vendor Criteria")
        End If
    End Sub

    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError
        Try

            ' The grid's own conversion error is suppressed and replaced by the form's
            ' invalid-value message for that column.
            e.Cancel = True
            RaiseInvalidError(e.ColumnIndex)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgv_CellValidating(ByVal sender As Object, _
           ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
           Handles dgv.CellValidating
        Try

            ' Row-header validation (ColumnIndex < 0) has nothing to check.
            If e.ColumnIndex < 0 Then Exit Sub
            Select Case dgv.Columns(e.ColumnIndex).Name
                Case dgvCols.Value.Name

                    ' The row's ValueFormat decides whether decimals are kept: a format with no
                    ' "." rounds the value.
                    Dim sFormat As String = CStr(dgv.Rows(e.RowIndex).Cells(dgvCols.ValueFormat.Name).Value)

                    Dim vout As Decimal = 0
                    Dim str As String = "0"
                    ' Empty input is rejected as required. Otherwise any "%" is stripped, so
                    ' "12.5%" parses as 12.5, and with format "#0" it is rounded to 12
                    ' (Decimal.Round rounds half to even).
                    If e.FormattedValue Is Nothing OrElse e.FormattedValue.ToString.Trim = "" Then
                        e.Cancel = True
                        RaiseRequiredError(e.ColumnIndex)
                    Else
                        str = e.FormattedValue.ToString().Replace("%", "")
                    End If

                    If Decimal.TryParse(str, vout) Then
                        If Not sFormat.Contains(".") Then vout = Decimal.Round(vout)
                        ' Accepted range is -999,999,999 to 999,999,999 after rounding.
                        If vout < -999999999 OrElse vout > 999999999 Then
                            e.Cancel = True
                            RaiseInvalidError(e.ColumnIndex)
                        End If
                    Else
                        e.Cancel = True
                        RaiseInvalidError(e.ColumnIndex)
                    End If
                    ' The parsed, possibly rounded number is written back and the editor text is
                    ' reformatted, so the cell shows exactly what will be saved.
                    dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = vout
                    If dgv.EditingControl IsNot Nothing Then
                        dgv.EditingControl.Text = (vout).ToString(sFormat)
                    End If
                Case dgvCols.SortOrder.Name
                    ' Only an edit that CellBeginEdit marked as a sort-order edit is handled. The
                    ' typed number becomes the new position, and the marker (the row's old sort
                    ' order) is the old one, so other rows shift to make room.
                    If mRowIsInSortEditMode > 0 Then
                        Dim i As Integer
                        If Int32.TryParse(CStr(e.FormattedValue), i) Then
                            HandleSortOrderChanged(CInt(i), mRowIsInSortEditMode, e.RowIndex)
                        Else
                            e.Cancel = True
                            If e.FormattedValue = "" Then
                                RaiseRequiredError(e.ColumnIndex)
                            Else
                                RaiseInvalidError(e.ColumnIndex)
                            End If
                        End If
                        ' Exit Sub still runs the Finally block, which clears the markers when the
                        ' value was accepted.
                        Exit Sub
                    End If
                Case dgvCols.Factor.Name
                    Dim vout As Decimal = 0
                    Dim str As String = "0"
                    ' Grey Factor cells belong to "TOT" rows, which WriteRowfromCrit made
                    ' read-only, so they are not validated.
                    If dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Gainsboro Then
                        Exit Sub
                    ElseIf dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing Then
                        If dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim <> "" Then
                            str = CStr(e.FormattedValue)
                        End If
                    End If
                    If Decimal.TryParse(str, vout) Then
                        ' Factor must lie between 0 and 9,999,999 inclusive.
                        If vout < 0 OrElse vout > 9999999 Then
                            e.Cancel = True
                            RaiseInvalidError(e.ColumnIndex)
                        End If
                    Else
                        e.Cancel = True
                        If str = "" Then
                            RaiseRequiredError(e.ColumnIndex)
                        Else
                            RaiseInvalidError(e.ColumnIndex)

                        End If
                    End If
                    ' Stores the parsed Decimal so the cell holds a number rather than the typed
                    ' text.
                    dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = vout
                    If dgv.EditingControl IsNot Nothing Then
                        dgv.EditingControl.Text = (vout).ToString
                    End If
                Case dgvCols.Description.Name
                    If dgv.CurrentCell.Value IsNot Nothing Then
                        ' Descriptions longer than 1000 characters are rejected.
                        If e.FormattedValue.Length > 1000 Then
                            e.Cancel = True : RaiseInvalidError(e.ColumnIndex)
                        End If
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Edit markers are cleared only when the value is accepted; a rejected value keeps the
            ' edit open with its markers, which blocks the dialog edits meanwhile.
            If Not e.Cancel Then
                mRowIsInSortEditMode = -1
                mRowIsInEditMode = -1
            End If

        End Try
    End Sub

    ''' <summary>
    ''' The grid reuses editing controls, so all three key filters are removed before the one for
    ''' this column is added; otherwise handlers would pile up and stray filters would apply to
    ''' other columns.
    ''' </summary>
    Private Sub dgv_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv.EditingControlShowing
        Try

            If dgv.CurrentCell IsNot Nothing Then
                RemoveHandler e.Control.KeyPress, AddressOf CheckValue
                RemoveHandler e.Control.KeyPress, AddressOf CheckFactor
                RemoveHandler e.Control.KeyPress, AddressOf CheckSortOrder

                Select Case dgv.Columns(dgv.CurrentCell.ColumnIndex).Name.ToUpper
                    Case dgvCols.Value.Name.ToUpper
                        AddHandler e.Control.KeyPress, AddressOf CheckValue
                        ' The editor gets a white background even when the cell itself is shown
                        ' grey.
                        e.CellStyle.BackColor = SystemColors.Window
                    Case dgvCols.Factor.Name.ToUpper
                        AddHandler e.Control.KeyPress, AddressOf CheckFactor
                        e.CellStyle.BackColor = SystemColors.Window
                    Case dgvCols.SortOrder.Name.ToUpper
                        AddHandler e.Control.KeyPress, AddressOf CheckSortOrder
                        e.CellStyle.BackColor = SystemColors.Window
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds resource message 10043 with "{Control Label}" replaced by the column header and
    ''' raises it as a Halt business exception.
    ''' </summary>
    Private Sub RaiseInvalidError(ByVal ColumnIndex As Integer)
        Dim resMgr As New ResourceManager()
        Dim ctrLabel As String = dgv.Columns(ColumnIndex).HeaderText
        Dim errString As String = resMgr.GetString(10043) _
                                  .Replace("{Control Label}", ctrLabel)
        RaiseBusinessException(LevelTypeEnum.Halt, errString, "", "")
    End Sub

    ''' <summary>
    ''' Same as RaiseInvalidError but with resource message 10024, used when a value is missing.
    ''' </summary>
    Private Sub RaiseRequiredError(ByVal ColumnIndex As Integer)
        Dim resMgr As New ResourceManager()
        Dim ctrLabel As String = dgv.Columns(ColumnIndex).HeaderText
        Dim errString As String = resMgr.GetString(10024) _
                                 .Replace("{Control Label}", ctrLabel)
        RaiseBusinessException(LevelTypeEnum.Halt, errString, "", "")
    End Sub

    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
        Try
            ' ViewOnly cancels edits silently; any other non-Normal mode cancels with message
            ' 5109.
            If Mode = FormModeTypeEnum.ViewOnly Then
                e.Cancel = True
                Exit Sub
            End If

            If Me.Mode <> FormModeTypeEnum.Normal Then
                Dim errString As String = String.Format(mResourceManager.GetString(5109), _
                                                             "edit", "High Risk Vendor Criteria")
                e.Cancel = True
                RaiseBusinessException(LevelTypeEnum.Halt, errString, "", "")
            End If

            ' Records the row's current sort order as the edit marker; for the SortOrder column it
            ' also becomes the old value used when validation moves the row.
            mRowIsInEditMode = dgv.Rows(e.RowIndex).Cells(dgvCols.SortOrder.Name).Value

            Select Case dgv.Columns(e.ColumnIndex).Name
                Case dgvCols.SortOrder.Name
                    mRowIsInSortEditMode = mRowIsInEditMode
            End Select
            ' Opening any editor marks the form dirty, even if the value ends up unchanged.
            bFormDirty = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Moves one row from OldSO to NewSO by shifting every other non-"TOT" row in the closed range
    ''' between them by one step. Moving 5 to 2 gives L=2, H=5, Direction +1, so rows at 2, 3, 4
    ''' become 3, 4, 5. Moving 2 to 5 turns 3, 4, 5 into 2, 3, 4. CurrentRow is a grid index, and
    ''' that row is never shifted.
    ''' </summary>
    Public Sub HandleSortOrderChanged(ByVal NewSO As Integer, ByVal OldSO As Integer, ByVal CurrentRow As Integer)
        If NewSO <> OldSO Then

            Dim L As Integer = Math.Min(NewSO, OldSO)
            Dim H As Integer = Math.Max(NewSO, OldSO)

            Dim Direction As Integer = If(NewSO < OldSO, 1, -1)

            For Each row As DataGridViewRow In dgv.Rows
                If CurrentRow <> row.Index Then
                    If row.Cells(dgvCols.Tip.Name).Value = "TOT" Then Continue For
                    Dim oTry As Integer = row.Cells(dgvCols.SortOrder.Name).Value
                    If oTry >= L And oTry <= H Then

                        row.Cells(dgvCols.SortOrder.Name).Value = oTry + Direction
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears and refills the grid and mCrits from one of two sources, chosen by FiscalYear length.
    ''' </summary>
    Private Sub LoadGrid()
        dgv.Rows.Clear()

        Dim Crits As New HighRiskCriterias()
        Dim Crit As HighRiskCriteria = Nothing
        Dim row As DataRow = Nothing

        ' A four-character fiscal year loads that year's criteria as a DataSet and maps each row
        ' of the first table into a HighRiskCriteria; "Y" in AutoAssign or Include means True, and
        ' any other value means False.
        If Me.FiscalYear.Length = 4 Then
            Dim Criteria As DataSet = Instance.VendorServicesAgent().GetHighRiskFiscalYearCriteria(FiscalYear)
            If Criteria IsNot Nothing AndAlso Criteria.Tables.Count > 0 Then
                For i As Integer = 0 To Criteria.Tables(0).Rows.Count - 1
                    Crit = New HighRiskCriteria
                    row = Criteria.Tables(0).Rows(i)

                    Crit.HighRiskCriteriaID = Convert.ToInt32(row("HighRiskCriteriaID"))
                    Crit.Name = row("Name").ToString
                    Crit.Description = row("Description").ToString
                    Crit.Description2 = row("Description2").ToString
                    Crit.DefaultValue = Convert.ToDecimal(row("DefaultValue"))
                    Crit.Factor = Convert.ToDecimal(row("Factor"))
                    Crit.Operator = row("Operator").ToString
                    Crit.SortOrder = Convert.ToInt32(row("SortOrder"))
                    Crit.Tip = row("Tip").ToString
                    Crit.Value = Convert.ToDecimal(row("Value"))
                    Crit.ValueFormat = row("ValueFormat").ToString
                    If row("AutoAssign").ToString = "Y" Then
                        Crit.AutoAssign = True
                    Else
                        Crit.AutoAssign = False
                    End If
                    If row("Include").ToString = "Y" Then
                        Crit.Include = True
                    Else
                        Crit.Include = False
                    End If

                    Crits.Add(Crit)
                Next
            End If
        Else
            ' Otherwise the current criteria come straight from the service agent.
            Crits = Instance.VendorServicesAgent().GetHighRiskCriterias()
        End If


        mCrits.Clear()
        mMaxSortOrder = -1
        For Each Crit In Crits
            mMaxSortOrder += 1
            ' Duplicate IDs would make Dictionary.Add throw, so each criterion's ID must be
            ' unique.
            mCrits.Add(Crit.HighRiskCriteriaID, Crit)
            ' GetRowFromCrit appends the grid row itself; the returned row is not needed here.
            Dim NewRow = GetRowFromCrit(Crit)
        Next
    End Sub

    ''' <summary>
    ''' Builds a new HighRiskCriteria from the row's cells, leaving the row unchanged.
    ''' </summary>
    Private Function GetCritFromRow(ByVal row As DataGridViewRow) As HighRiskCriteria
        Dim Result As New HighRiskCriteria
        ReadCritFromRow(Result, row)
        Return Result
    End Function

    ''' <summary>
    ''' Copies the row's cells into an existing object and returns it; btnOK_Click relies on this to
    ''' update the loaded instance in mCrits.
    ''' </summary>
    Private Function ReadCritFromRow(ByVal cls As HighRiskCriteria, ByVal row As DataGridViewRow) As HighRiskCriteria
        cls.HighRiskCriteriaID = row.Cells(dgvCols.HighRiskCriteriaID.Name).Value
        cls.Name = row.Cells(dgvCols.Name.Name).Value
        cls.AutoAssign = row.Cells(dgvCols.AutoAssign.Name).Value
        cls.Operator = row.Cells(dgvCols.Operator.Name).Value
        ' The Value cell may hold formatted text with "%", so it is stripped before converting to
        ' Decimal.
        cls.Value = CDec(row.Cells(dgvCols.Value.Name).Value.ToString().Replace("%", ""))
        cls.Tip = row.Cells(dgvCols.Tip.Name).Value

        cls.Factor = row.Cells(dgvCols.Factor.Name).Value
        cls.Include = row.Cells(dgvCols.Include.Name).Value
        cls.SortOrder = row.Cells(dgvCols.SortOrder.Name).Value
        cls.Description = row.Cells(dgvCols.Description.Name).Value
        cls.ValueFormat = row.Cells(dgvCols.ValueFormat.Name).Value

        Return cls
    End Function

    ''' <summary>
    ''' Appends an empty grid row and fills it, so rows keep the order in which criteria are loaded.
    ''' </summary>
    Private Function GetRowFromCrit(ByVal cls As HighRiskCriteria) As DataGridViewRow
        Dim idx As Integer = dgv.Rows.Add()
        Dim row As DataGridViewRow = dgv.Rows(idx)
        row = WriteRowfromCrit(row, cls)
        Return row
    End Function

    ''' <summary>
    ''' Writes every field into the row's cells and applies per-row locking and styling.
    ''' </summary>
    Private Function WriteRowfromCrit(ByVal row As DataGridViewRow, ByVal cls As HighRiskCriteria) As DataGridViewRow
        row.Cells(dgvCols.HighRiskCriteriaID.Name).Value = cls.HighRiskCriteriaID
        row.Cells(dgvCols.Name.Name).Value = cls.Name
        row.Cells(dgvCols.AutoAssign.Name).Value = cls.AutoAssign
        row.Cells(dgvCols.Operator.Name).Value = cls.Operator
        row.Cells(dgvCols.Value.Name).Value = cls.Value

        row.Cells(dgvCols.Tip.Name).Value = cls.Tip

        row.Cells(dgvCols.Factor.Name).Value = cls.Factor
        row.Cells(dgvCols.Include.Name).Value = cls.Include
        ' In a fiscal-year view an included criterion cannot be excluded, though an excluded one
        ' can still be included.
        If Me.FiscalYear <> "" And cls.Include = True Then
            row.Cells(dgvCols.Include.Name).ReadOnly = True
        End If
        row.Cells(dgvCols.SortOrder.Name).Value = cls.SortOrder
        row.Cells(dgvCols.Description.Name).Value = cls.Description

        row.Cells(dgvCols.ValueFormat.Name).Value = cls.ValueFormat
        row.Cells(dgvCols.Value.Name).Style.Format = cls.ValueFormat
        ' A criterion with no operator has no comparison to set, so Operator, Value and AutoAssign
        ' are greyed and locked.
        If cls.Operator = "" Then
            row.Cells(dgvCols.Operator.Name).Style.BackColor = Color.Gainsboro
            row.Cells(dgvCols.Value.Name).Style.BackColor = Color.Gainsboro
            row.Cells(dgvCols.AutoAssign.Name).Style.BackColor = Color.Gainsboro

            row.Cells(dgvCols.Operator.Name).ReadOnly = True
            row.Cells(dgvCols.Value.Name).ReadOnly = True
            row.Cells(dgvCols.AutoAssign.Name).ReadOnly = True
        End If
        ' "TOT" rows have Operator, Include, AutoAssign, Factor and SortOrder locked and greyed.
        ' Their Factor text is drawn in the same grey as the background, so the value is
        ' effectively hidden, and the grey colour also tells CellValidating to skip it.
        If cls.Tip = "TOT" Then
            Dim obj As String() = {dgvCols.Operator.Name, dgvCols.Include.Name, dgvCols.AutoAssign.Name, _
                dgvCols.Factor.Name, dgvCols.SortOrder.Name}
            For Each str As String In obj
                row.Cells(str).Style.BackColor = Color.Gainsboro

                row.Cells(str).ReadOnly = True
            Next
            row.Cells(dgvCols.Factor.Name).Style.ForeColor = Color.Gainsboro
            row.Cells(dgvCols.Factor.Name).Style.Format = "#.##"
        End If
        Return row
    End Function

    ''' <summary>
    ''' Key filter for Value edits, passing bounds 0.0 and 99.9 to ValidateDouble_KeyPress.
    ''' </summary>
    Private Sub CheckValue(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call ValidateDouble_KeyPress(sender, e, 0.0, 99.9)
    End Sub
    ''' <summary>
    ''' Key filter for Factor edits, passing bounds 0.0 and 9,999,999.99.
    ''' </summary>
    Private Sub CheckFactor(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call ValidateDouble_KeyPress(sender, e, 0.0, 9999999.99)
    End Sub
    ''' <summary>
    ''' Key filter for sort-order edits, bounded from 0 to the number of loaded criteria minus one.
    ''' </summary>
    Private Sub CheckSortOrder(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call ValidateInteger_KeyPress(sender, e, 0, mCrits.Count - 1)
    End Sub
End Class
