''' <summary>
''' Shows the food instruments a vendor redeemed in a date range and lets the user tick or untick
''' each one's Include box for an inventory audit. The constructor stores the audit ID, vendor and
''' dates and fills the header labels. Load then builds the grid columns, fills one row per redeemed
''' instrument from the vendor service, and records each serial's starting state in two lists. Save
''' compares the grid against those lists and sends back only the serials whose box changed. Closing
''' without saving asks whether to save when a cell edit has ended.
''' </summary>
Public Class frmInvAud_FIs
    Private mVendorID As String
    Private mFirstDate As Date
    Private mLastDate As Date
    Private mInvAuditID As Integer
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Serials whose Include value was True when loaded. Together with OriginalyExcluded this is
    ''' the baseline Save compares against, so unchanged rows are never sent.
    ''' </summary>
    Private OriginalyIncluded As New List(Of String)
    Private OriginalyExcluded As New List(Of String)
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Set only after a save finishes without an exception. FormClosing uses it to skip the prompt,
    ''' and to tell whether a save started from the prompt succeeded.
    ''' </summary>
    Private mSaveClicked As Boolean = False
    ''' <summary>
    ''' Set whenever any cell edit ends, even if the value was put back. The prompt can therefore
    ''' appear when there is no net change.
    ''' </summary>
    Private mChangesOccurred As Boolean = False
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider

    Private Class dgvCols
        ''' <summary>
        ''' Include is the only column the user may edit; dgv_CellBeginEdit enforces this.
        ''' </summary>
        Public Shared Include As New Common.DgvColDescription("Include", TypeCode.Boolean, Common.DgvColDescription.ColumnType.Bound, , , Common.DgvColDescription.Editability.None)
        Public Shared Serial_No As New Common.DgvColDescription("Serial_No", TypeCode.String, WIC.Windows.Common.DgvColDescription.ColumnType.Unbound, , , , , WIC.Windows.Common.DgvColDescription.Alignment.Right, , , , "Benefit Number")
        Public Shared FDTU As New Common.DgvColDescription("FDTU", TypeCode.DateTime, , , , , "MM/dd/yyyy", WIC.Windows.Common.DgvColDescription.Alignment.Center)
        Public Shared Paid_Date As New Common.DgvColDescription("Paid_Date", TypeCode.String, , , , , "MM/dd/yyyy", WIC.Windows.Common.DgvColDescription.Alignment.Center)
        Public Shared Amount As New Common.DgvColDescription("Amount", TypeCode.String, , , , , "$#,##0.00", WIC.Windows.Common.DgvColDescription.Alignment.Right)
        Public Shared Items As New Common.DgvColDescription("items", TypeCode.String, , , 500, , , , , , , "Food Instrument Type Description")
        ''' <summary>
        ''' Loaded into every row but never shown.
        ''' </summary>
        Public Shared FDIs As New Common.DgvColDescription("FDIs", TypeCode.String, , Common.DgvColDescription.Show.Never, , Common.DgvColDescription.Editability.None, , , , DataGridViewColumnSortMode.NotSortable)
    End Class

    Private Sub frmInvAud_FIs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mSaveClicked = False Then
                ' Commit a pending checkbox edit so its value is in the cell before any save reads
                ' the grid.
                If (dgv.CurrentCell IsNot Nothing) AndAlso (dgv.IsCurrentRowDirty = True) Then
                    dgv.EndEdit(DataGridViewDataErrorContexts.Commit)
                End If

                If mChangesOccurred Then
                    If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        ' PerformClick runs btnSave_Click at once. That handler swallows its own
                        ' errors, so mSaveClicked is the only sign of success. If it is still
                        ' False, closing is cancelled so the edits are kept.
                        btnSave.PerformClick()
                        If mSaveClicked Then
                            mChangesOccurred = False
                        Else
                            e.Cancel = True
                        End If
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                    Me.Cursor = Cursors.Default
                End If
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            e.Cancel = True  'Prevent disposal of Form
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = value
        End Set
    End Property

    ''' <summary>
    ''' vendorinfo must not be Nothing. A lastDate equal to the default Date leaves the period label
    ''' showing only the first date instead of a "MM/dd/yyyy - MM/dd/yyyy" range.
    ''' </summary>
    Public Sub New(ByVal invAuditID As Integer, ByVal vendorinfo As WIC.Vendor.VendorInfo, ByVal firstDate As Date, ByVal lastDate As Date)
        InitializeComponent()
        mInvAuditID = invAuditID
        mVendorID = vendorinfo.Vendor.VendorId
        mFirstDate = firstDate
        mLastDate = lastDate
        'Header Controls
        lblVendorText.Text = vendorinfo.Vendor.TradeName
        lblStampNumberText.Text = vendorinfo.Vendor.StampNumber
        lblVendorIDText.Text = vendorinfo.Vendor.VendorId
        lblPeriod.Text = Format(firstDate, "MM/dd/yyyy") + If(lastDate <> Nothing, " - " + Format(lastDate, "MM/dd/yyyy"), "")
    End Sub

    Private Sub frmInvAuditFIs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The help file path is resolved relative to the application's base folder.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "30500")

            Me.Icon = mResourceManager.GetIcon(4168)
            ' FormMode must be set before the form loads, since it is read here and in the edit
            ' and key handlers.
            If FormMode = Windows.Common.FormModeTypeEnum.ReadOnly Then
                btnSave.Visible = False
                btnCancel.Text = "Close"
            Else
                btnSave.Visible = True
                btnCancel.Text = "Cancel"
            End If

            SetupGrid()
            DisplayClassInGrid()
            WIC.Windows.Common.DataGridViewHelper.modDataGridViewHelper.AutoSizeCols(Me.dgv)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
        Try
            If FormMode = Windows.Common.FormModeTypeEnum.ReadOnly Then
                e.Cancel = True
                Exit Sub
            End If
            ' In an editable form, any column other than Include refuses to enter edit mode.
            Dim iCol As Integer = e.ColumnIndex

            If iCol <> Me.dgv.Columns(dgvCols.Include.Name).Index Then
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim IncludeList As String
        Dim ExcludeList As String
        Try
            Me.Cursor = Cursors.WaitCursor
            IncludeList = ""
            ExcludeList = ""

            For Each Row As DataGridViewRow In Me.dgv.Rows
                Dim FdiSerial As String = CStr(Row.Cells(dgvCols.Serial_No.Name).Value)
                ' Each row is classified by its current Include value. A serial is added to a list
                ' only when its current state differs from the state it had at load time.
                If Row.Cells(dgvCols.Include.Name).Value = True Then
                    If OriginalyIncluded.Contains(FdiSerial) = False Then
                        ' Each serial is quoted and followed by a comma. For example, newly ticked
                        ' rows A1 and B2 give "'A1','B2',", and the trailing comma is passed on as
                        ' is.
                        IncludeList += "'" & FdiSerial & "',"
                    End If
                Else
                    If OriginalyExcluded.Contains(FdiSerial) = False Then
                        ExcludeList += "'" & FdiSerial & "',"
                    End If
                End If
            Next
            ' When the grid has rows, the service is called even if both lists are empty. With no
            ' rows nothing is sent, but the form still reports OK and closes.
            If Me.dgv.Rows.Count > 0 Then
                WIC.ServiceAgents.Instance.VendorServicesAgent.GetInvAudit_ChangeExcludeList(mInvAuditID, IncludeList, ExcludeList)
            End If
            ' Set before Close so that the FormClosing handler raised by Close skips the save
            ' prompt.
            mSaveClicked = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SetupGrid()
        ' Setup builds the grid columns from the shared fields of dgvCols, so the grid's column
        ' names match the names used below.
        WIC.Windows.Common.DgvColDescription.Setup(Me.dgv, GetType(dgvCols), True, True)
        For Each Col As DataGridViewColumn In Me.dgv.Columns
            Col.Resizable = DataGridViewTriState.False
        Next
        ' Every column is locked in width except the description column.
        Me.dgv.Columns(dgvCols.Items.Name).Resizable = DataGridViewTriState.True

    End Sub

    Private Sub DisplayClassInGrid()
        Dim RedeemedFis As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts
        Dim InvAudit_RedeemedFoodInsts As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts.RedeemedFoodInstsDataTable = New WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts.RedeemedFoodInstsDataTable()
        Dim NewRow As DataGridViewRow
        ' Rows are looked up by vendor and date range, not by audit ID. The audit ID is used only
        ' when saving.
        RedeemedFis = WIC.ServiceAgents.Instance.VendorServicesAgent.GetInvAudit_RedeemedFoodInsts(mVendorID, mFirstDate, mLastDate)
        InvAudit_RedeemedFoodInsts = RedeemedFis.RedeemedFoodInsts

        If InvAudit_RedeemedFoodInsts IsNot Nothing Then
            For Each InvAudit_RedeemedFoodInst As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts.RedeemedFoodInstsRow In InvAudit_RedeemedFoodInsts
                ' The grid is unbound. Each row is appended by raising RowCount, so the new row is
                ' always the last index.
                Me.dgv.RowCount += 1
                NewRow = Me.dgv.Rows(Me.dgv.RowCount - 1)

                NewRow.Cells(dgvCols.Include.Name).Value = InvAudit_RedeemedFoodInst.Item(dgvCols.Include.Name)
                NewRow.Cells(dgvCols.Serial_No.Name).Value = InvAudit_RedeemedFoodInst.Item(dgvCols.Serial_No.Name)
                NewRow.Cells(dgvCols.Paid_Date.Name).Value = InvAudit_RedeemedFoodInst.Item(dgvCols.Paid_Date.Name)
                NewRow.Cells(dgvCols.Amount.Name).Value = InvAudit_RedeemedFoodInst.Item(dgvCols.Amount.Name)
                NewRow.Cells(dgvCols.Items.Name).Value = InvAudit_RedeemedFoodInst.Item(dgvCols.Items.Name)
                NewRow.Cells(dgvCols.FDIs.Name).Value = InvAudit_RedeemedFoodInst.Item(dgvCols.FDIs.Name)
                NewRow.Cells(dgvCols.FDTU.Name).Value = InvAudit_RedeemedFoodInst.Item(dgvCols.FDTU.Name)
                ' This Include value from the service becomes the baseline Save compares against.
                If NewRow.Cells(dgvCols.Include.Name).Value = True Then
                    OriginalyIncluded.Add(CStr(NewRow.Cells(dgvCols.Serial_No.Name).Value))
                Else
                    OriginalyExcluded.Add(CStr(NewRow.Cells(dgvCols.Serial_No.Name).Value))
                End If


            Next
        End If
    End Sub

    Private Sub dgv_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        ' Only Include cells can reach this point, because dgv_CellBeginEdit cancels edits in
        ' every other column.
        mChangesOccurred = True
    End Sub


    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        Try
            Select Case e.KeyCode
                ' Enter saves straight away, bypassing the FormClosing prompt because the save
                ' sets mSaveClicked. In read-only mode it does nothing.
                Case Keys.Enter
                    If FormMode <> Windows.Common.FormModeTypeEnum.ReadOnly Then
                        Me.btnSave.Focus()
                        btnSave_Click(Nothing, Nothing)
                    End If
                ' Escape closes with Cancel. FormClosing still offers to save if an edit has
                ' ended.
                Case Keys.Escape
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

End Class
