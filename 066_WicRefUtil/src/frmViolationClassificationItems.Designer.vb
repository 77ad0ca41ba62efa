<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViolationclassificationItems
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
        Me.grpViolationClassificationItems = New System.Windows.Forms.GroupBox
        Me.dgvViolationClassificationItems = New System.Windows.Forms.DataGridView
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnSetColor = New System.Windows.Forms.Button
        Me.btnDetails = New System.Windows.Forms.Button
        Me.grpViolationClassificationItems.SuspendLayout()
        CType(Me.dgvViolationClassificationItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpViolationClassificationItems
        '
        Me.grpViolationClassificationItems.Controls.Add(Me.dgvViolationClassificationItems)
        Me.grpViolationClassificationItems.Location = New System.Drawing.Point(4, 16)
        Me.grpViolationClassificationItems.Name = "grpViolationClassificationItems"
        Me.grpViolationClassificationItems.Size = New System.Drawing.Size(722, 376)
        Me.grpViolationClassificationItems.TabIndex = 0
        Me.grpViolationClassificationItems.TabStop = False
        '
        'dgvViolationClassificationItems
        '
        Me.dgvViolationClassificationItems.AllowUserToAddRows = False
        Me.dgvViolationClassificationItems.AllowUserToDeleteRows = False
        Me.dgvViolationClassificationItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvViolationClassificationItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvViolationClassificationItems.Location = New System.Drawing.Point(14, 13)
        Me.dgvViolationClassificationItems.Name = "dgvViolationClassificationItems"
        Me.dgvViolationClassificationItems.ReadOnly = True
        Me.dgvViolationClassificationItems.Size = New System.Drawing.Size(695, 355)
        Me.dgvViolationClassificationItems.StandardTab = True
        Me.dgvViolationClassificationItems.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(640, 400)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(180, 400)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(100, 400)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit..."
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(20, 400)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add..."
        '
        'btnSetColor
        '
        Me.btnSetColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetColor.Location = New System.Drawing.Point(442, 400)
        Me.btnSetColor.Name = "btnSetColor"
        Me.btnSetColor.Size = New System.Drawing.Size(85, 23)
        Me.btnSetColor.TabIndex = 5
        Me.btnSetColor.Text = "Set Alert &Color"
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(260, 400)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(75, 23)
        Me.btnDetails.TabIndex = 4
        Me.btnDetails.Text = "De&tails"
        '
        'frmViolationClassificationItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(730, 438)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnSetColor)
        Me.Controls.Add(Me.grpViolationClassificationItems)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViolationclassificationItems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmVioclassificationItems"
        Me.grpViolationClassificationItems.ResumeLayout(False)
        CType(Me.dgvViolationClassificationItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpViolationClassificationItems As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dgvViolationClassificationItems As System.Windows.Forms.DataGridView
    Friend WithEvents btnSetColor As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
End Class
