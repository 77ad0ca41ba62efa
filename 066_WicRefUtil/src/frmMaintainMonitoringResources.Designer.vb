Imports WIC.Common
Imports DraleniaWin = WIC.Windows.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintainMonitoringResources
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnAdd = New WIC.Windows.Common.NavigableButton
        Me.btnOK = New WIC.Windows.Common.NavigableButton
        Me.btnCancel = New WIC.Windows.Common.NavigableButton
        Me.grpResources = New System.Windows.Forms.GroupBox
        Me.dgvResources = New WIC.Windows.Common.EditableDataGridView
        Me.EDITISACTIVE = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DELETEBUTTON = New WIC.Windows.Common.DataGridViewDisableButtonColumn
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpResources.SuspendLayout()
        CType(Me.dgvResources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(14, 307)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(513, 307)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(605, 307)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpResources
        '
        Me.grpResources.Controls.Add(Me.dgvResources)
        Me.grpResources.Location = New System.Drawing.Point(14, 9)
        Me.grpResources.Name = "grpResources"
        Me.grpResources.Size = New System.Drawing.Size(666, 283)
        Me.grpResources.TabIndex = 1
        Me.grpResources.TabStop = False
        Me.grpResources.Text = "Monitoring Resources"
        '
        'dgvResources
        '
        Me.dgvResources.AllowNavigationOut = True
        Me.dgvResources.AllowUserToAddRows = False
        Me.dgvResources.AllowUserToResizeColumns = False
        Me.dgvResources.AllowUserToResizeRows = False
        Me.dgvResources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EDITISACTIVE, Me.DELETEBUTTON})
        Me.dgvResources.Location = New System.Drawing.Point(15, 22)
        Me.dgvResources.MultiSelect = False
        Me.dgvResources.Name = "dgvResources"
        Me.dgvResources.RowHeadersVisible = False
        Me.dgvResources.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvResources.Size = New System.Drawing.Size(637, 243)
        Me.dgvResources.StandardTab = True
        Me.dgvResources.SuppressDataErrors = False
        Me.dgvResources.TabIndex = 1
        '
        'EDITISACTIVE
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.NullValue = False
        Me.EDITISACTIVE.DefaultCellStyle = DataGridViewCellStyle1
        Me.EDITISACTIVE.HeaderText = "Active"
        Me.EDITISACTIVE.Name = "EDITISACTIVE"
        '
        'DELETEBUTTON
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.DELETEBUTTON.DefaultCellStyle = DataGridViewCellStyle2
        Me.DELETEBUTTON.HeaderText = "Delete"
        Me.DELETEBUTTON.Name = "DELETEBUTTON"
        '
        'HelpProvider1
        '
        '
        'frmMaintainMonitoringResources
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(694, 342)
        Me.Controls.Add(Me.grpResources)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaintainMonitoringResources"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMaintainMonitoringResources"
        Me.grpResources.ResumeLayout(False)
        CType(Me.dgvResources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAdd As DraleniaWin.NavigableButton
    Friend WithEvents btnOK As DraleniaWin.NavigableButton
    Friend WithEvents btnCancel As DraleniaWin.NavigableButton
    Friend WithEvents grpResources As System.Windows.Forms.GroupBox
    Friend WithEvents dgvResources As DraleniaWin.EditableDataGridView
    Friend WithEvents EDITISACTIVE As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DELETEBUTTON As DraleniaWin.DataGridViewDisableButtonColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
