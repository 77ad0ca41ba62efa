<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVRLocateBatch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblFoodInstrumentType As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBatchId As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cbPosted As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpen As System.Windows.Forms.CheckBox
    Friend WithEvents cbClosed As System.Windows.Forms.CheckBox
    Friend WithEvents cboVendor As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVRLocateBatch))
        Me.lblFoodInstrumentType = New System.Windows.Forms.Label
        Me.txtBatchId = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbClosed = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbPosted = New System.Windows.Forms.CheckBox
        Me.cbOpen = New System.Windows.Forms.CheckBox
        Me.cboVendor = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCreateNewBatch = New System.Windows.Forms.Button
        Me.dgVoucherBatches = New WIC.Windows.Common.DataGrid
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgVoucherBatches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFoodInstrumentType
        '
        Me.lblFoodInstrumentType.Location = New System.Drawing.Point(8, 64)
        Me.lblFoodInstrumentType.Name = "lblFoodInstrumentType"
        Me.lblFoodInstrumentType.Size = New System.Drawing.Size(52, 23)
        Me.lblFoodInstrumentType.TabIndex = 0
        Me.lblFoodInstrumentType.Text = "Batch ID"
        Me.lblFoodInstrumentType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBatchId
        '
        Me.txtBatchId.Location = New System.Drawing.Point(64, 64)
        Me.txtBatchId.MaxLength = 10
        Me.txtBatchId.Name = "txtBatchId"
        Me.txtBatchId.Size = New System.Drawing.Size(80, 20)
        Me.txtBatchId.TabIndex = 1
        Me.txtBatchId.Tag = "txtBatchId"
        Me.txtBatchId.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(504, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(504, 56)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(504, 24)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "Search"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbClosed)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbPosted)
        Me.GroupBox1.Controls.Add(Me.cbOpen)
        Me.GroupBox1.Controls.Add(Me.cboVendor)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblFoodInstrumentType)
        Me.GroupBox1.Controls.Add(Me.txtBatchId)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(28, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 104)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Criteria"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(343, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Status:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbPosted
        '
        Me.cbPosted.Location = New System.Drawing.Point(356, 76)
        Me.cbPosted.Name = "cbPosted"
        Me.cbPosted.Size = New System.Drawing.Size(68, 24)
        Me.cbPosted.TabIndex = 5
        Me.cbPosted.Text = "Posted"
        '
        'cbOpen
        '
        Me.cbOpen.Location = New System.Drawing.Point(355, 31)
        Me.cbOpen.Name = "cbOpen"
        Me.cbOpen.Size = New System.Drawing.Size(56, 24)
        Me.cbOpen.TabIndex = 4
        Me.cbOpen.Text = "Open"
        '
        'cbClosed
        '
        Me.cbClosed.Location = New System.Drawing.Point(356, 55)
        Me.cbClosed.Name = "cbClosed"
        Me.cbClosed.Size = New System.Drawing.Size(68, 24)
        Me.cbClosed.TabIndex = 7
        Me.cbClosed.Text = "Closed"
        '
        'cboVendor
        '
        Me.cboVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVendor.Location = New System.Drawing.Point(64, 28)
        Me.cboVendor.Name = "cboVendor"
        Me.cboVendor.Size = New System.Drawing.Size(256, 21)
        Me.cboVendor.TabIndex = 0
        Me.cboVendor.Tag = "cbxVendor"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Vendor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCreateNewBatch
        '
        Me.btnCreateNewBatch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateNewBatch.Location = New System.Drawing.Point(472, 336)
        Me.btnCreateNewBatch.Name = "btnCreateNewBatch"
        Me.btnCreateNewBatch.Size = New System.Drawing.Size(108, 23)
        Me.btnCreateNewBatch.TabIndex = 6
        Me.btnCreateNewBatch.Text = "Create New Batch"
        '
        'dgVoucherBatches
        '
        Me.dgVoucherBatches.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgVoucherBatches.CaptionVisible = False
        Me.dgVoucherBatches.DataMember = ""
        Me.dgVoucherBatches.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgVoucherBatches.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dgVoucherBatches.Location = New System.Drawing.Point(16, 132)
        Me.dgVoucherBatches.Mode = WIC.Windows.Common.SelectionMode.CellSelect
        Me.dgVoucherBatches.Name = "dgVoucherBatches"
        Me.dgVoucherBatches.ReadOnly = True
        Me.dgVoucherBatches.RowHeadersVisible = False
        Me.dgVoucherBatches.Size = New System.Drawing.Size(564, 192)
        Me.dgVoucherBatches.TabIndex = 7
        '
        'frmVRLocateBatch
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(592, 370)
        Me.Controls.Add(Me.dgVoucherBatches)
        Me.Controls.Add(Me.btnCreateNewBatch)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVRLocateBatch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Locate Batch"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgVoucherBatches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCreateNewBatch As System.Windows.Forms.Button
    Friend WithEvents dgVoucherBatches As WIC.Windows.Common.DataGrid
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider
End Class
