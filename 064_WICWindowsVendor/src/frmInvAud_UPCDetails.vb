' Shows, for one distribution item, a per-UPC grid that compares the shelf and storage counts and
' prices of two inventory audits with the food received between them. The constructor keeps the
' audit headers, their entry lists, the distribution item ID and a UPC description lookup. The
' Load handler then builds the columns from the string fields of dgvCols and fills the rows in a
' fixed order. First-audit entries create the rows, second-audit entries are added onto rows whose
' UPC already exists, and received totals from the vendor service fill the last column.
Imports WIC.FoodInstruments

Partial Public Class frmInvAud_UPCDetails

    ''' <summary>
    ''' First and second audit entry lists; only entries whose DistributionItemID equals
    ''' mDistributionID are shown.
    ''' </summary>
    Private mInvAuditEntries1 As WIC.Vendor.InvAuditEntries
    Private mInvAuditEntries2 As WIC.Vendor.InvAuditEntries
    ''' <summary>
    ''' Audit headers: the first supplies the vendor and the start date for receipts and must be
    ''' set; the second may be Nothing, in which case receipts run up to today.
    ''' </summary>
    Private mInvAudit1 As WIC.Vendor.InvAudit
    Private mInvAudit2 As WIC.Vendor.InvAudit
    Private mDistributionID As Integer
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' UPC code to UPC lookup, used only for the Description column; a code not found leaves the
    ''' description blank.
    ''' </summary>
    Private mDicUPCByUPC As Generic.Dictionary(Of String, UPC)
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider

    Public Property FormMode() As Windows.Common.FormModeTypeEnum
        Get
            Return Me.mFormMode
        End Get
        Set(ByVal value As Windows.Common.FormModeTypeEnum)
            Me.mFormMode = value
        End Set
    End Property

    Public Sub New(ByVal vendorinfo As WIC.Vendor.VendorInfo, ByVal distributionID As Integer, ByVal invAudit1 As WIC.Vendor.InvAudit, ByVal invAudit2 As WIC.Vendor.InvAudit, ByVal InvAuditEntries1 As WIC.Vendor.InvAuditEntries, ByVal InvAuditEntries2 As WIC.Vendor.InvAuditEntries, ByRef dicUPCByUPC As Generic.Dictionary(Of String, UPC))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mInvAuditEntries1 = InvAuditEntries1
        Me.mInvAuditEntries2 = InvAuditEntries2
        mInvAudit1 = invAudit1
        mInvAudit2 = invAudit2
        mDistributionID = distributionID
        mDicUPCByUPC = dicUPCByUPC
        ' Appends the vendor trade name and stamp number to the designer title, which is also the
        ' caption passed to HandleException.
        Me.Text &= " – " & vendorinfo.Vendor.TradeName & " – " & vendorinfo.Vendor.StampNumber
    End Sub

    Private Sub frmInvAud_UPCDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            'set up the help provider for this form.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            ' Help opens by topic ID from a Vendor.chm resolved relative to the application's base
            ' directory.
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "30600")

            Dim rm As New WIC.Common.ResourceManager
            Me.Icon = rm.GetIcon(4168D)

            ' Order matters: columns must exist before rows are addressed by column name,
            ' DisplayInvAudit1 clears and creates the rows, DisplayInvAudit2 only updates rows
            ' already present, and receipts are written to every row last. Any exception, such as
            ' a repeated UPC from the service, skips the remaining steps and is reported by
            ' HandleException.
            SetupGrid()
            DisplayInvAudit1()
            DisplayInvAudit2()
            DisplayRedeemedReceived()

            btnOK.Text = "Close"

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Restored in Finally so a failed load does not leave the wait cursor showing.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub DisplayInvAudit1()
        ' Rows are rebuilt from scratch; each matching first-audit entry gets its own row, so a
        ' UPC repeated in that list appears on several rows.
        dgv.Rows.Clear()
        For Each iae As WIC.Vendor.InvAuditEntry In mInvAuditEntries1
            If iae.DistributionItemID = mDistributionID Then
                DisplayEntryRow_Audit1(iae)
            End If
        Next
    End Sub

    Private Function DisplayEntryRow_Audit1(ByVal iae As WIC.Vendor.InvAuditEntry) As DataGridViewRow
        Dim row As New DataGridViewRow
        ' The row is read back from the grid by the index Add returns, so the cells written are
        ' those of the row the grid holds.
        Dim rowIndex As Integer = dgv.Rows.Add(row)
        row = dgv.Rows(rowIndex)

        row.Cells(dgvCols.UPC).Value = iae.UPCCode
        row.Cells(dgvCols.DistributionItemID).Value = iae.DistributionItemID
        row.Cells(dgvCols.Price1).Value = iae.Price
        row.Cells(dgvCols.Shelf1).Value = iae.ShelfCnt
        row.Cells(dgvCols.Storage1).Value = iae.StorageCnt
        ' Total is shelf plus storage, e.g. shelf 4 and storage 6 give 10.
        row.Cells(dgvCols.Total_1st).Value = iae.StorageCnt + iae.ShelfCnt

        If mDicUPCByUPC.ContainsKey(iae.UPCCode) Then
            row.Cells(dgvCols.Description).Value = mDicUPCByUPC(iae.UPCCode).UpcDescription
        End If

        Return row
    End Function

    Private Sub DisplayInvAudit2()
        ' Second-audit entries never add rows, so a UPC counted only in the second audit does not
        ' appear.
        For Each iae As WIC.Vendor.InvAuditEntry In mInvAuditEntries2
            If iae.DistributionItemID = mDistributionID Then
                DisplayEntryRow_Audit2(iae)
            End If
        Next

    End Sub

    Private Function DisplayEntryRow_Audit2(ByVal iae As WIC.Vendor.InvAuditEntry) As DataGridViewRow
        Dim updateRow As DataGridViewRow = Nothing
        ' Every row with the same UPC is updated, not just the first. Counts use += because the
        ' cells start empty (Nothing + 3 gives 3 under late binding), so two second-audit entries
        ' of one UPC with shelf 3 and 2 show 5, while Price2 keeps the last entry's price.
        For rowIndex As Integer = 0 To dgv.Rows.Count - 1
            updateRow = dgv.Rows(rowIndex)
            If updateRow.Cells(dgvCols.UPC).Value = iae.UPCCode Then
                updateRow.Cells(dgvCols.Price2).Value = iae.Price
                updateRow.Cells(dgvCols.Shelf2).Value += iae.ShelfCnt
                updateRow.Cells(dgvCols.Storage2).Value += iae.StorageCnt
                updateRow.Cells(dgvCols.Total_2nd).Value += iae.StorageCnt + iae.ShelfCnt

                If mDicUPCByUPC.ContainsKey(iae.UPCCode) Then
                    updateRow.Cells(dgvCols.Description).Value = mDicUPCByUPC(iae.UPCCode).UpcDescription
                End If
            End If
        Next

        Return updateRow
    End Function

    Private Sub DisplayRedeemedReceived()
        ' Receipts are counted from the first audit's date up to the second audit's date, or up to
        ' today when there is no second audit.
        Dim tillDate As Date = Today
        If mInvAudit2 IsNot Nothing Then tillDate = mInvAudit2.AuditDate
        Dim ds As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts = _
               WIC.ServiceAgents.Instance.VendorServicesAgent.GetInvAudit_ReceivedFoodsByUPC(mInvAudit1.VendorID, mInvAudit1.AuditDate, tillDate)

        Dim dic As New Dictionary(Of String, Decimal)
        For Each upcRow As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts.ReceivedFoodsByUpcRow In ds.ReceivedFoodsByUpc.Rows
            ' Dictionary.Add throws on a UPC code the service returns more than once, which ends
            ' the load early.
            dic.Add(upcRow.UPCCode, upcRow.Received)
        Next

        For Each row As DataGridViewRow In dgv.Rows
            Dim upcCode As String = CType(row.Cells(dgvCols.UPC).Value, String)
            ' UPCs with no receipts in the period show 0 rather than a blank.
            If (dic.ContainsKey(upcCode)) Then
                row.Cells(dgvCols.Receipts).Value = dic(upcCode)
            Else
                row.Cells(dgvCols.Receipts).Value = Decimal.Zero
            End If
        Next
    End Sub

    Private Sub SetupGrid()
        ' Columns come from the public Shared string fields of dgvCols, and each value becomes the
        ' column name; reading a Shared field ignores the instance passed to GetValue.
        Dim dgvColumns As System.Reflection.FieldInfo() = GetType(dgvCols).GetFields
        Dim dgvCol As System.Windows.Forms.DataGridViewColumn
        dgv.Columns.Clear()

        For i As Integer = 0 To dgvColumns.Length - 1
            dgvCol = New System.Windows.Forms.DataGridViewColumn
            dgvCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvCol.Visible = True
            dgvCol.Name = CType(dgvColumns(i).GetValue(New dgvCols), String)
            ' A leading triple underscore hides the column, as for the distribution item ID.
            If dgvCol.Name.StartsWith("___") Then dgvCol.Visible = False
            ' Header text drops the __1 or __2 suffix and turns underscores into spaces, e.g.
            ' _1st_Shelf__1 becomes 1st Shelf and _2nd_Price becomes 2nd Price.
            dgvCol.HeaderText = dgvCol.Name.Replace("__1", "").Replace("__2", "").Replace("_", " ").Trim
            dgvCol.CellTemplate = New DataGridViewTextBoxCell()
            dgvCol.SortMode = DataGridViewColumnSortMode.Automatic
            dgv.Columns.Add(dgvCol)
        Next

        dgv.ReadOnly = True
        dgv.RowHeadersVisible = False
        dgv.AllowUserToResizeRows = False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToOrderColumns = False
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Widths are fractions of the grid width at load, converted to Integer; with a 1000-pixel
        ' grid, UPC gets 100, Description 277, the prices 65 each, Received 80 and the other
        ' columns 65.
        For n As Integer = 0 To dgv.Columns.Count - 1
            Dim col As DataGridViewColumn = dgv.Columns(n)
            col.Resizable = DataGridViewTriState.[False]
            col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            col.MinimumWidth = 30

            ' Select Case runs only the first matching branch; the Storage columns only get
            ' automatic sorting here, so they keep the default width and no format.
            Select Case n
                Case dgv.Columns(dgvCols.UPC).Index
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.Width = dgv.Width * 0.1
                    col.SortMode = DataGridViewColumnSortMode.Automatic
                Case dgv.Columns(dgvCols.Description).Index
                    col.Resizable = DataGridViewTriState.[True]
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.Width = dgv.Width * 0.3 - 23
                    col.SortMode = DataGridViewColumnSortMode.Automatic
                Case dgv.Columns(dgvCols.Price1).Index, dgv.Columns(dgvCols.Price2).Index
                    ' Currency formatting follows the current culture.
                    col.DefaultCellStyle.Format = "C"
                    col.ValueType = GetType(Decimal)
                    col.Width = dgv.Width * 0.065
                Case dgv.Columns(dgvCols.Receipts).Index, dgv.Columns(dgvCols.Receipts).Index
                    col.DefaultCellStyle.Format = "#,##0"
                    col.ValueType = GetType(Decimal)
                    col.Width = dgv.Width * 0.08
                Case dgv.Columns(dgvCols.Storage1).Index, dgv.Columns(dgvCols.Storage2).Index
                    col.SortMode = DataGridViewColumnSortMode.Automatic
                Case dgv.Columns(dgvCols.Receipts).Index, dgv.Columns(dgvCols.Receipts).Index
                    col.DefaultCellStyle.Format = "#,##0"
                    col.ValueType = GetType(Decimal)
                    col.Width = dgv.Width * 0.08
                ' Shelf, Total and the hidden ID columns hold whole counts shown with thousands
                ' separators.
                Case Else
                    col.Width = dgv.Width * 0.065
                    col.DefaultCellStyle.Format = "#,##0"
                    col.ValueType = GetType(Int32)
            End Select
        Next
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        Try
            ' Enter and Escape both close the form through the button handler.
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then btnOK_Click(Nothing, Nothing)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Each value serves both as a grid column name and as the key for reading cells; its prefix
    ''' and suffix decide visibility and header text in SetupGrid.
    ''' </summary>
    Private Class dgvCols
        Public Shared UPC As String = "UPC"
        Public Shared Description As String = "Description"
        Public Shared Price1 As String = "_1st_Price"
        Public Shared Shelf1 As String = "_1st_Shelf__1"
        Public Shared Storage1 As String = "_1st_Storage__1"
        Public Shared Total_1st As String = "_1st_Total"
        Public Shared Receipts As String = "Received"
        Public Shared Price2 As String = "_2nd_Price"
        Public Shared Shelf2 As String = "_2nd_Shelf__2"
        Public Shared Storage2 As String = "_2nd_Storage__2"
        Public Shared Total_2nd As String = "_2nd_Total"
        Public Shared DistributionItemID As String = "___DistributionItemID"
    End Class
End Class
