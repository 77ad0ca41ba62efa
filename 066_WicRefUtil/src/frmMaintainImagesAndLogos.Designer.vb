<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintainImagesAndLogos
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnAdd = New WIC.Windows.Common.NavigableButton()
        Me.btnCancel = New WIC.Windows.Common.NavigableButton()
        Me.dgvImages = New WIC.Windows.Common.EditableDataGridView()
        Me.EDITISACTIVE = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DELETEBUTTON = New WIC.Windows.Common.DataGridViewDisableButtonColumn()
        Me.grpImages = New WIC.Windows.Common.GroupBoxControl()
        Me.btnEdit = New WIC.Windows.Common.NavigableButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnDetails = New WIC.Windows.Common.NavigableButton()
        Me.btnDelete = New WIC.Windows.Common.NavigableButton()
        CType(Me.dgvImages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpImages.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAdd.Location = New System.Drawing.Point(94, 315)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add..."
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(602, 315)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Close"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvImages
        '
        Me.dgvImages.AllowNavigationOut = True
        Me.dgvImages.AllowUserToAddRows = False
        Me.dgvImages.AllowUserToResizeColumns = True
        Me.dgvImages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvImages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EDITISACTIVE, Me.DELETEBUTTON})
        Me.dgvImages.Location = New System.Drawing.Point(16, 22)
        Me.dgvImages.Name = "dgvImages"
        Me.dgvImages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvImages.Size = New System.Drawing.Size(632, 254)
        Me.dgvImages.SuppressDataErrors = False
        Me.dgvImages.TabIndex = 1
        '
        'EDITISACTIVE
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.NullValue = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.EDITISACTIVE.DefaultCellStyle = DataGridViewCellStyle3
        Me.EDITISACTIVE.HeaderText = "Active"
        Me.EDITISACTIVE.Name = "EDITISACTIVE"
        Me.EDITISACTIVE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DELETEBUTTON
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.DELETEBUTTON.DefaultCellStyle = DataGridViewCellStyle4
        Me.DELETEBUTTON.HeaderText = "Delete"
        Me.DELETEBUTTON.Name = "DELETEBUTTON"
        Me.DELETEBUTTON.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DELETEBUTTON.Text = "Delete"
        '
        'grpImages
        '
        Me.grpImages.Controls.Add(Me.dgvImages)
        Me.grpImages.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpImages.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpImages.Location = New System.Drawing.Point(11, 7)
        Me.grpImages.Name = "grpImages"
        Me.grpImages.Size = New System.Drawing.Size(666, 293)
        Me.grpImages.TabIndex = 0
        Me.grpImages.TabStop = False
        Me.grpImages.Text = "Images and Logos"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnEdit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnEdit.Location = New System.Drawing.Point(177, 315)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit..."
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnDetails.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDetails.Location = New System.Drawing.Point(10, 315)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(75, 23)
        Me.btnDetails.TabIndex = 2
        Me.btnDetails.Text = "De&tails"
        Me.btnDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDelete.Location = New System.Drawing.Point(262, 315)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMaintainImagesAndLogos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(689, 350)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.grpImages)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaintainImagesAndLogos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMaintainImagesAndLogos"
        CType(Me.dgvImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpImages.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAdd As WIC.Windows.Common.NavigableButton
    Friend WithEvents btnCancel As WIC.Windows.Common.NavigableButton
    Friend WithEvents dgvImages As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents grpImages As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents btnEdit As WIC.Windows.Common.NavigableButton
    Friend WithEvents EDITISACTIVE As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DELETEBUTTON As WIC.Windows.Common.DataGridViewDisableButtonColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnDetails As WIC.Windows.Common.NavigableButton
    Friend WithEvents btnDelete As WIC.Windows.Common.NavigableButton
End Class
