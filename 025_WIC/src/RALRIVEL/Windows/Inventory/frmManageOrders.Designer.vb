Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageOrders
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrintOrder As System.Windows.Forms.Button
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnCancelOrder As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents lblSupplier As System.Windows.Forms.Label
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dgOrderRequests As WIC.Windows.Common.DataGrid
    Friend WithEvents grpOrderDate As WIC.Windows.Common.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmManageOrders))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnPrintOrder = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.dgOrderRequests = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.grpOrderDate = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnCancelOrder = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.cboSupplier = New System.Windows.Forms.ComboBox
        Me.lblSupplier = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgOrderRequests, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrderDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrintOrder
        '
        Me.btnPrintOrder.Enabled = False
        Me.btnPrintOrder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintOrder.Location = New System.Drawing.Point(200, 352)
        Me.btnPrintOrder.Name = "btnPrintOrder"
        Me.btnPrintOrder.TabIndex = 8
        Me.btnPrintOrder.Text = "&Print Order"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(136, 352)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(56, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(72, 352)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(56, 23)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(8, 352)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 23)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "&Add"
        '
        'dgOrderRequests
        '
        Me.dgOrderRequests.AllowNavigation = False
        Me.dgOrderRequests.AllowSorting = False
        Me.dgOrderRequests.BackgroundColor = System.Drawing.Color.White
        Me.dgOrderRequests.CaptionVisible = False
        Me.dgOrderRequests.DataMember = ""
        Me.dgOrderRequests.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgOrderRequests.Location = New System.Drawing.Point(8, 96)
        Me.dgOrderRequests.Mode = WIC.Windows.Common.SelectionMode.SingleSelectRow
        Me.dgOrderRequests.Name = "dgOrderRequests"
        Me.dgOrderRequests.RowHeadersVisible = False
        Me.dgOrderRequests.Size = New System.Drawing.Size(452, 240)
        Me.dgOrderRequests.TabIndex = 4
        Me.dgOrderRequests.Tag = "Order Requests"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(392, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        '
        'uccFromDate
        '
        DateButton1.Caption = "Today"
        Me.uccFromDate.DateButtons.Add(DateButton1)
        Me.uccFromDate.Location = New System.Drawing.Point(56, 16)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 23
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(87, 21)
        Me.uccFromDate.TabIndex = 0
        Me.uccFromDate.Tag = "Start Date"
        Me.uccFromDate.Value = CType(resources.GetObject("uccFromDate.Value"), Object)
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTo.Location = New System.Drawing.Point(176, 20)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(17, 16)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFrom.Location = New System.Drawing.Point(20, 20)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(31, 16)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccToDate
        '
        DateButton2.Caption = "Today"
        Me.uccToDate.DateButtons.Add(DateButton2)
        Me.uccToDate.Location = New System.Drawing.Point(200, 16)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 23
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(87, 21)
        Me.uccToDate.TabIndex = 1
        Me.uccToDate.Tag = "End Date"
        Me.uccToDate.Value = CType(resources.GetObject("uccToDate.Value"), Object)
        '
        'grpOrderDate
        '
        Me.grpOrderDate.Controls.Add(Me.uccFromDate)
        Me.grpOrderDate.Controls.Add(Me.lblTo)
        Me.grpOrderDate.Controls.Add(Me.uccToDate)
        Me.grpOrderDate.Controls.Add(Me.lblFrom)
        Me.grpOrderDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOrderDate.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpOrderDate.Location = New System.Drawing.Point(8, 7)
        Me.grpOrderDate.Name = "grpOrderDate"
        Me.grpOrderDate.Size = New System.Drawing.Size(328, 48)
        Me.grpOrderDate.TabIndex = 0
        Me.grpOrderDate.TabStop = False
        Me.grpOrderDate.Text = "Order Date"
        '
        'btnCancelOrder
        '
        Me.btnCancelOrder.Enabled = False
        Me.btnCancelOrder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancelOrder.Location = New System.Drawing.Point(284, 352)
        Me.btnCancelOrder.Name = "btnCancelOrder"
        Me.btnCancelOrder.TabIndex = 9
        Me.btnCancelOrder.Text = "Cancel &Order"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(364, 24)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "&Search"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(364, 61)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "&Clear"
        '
        'cboSupplier
        '
        Me.cboSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupplier.Location = New System.Drawing.Point(56, 64)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(280, 21)
        Me.cboSupplier.TabIndex = 1
        Me.cboSupplier.Tag = "Supplier"
        '
        'lblSupplier
        '
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.Location = New System.Drawing.Point(4, 68)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(46, 16)
        Me.lblSupplier.TabIndex = 1
        Me.lblSupplier.Text = "Supplier"
        Me.lblSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmManageOrders
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(470, 388)
        Me.Controls.Add(Me.lblSupplier)
        Me.Controls.Add(Me.cboSupplier)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.grpOrderDate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnPrintOrder)
        Me.Controls.Add(Me.dgOrderRequests)
        Me.Controls.Add(Me.btnCancelOrder)
        Me.Controls.Add(Me.btnClear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Manage_Orders_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageOrders"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Orders"
        CType(Me.dgOrderRequests, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrderDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
