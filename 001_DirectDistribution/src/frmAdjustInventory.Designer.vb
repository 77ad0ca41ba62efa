<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjustInventory
#Region "Windows Form Designer generated code "
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblUPC As System.Windows.Forms.Label
    Friend WithEvents txtUPC As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblDescriptionValue As System.Windows.Forms.Label
    Friend WithEvents lblAdjustmentType As System.Windows.Forms.Label
    Friend WithEvents cboAdjustmentType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblUPC = New System.Windows.Forms.Label
        Me.txtUPC = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblDescriptionValue = New System.Windows.Forms.Label
        Me.lblAdjustmentType = New System.Windows.Forms.Label
        Me.cboAdjustmentType = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblUPC
        '
        Me.lblUPC.Location = New System.Drawing.Point(12, 15)
        Me.lblUPC.Name = "lblUPC"
        Me.lblUPC.Size = New System.Drawing.Size(110, 16)
        Me.lblUPC.Text = "UPC / PLU Code:"
        '
        'txtUPC
        '
        Me.txtUPC.Location = New System.Drawing.Point(128, 12)
        Me.txtUPC.Name = "txtUPC"
        Me.txtUPC.ReadOnly = True
        Me.txtUPC.Size = New System.Drawing.Size(150, 20)
        Me.txtUPC.TabIndex = 0
        Me.txtUPC.Tag = "UPC"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(286, 10)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "&Search..."
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 43)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(110, 16)
        Me.lblDescription.Text = "Description:"
        '
        'lblDescriptionValue
        '
        Me.lblDescriptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDescriptionValue.Location = New System.Drawing.Point(128, 43)
        Me.lblDescriptionValue.Name = "lblDescriptionValue"
        Me.lblDescriptionValue.Size = New System.Drawing.Size(240, 16)
        '
        'lblAdjustmentType
        '
        Me.lblAdjustmentType.Location = New System.Drawing.Point(12, 71)
        Me.lblAdjustmentType.Name = "lblAdjustmentType"
        Me.lblAdjustmentType.Size = New System.Drawing.Size(110, 16)
        Me.lblAdjustmentType.Text = "Adjustment Type:"
        '
        'cboAdjustmentType
        '
        Me.cboAdjustmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjustmentType.Location = New System.Drawing.Point(128, 68)
        Me.cboAdjustmentType.Name = "cboAdjustmentType"
        Me.cboAdjustmentType.Size = New System.Drawing.Size(150, 21)
        Me.cboAdjustmentType.TabIndex = 2
        Me.cboAdjustmentType.Tag = "AdjustmentType"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(12, 99)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(110, 16)
        Me.lblDate.Text = "Date Received:"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(128, 96)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpDate.TabIndex = 3
        '
        'lblQuantity
        '
        Me.lblQuantity.Location = New System.Drawing.Point(12, 127)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(110, 16)
        Me.lblQuantity.Text = "Quantity:"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(128, 124)
        Me.txtQuantity.MaxLength = 9
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(100, 20)
        Me.txtQuantity.TabIndex = 4
        Me.txtQuantity.Tag = "Quantity"
        '
        'lblPrice
        '
        Me.lblPrice.Location = New System.Drawing.Point(12, 155)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(110, 16)
        Me.lblPrice.Text = "Total Price:"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(128, 152)
        Me.txtPrice.MaxLength = 10
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(100, 20)
        Me.txtPrice.TabIndex = 5
        Me.txtPrice.Tag = "Price"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(205, 188)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(286, 188)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'frmAdjustInventory
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 222)
        Me.Controls.Add(Me.lblUPC)
        Me.Controls.Add(Me.txtUPC)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblDescriptionValue)
        Me.Controls.Add(Me.lblAdjustmentType)
        Me.Controls.Add(Me.cboAdjustmentType)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdjustInventory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adjust Inventory"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
