Namespace WIC.Windows.Inventory

    Partial Class frmOrder
        Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Friend WithEvents btnAdd As System.Windows.Forms.Button
        Friend WithEvents btnEdit As System.Windows.Forms.Button
        Friend WithEvents btnDelete As System.Windows.Forms.Button
        Friend WithEvents btnClose As System.Windows.Forms.Button
        Friend WithEvents btnPrintOrder As System.Windows.Forms.Button
        Friend WithEvents btnCancelOrder As System.Windows.Forms.Button
        Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
        Friend WithEvents lblSupplier As System.Windows.Forms.Label
        Friend WithEvents dgOrderItems As WIC.Windows.Common.DataGrid
        Friend WithEvents lblDate As System.Windows.Forms.Label
        Friend WithEvents btnAddSupplier As System.Windows.Forms.Button
        Friend WithEvents lblOrderNo As System.Windows.Forms.Label
        Friend WithEvents lblOrderNoValue As System.Windows.Forms.Label
        Friend WithEvents lblTotalOrder As System.Windows.Forms.Label
        Friend WithEvents lblTotalOrderValue As System.Windows.Forms.Label
        Friend WithEvents btnReceiveItem As System.Windows.Forms.Button
        Friend WithEvents btnReceiveAllItems As System.Windows.Forms.Button
        Friend WithEvents grpOrderItems As WIC.Windows.Common.GroupBox
        Friend WithEvents uccOrderDate As WIC.Windows.Common.CalendarControl
        Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
            Me.btnPrintOrder = New System.Windows.Forms.Button()
            Me.btnDelete = New System.Windows.Forms.Button()
            Me.btnEdit = New System.Windows.Forms.Button()
            Me.btnAdd = New System.Windows.Forms.Button()
            Me.dgOrderItems = New WIC.Windows.Common.DataGrid()
            Me.btnClose = New System.Windows.Forms.Button()
            Me.lblDate = New System.Windows.Forms.Label()
            Me.btnCancelOrder = New System.Windows.Forms.Button()
            Me.btnReceiveItem = New System.Windows.Forms.Button()
            Me.btnAddSupplier = New System.Windows.Forms.Button()
            Me.cboSupplier = New System.Windows.Forms.ComboBox()
            Me.lblSupplier = New System.Windows.Forms.Label()
            Me.grpOrderItems = New WIC.Windows.Common.GroupBox(Me.components)
            Me.btnReceiveAllItems = New System.Windows.Forms.Button()
            Me.lblOrderNo = New System.Windows.Forms.Label()
            Me.lblOrderNoValue = New System.Windows.Forms.Label()
            Me.lblTotalOrder = New System.Windows.Forms.Label()
            Me.lblTotalOrderValue = New System.Windows.Forms.Label()
            Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
            Me.uccOrderDate = New WIC.Windows.Common.CalendarControl()
            CType(Me.dgOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.grpOrderItems.SuspendLayout()
            CType(Me.uccOrderDate, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'btnPrintOrder
            '
            Me.btnPrintOrder.Enabled = False
            Me.btnPrintOrder.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnPrintOrder.Location = New System.Drawing.Point(216, 412)
            Me.btnPrintOrder.Name = "btnPrintOrder"
            Me.btnPrintOrder.Size = New System.Drawing.Size(75, 23)
            Me.btnPrintOrder.TabIndex = 10
            Me.btnPrintOrder.Text = "&Print Order"
            '
            'btnDelete
            '
            Me.btnDelete.Enabled = False
            Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnDelete.Location = New System.Drawing.Point(140, 274)
            Me.btnDelete.Name = "btnDelete"
            Me.btnDelete.Size = New System.Drawing.Size(56, 23)
            Me.btnDelete.TabIndex = 3
            Me.btnDelete.Text = "&Delete"
            '
            'btnEdit
            '
            Me.btnEdit.Enabled = False
            Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnEdit.Location = New System.Drawing.Point(76, 274)
            Me.btnEdit.Name = "btnEdit"
            Me.btnEdit.Size = New System.Drawing.Size(56, 23)
            Me.btnEdit.TabIndex = 2
            Me.btnEdit.Text = "&Edit"
            '
            'btnAdd
            '
            Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnAdd.Location = New System.Drawing.Point(12, 274)
            Me.btnAdd.Name = "btnAdd"
            Me.btnAdd.Size = New System.Drawing.Size(56, 23)
            Me.btnAdd.TabIndex = 1
            Me.btnAdd.Text = "&Add"
            '
            'dgOrderItems
            '
            Me.dgOrderItems.AllowNavigation = False
            Me.dgOrderItems.AllowSorting = False
            Me.dgOrderItems.BackgroundColor = System.Drawing.Color.White
            Me.dgOrderItems.CaptionVisible = False
            Me.dgOrderItems.DataMember = ""
            Me.dgOrderItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
            Me.dgOrderItems.Location = New System.Drawing.Point(8, 16)
            Me.dgOrderItems.Mode = WIC.Windows.Common.SelectionMode.Single
            Me.dgOrderItems.Name = "dgOrderItems"
            Me.dgOrderItems.RowHeadersVisible = False
            Me.dgOrderItems.Size = New System.Drawing.Size(568, 244)
            Me.dgOrderItems.TabIndex = 0
            Me.dgOrderItems.Tag = "Order Items"
            '
            'btnClose
            '
            Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnClose.Location = New System.Drawing.Point(516, 412)
            Me.btnClose.Name = "btnClose"
            Me.btnClose.Size = New System.Drawing.Size(68, 23)
            Me.btnClose.TabIndex = 12
            Me.btnClose.Text = "Close"
            '
            'lblDate
            '
            Me.lblDate.AutoSize = True
            Me.lblDate.Location = New System.Drawing.Point(60, 44)
            Me.lblDate.Name = "lblDate"
            Me.lblDate.Size = New System.Drawing.Size(59, 13)
            Me.lblDate.TabIndex = 2
            Me.lblDate.Text = "Order Date"
            Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'btnCancelOrder
            '
            Me.btnCancelOrder.Enabled = False
            Me.btnCancelOrder.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnCancelOrder.Location = New System.Drawing.Point(304, 412)
            Me.btnCancelOrder.Name = "btnCancelOrder"
            Me.btnCancelOrder.Size = New System.Drawing.Size(75, 23)
            Me.btnCancelOrder.TabIndex = 11
            Me.btnCancelOrder.Text = "Cancel &Order"
            '
            'btnReceiveItem
            '
            Me.btnReceiveItem.Enabled = False
            Me.btnReceiveItem.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnReceiveItem.Location = New System.Drawing.Point(392, 274)
            Me.btnReceiveItem.Name = "btnReceiveItem"
            Me.btnReceiveItem.Size = New System.Drawing.Size(76, 23)
            Me.btnReceiveItem.TabIndex = 4
            Me.btnReceiveItem.Text = "Receive &Item"
            '
            'btnAddSupplier
            '
            Me.btnAddSupplier.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnAddSupplier.Location = New System.Drawing.Point(488, 68)
            Me.btnAddSupplier.Name = "btnAddSupplier"
            Me.btnAddSupplier.Size = New System.Drawing.Size(24, 23)
            Me.btnAddSupplier.TabIndex = 8
            Me.btnAddSupplier.Text = "..."
            '
            'cboSupplier
            '
            Me.cboSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboSupplier.Location = New System.Drawing.Point(124, 69)
            Me.cboSupplier.Name = "cboSupplier"
            Me.cboSupplier.Size = New System.Drawing.Size(356, 21)
            Me.cboSupplier.TabIndex = 7
            Me.cboSupplier.Tag = "Supplier"
            '
            'lblSupplier
            '
            Me.lblSupplier.AutoSize = True
            Me.lblSupplier.Location = New System.Drawing.Point(72, 71)
            Me.lblSupplier.Name = "lblSupplier"
            Me.lblSupplier.Size = New System.Drawing.Size(45, 13)
            Me.lblSupplier.TabIndex = 6
            Me.lblSupplier.Text = "Supplier"
            Me.lblSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'grpOrderItems
            '
            Me.grpOrderItems.Controls.Add(Me.dgOrderItems)
            Me.grpOrderItems.Controls.Add(Me.btnEdit)
            Me.grpOrderItems.Controls.Add(Me.btnDelete)
            Me.grpOrderItems.Controls.Add(Me.btnReceiveItem)
            Me.grpOrderItems.Controls.Add(Me.btnAdd)
            Me.grpOrderItems.Controls.Add(Me.btnReceiveAllItems)
            Me.grpOrderItems.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.grpOrderItems.ForeColor = System.Drawing.SystemColors.ActiveCaption
            Me.grpOrderItems.Location = New System.Drawing.Point(8, 96)
            Me.grpOrderItems.Name = "grpOrderItems"
            Me.grpOrderItems.Size = New System.Drawing.Size(584, 308)
            Me.grpOrderItems.TabIndex = 9
            Me.grpOrderItems.TabStop = False
            Me.grpOrderItems.Text = "Items"
            '
            'btnReceiveAllItems
            '
            Me.btnReceiveAllItems.Enabled = False
            Me.btnReceiveAllItems.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnReceiveAllItems.Location = New System.Drawing.Point(476, 274)
            Me.btnReceiveAllItems.Name = "btnReceiveAllItems"
            Me.btnReceiveAllItems.Size = New System.Drawing.Size(96, 23)
            Me.btnReceiveAllItems.TabIndex = 5
            Me.btnReceiveAllItems.Text = "Receive All Item&s"
            '
            'lblOrderNo
            '
            Me.lblOrderNo.AutoSize = True
            Me.lblOrderNo.ForeColor = System.Drawing.SystemColors.ControlText
            Me.lblOrderNo.Location = New System.Drawing.Point(76, 16)
            Me.lblOrderNo.Name = "lblOrderNo"
            Me.lblOrderNo.Size = New System.Drawing.Size(43, 13)
            Me.lblOrderNo.TabIndex = 0
            Me.lblOrderNo.Text = "Order #"
            Me.lblOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblOrderNoValue
            '
            Me.lblOrderNoValue.AutoSize = True
            Me.lblOrderNoValue.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblOrderNoValue.Location = New System.Drawing.Point(128, 16)
            Me.lblOrderNoValue.Name = "lblOrderNoValue"
            Me.lblOrderNoValue.Size = New System.Drawing.Size(0, 13)
            Me.lblOrderNoValue.TabIndex = 1
            Me.lblOrderNoValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'lblTotalOrder
            '
            Me.lblTotalOrder.AutoSize = True
            Me.lblTotalOrder.ForeColor = System.Drawing.SystemColors.ControlText
            Me.lblTotalOrder.Location = New System.Drawing.Point(284, 44)
            Me.lblTotalOrder.Name = "lblTotalOrder"
            Me.lblTotalOrder.Size = New System.Drawing.Size(90, 13)
            Me.lblTotalOrder.TabIndex = 4
            Me.lblTotalOrder.Text = "Total Order Value"
            Me.lblTotalOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblTotalOrderValue
            '
            Me.lblTotalOrderValue.ForeColor = System.Drawing.SystemColors.Highlight
            Me.lblTotalOrderValue.Location = New System.Drawing.Point(388, 44)
            Me.lblTotalOrderValue.Name = "lblTotalOrderValue"
            Me.lblTotalOrderValue.Size = New System.Drawing.Size(88, 16)
            Me.lblTotalOrderValue.TabIndex = 5
            Me.lblTotalOrderValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'uccOrderDate
            '
            Me.uccOrderDate.BackColor = System.Drawing.SystemColors.Window
            Me.uccOrderDate.DateButtons.Add(DateButton1)
            Me.uccOrderDate.ForeColor = System.Drawing.SystemColors.WindowText
            Me.uccOrderDate.Location = New System.Drawing.Point(124, 42)
            Me.uccOrderDate.Name = "uccOrderDate"
            Me.uccOrderDate.NonAutoSizeHeight = 0
            Me.uccOrderDate.Size = New System.Drawing.Size(88, 21)
            Me.uccOrderDate.TabIndex = 3
            Me.uccOrderDate.Tag = "Order Date"
            '
            'frmOrder
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.btnClose
            Me.ClientSize = New System.Drawing.Size(598, 444)
            Me.Controls.Add(Me.uccOrderDate)
            Me.Controls.Add(Me.lblTotalOrder)
            Me.Controls.Add(Me.lblOrderNo)
            Me.Controls.Add(Me.lblSupplier)
            Me.Controls.Add(Me.lblDate)
            Me.Controls.Add(Me.lblTotalOrderValue)
            Me.Controls.Add(Me.grpOrderItems)
            Me.Controls.Add(Me.cboSupplier)
            Me.Controls.Add(Me.btnClose)
            Me.Controls.Add(Me.btnPrintOrder)
            Me.Controls.Add(Me.btnCancelOrder)
            Me.Controls.Add(Me.btnAddSupplier)
            Me.Controls.Add(Me.lblOrderNoValue)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
            Me.HelpProvider1.SetHelpKeyword(Me, "SO\Order_SCREEN.htm")
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmOrder"
            Me.HelpProvider1.SetShowHelp(Me, True)
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = Title
            CType(Me.dgOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
            Me.grpOrderItems.ResumeLayout(False)
            CType(Me.uccOrderDate, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

#End Region

    End Class

End Namespace
