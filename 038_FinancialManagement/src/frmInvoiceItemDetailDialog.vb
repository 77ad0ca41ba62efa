' Shows one rebate invoice in a dialog, with its header fields in labels and its item rows in a
' read-only grid. The constructor stores the invoice id. Load then fetches the invoice as a
' serialized string from the financial service and deserializes it into a RebateInvoiceInfo. Each
' display method reads that shared object. Any failure during load is reported and the dialog is
' disposed instead of being shown partly filled.
#Region "Namespaces"

Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.FinancialManagement
Imports DRALENIA.BPDS.DataAccess

#End Region

''' <summary>
''' This form allows to view the invoice detail.
''' </summary>
Partial Public Class frmInvoiceItemDetailDialog

    ''' <summary>
    ''' Define grid constants for mapping table names.
    ''' </summary>
    Private Const RebateInvoiceItemsTableMappingName = "RebateInvoiceItems"
    Private mRebateInvoiceItem As RebateInvoiceItem
    ''' <summary>
    ''' Rebuilt every time the items are bound, so it never carries columns over from an earlier
    ''' binding.
    ''' </summary>
    Private mRebateInvoiceItemsGridTableStyle As DataGridTableStyle
    ''' <summary>
    ''' Filled once in Load and read by both display methods, which assume it is already populated.
    ''' </summary>
    Private mRebateInvoiceInfo As RebateInvoiceInfo
    Private mTranslator As Translator
    Private mResourceManager As ResourceManager
    Private mInvoiceId As Integer

#Region "Listgrid constants"
    '*** define listgrid column constants
    Private Const ProductMapping As String = "ProductName"
    Private Const ProductHeaderText As String = "Product"
    Private Const ProductColumnWidth As Integer = 250
    ''' <summary>
    ''' Each mapping name must match a property name on the bound item objects, or that column shows
    ''' nothing.
    ''' </summary>
    Private Const RebatePerUnitColumnMapping As String = "RebatePerUnit"
    Private Const RebatePerUnitHeaderText As String = "Rebate Per Unit Amount"
    Private Const RebatePerUnitColumnWidth As Integer = 100
    Private Const IssueMonthColumnMapping As String = "IssueCYM"
    Private Const IssueMonthHeaderText As String = "Issue Month"
    Private Const IssueMonthColumnWidth As Integer = 100
    Private Const UnitsRedeemedColumnMapping As String = "Units"
    Private Const UnitsRedeemedHeaderText As String = "Units Redeemed"
    Private Const UnitsRedeemedColumnWidth As Integer = 100
    Private Const RebateAmountColumnMapping As String = "RebateAmount"
    Private Const RebateAmountHeaderText As String = "Rebate Amount"
    Private Const RebateAmountColumnWidth As Integer = 100

#End Region

    ''' <summary>
    '''  Initializes a new instance of this frmInvoiceItemDetailDialog  .
    ''' </summary>
    Public Sub New(ByVal invoiceId As Integer)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Load reads this id later, so it must be set before the form is shown.
        mInvoiceId = invoiceId
    End Sub


    Private Sub frmInvoiceItemDetailDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Always reset to the default cursor in the Finally block, even when loading fails.
        Cursor = Cursors.WaitCursor
        Dim serializedRebateInvoices As String
        ClearHalo()

        Try

            mResourceManager = New ResourceManager

            mRebateInvoiceInfo = New RebateInvoiceInfo
            mTranslator = New Translator

            Me.Icon = mResourceManager.GetIcon(4126D)

            'Populate form controls.
            serializedRebateInvoices = ServiceInstance.FinancialServices().GetRebateInvoiceInfo(mInvoiceId)
            ' Populates the existing mRebateInvoiceInfo instance from the XML string, rather than
            ' returning a new object.
            mTranslator.fromXML(serializedRebateInvoices, mRebateInvoiceInfo)

            With mRebateInvoiceInfo
                ' The header and the items are checked separately, so either one can be shown
                ' without the other.
                If Not .RebateInvoice Is Nothing Then
                    DisplayRebateInvoiceInfo()
                End If
                If Not .RebateInvoiceItems Is Nothing Then
                    DisplayRebateInvoiceItems()
                End If
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' Disposing the form inside Load keeps a half-populated dialog from staying open.
            Me.Dispose()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub


    Private Sub SetGridTableStyle()
        ' Create new DataGridColumnStyles, assign MappingNames and HeaderTexts, widths, read only... and add to dgInvoiceItems
        dgInvoiceItem.TableStyles.Clear()
        ' The table styles are cleared just above because the grid rejects a second style with the
        ' same mapping name.
        mRebateInvoiceItemsGridTableStyle = New DataGridTableStyle
        With mRebateInvoiceItemsGridTableStyle
            .RowHeadersVisible = False
            ' The style applies only when the bound list's name matches this mapping name.
            .MappingName = RebateInvoiceItemsTableMappingName
            .ReadOnly = True
        End With

        GuiUtils.AddColumnToTableStyle(mRebateInvoiceItemsGridTableStyle, ProductMapping, ProductHeaderText, _
                 ProductColumnWidth, "", HorizontalAlignment.Left, False)
        ' Up to five decimals are shown and the leading zero is dropped, so 0.125 displays as
        ' ".125".
        GuiUtils.AddColumnToTableStyle(mRebateInvoiceItemsGridTableStyle, RebatePerUnitColumnMapping, RebatePerUnitHeaderText, _
                 RebatePerUnitColumnWidth, "####.#####", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(mRebateInvoiceItemsGridTableStyle, IssueMonthColumnMapping, IssueMonthHeaderText, _
                 IssueMonthColumnWidth, "", HorizontalAlignment.Center, False)
        ' Any comma between digit placeholders turns on grouping, so 1234567 shows as "1,234,567",
        ' and 0 shows as an empty cell.
        GuiUtils.AddColumnToTableStyle(mRebateInvoiceItemsGridTableStyle, UnitsRedeemedColumnMapping, UnitsRedeemedHeaderText, _
                 UnitsRedeemedColumnWidth, "###,###,###,###", HorizontalAlignment.Right, False)

        ' The uneven comma placement still gives standard grouping, so 1234567.891 shows as
        ' "1,234,567.89".
        GuiUtils.AddColumnToTableStyle(mRebateInvoiceItemsGridTableStyle, RebateAmountColumnMapping, RebateAmountHeaderText, _
                 RebateAmountColumnWidth, "###,####,###.##", HorizontalAlignment.Right, False)

        dgInvoiceItem.TableStyles.Add(mRebateInvoiceItemsGridTableStyle)

        ' Stops the user from following child relations away from the item rows.
        dgInvoiceItem.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Displays RebateInvoiceItems info in the grid.
    ''' </summary>
    Private Sub DisplayRebateInvoiceItems()
        Cursor = Cursors.WaitCursor
        Try
            With mRebateInvoiceInfo
                ' An empty item list leaves the grid unbound and unstyled.
                If Not .RebateInvoiceItems Is Nothing AndAlso .RebateInvoiceItems.Count > 0 Then
                    dgInvoiceItem.DataSource = Nothing
                    ' A fresh BindingContext gives the new binding its own position state, so it
                    ' does not reuse the state of any earlier binding.
                    dgInvoiceItem.BindingContext = New BindingContext
                    SetGridTableStyle()
                    dgInvoiceItem.DataSource = mRebateInvoiceInfo.RebateInvoiceItems
                    dgInvoiceItem.Refresh()

                    ' The Count check above guarantees that row 0 exists.
                    dgInvoiceItem.Select(0)
                End If
            End With

        Catch ex As Exception
            ' Unlike a failure in Load, an error here is reported but the dialog stays open.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Displays RebateInvoice info in the group box.
    ''' </summary>
    Private Sub DisplayRebateInvoiceInfo()

        lblRebateSupplierValue.ForeColor = System.Drawing.SystemColors.Highlight
        lblInvoiceIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        lblAdjustmentToInvoiceIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        lblInvoiceDateValues.ForeColor = System.Drawing.SystemColors.Highlight
        lblAccountingPeriodValue.ForeColor = System.Drawing.SystemColors.Highlight

        With mRebateInvoiceInfo
            lblRebateSupplierValue.Text = .SupplierName
            ' Load calls this only after checking that RebateInvoice is not Nothing, but
            ' SupplierName comes from the outer info object.
            lblInvoiceIDValue.Text = .RebateInvoice.InvoiceId.ToString
            lblAdjustmentToInvoiceIDValue.Text = .RebateInvoice.AdjtoInvoiceId.ToString
            ' CStr formats the date using the current culture.
            lblInvoiceDateValues.Text = CStr(.RebateInvoice.InvoiceDate)
            lblAccountingPeriodValue.Text = .RebateInvoice.AccountingPeriod
        End With

    End Sub

End Class
