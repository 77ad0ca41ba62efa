<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintainZone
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaintainZone))
        Me.lblCorporateParent = New System.Windows.Forms.Label
        Me.lblCorpParentValue = New System.Windows.Forms.Label
        Me.lblZone = New System.Windows.Forms.Label
        Me.txtZone = New System.Windows.Forms.TextBox
        Me.grpSelectedVendors = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgvSelectedVendors = New System.Windows.Forms.DataGridView
        Me.grpAllVendors = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgvAllVendors = New System.Windows.Forms.DataGridView
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSelectedVendors.SuspendLayout()
        CType(Me.dgvSelectedVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAllVendors.SuspendLayout()
        CType(Me.dgvAllVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCorporateParent
        '
        Me.lblCorporateParent.AutoSize = True
        Me.lblCorporateParent.Location = New System.Drawing.Point(32, 26)
        Me.lblCorporateParent.Name = "lblCorporateParent"
        Me.lblCorporateParent.Size = New System.Drawing.Size(87, 13)
        Me.lblCorporateParent.TabIndex = 0
        Me.lblCorporateParent.Text = "Corporate Parent"
        '
        'lblCorpParentValue
        '
        Me.lblCorpParentValue.AutoSize = True
        Me.lblCorpParentValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCorpParentValue.Location = New System.Drawing.Point(147, 26)
        Me.lblCorpParentValue.Name = "lblCorpParentValue"
        Me.lblCorpParentValue.Size = New System.Drawing.Size(87, 13)
        Me.lblCorpParentValue.TabIndex = 1
        Me.lblCorpParentValue.Text = "Corporate Parent"
        Me.lblCorpParentValue.UseMnemonic = False
        '
        'lblZone
        '
        Me.lblZone.AutoSize = True
        Me.lblZone.Location = New System.Drawing.Point(87, 60)
        Me.lblZone.Name = "lblZone"
        Me.lblZone.Size = New System.Drawing.Size(32, 13)
        Me.lblZone.TabIndex = 2
        Me.lblZone.Text = "Zone"
        '
        'txtZone
        '
        Me.txtZone.Location = New System.Drawing.Point(150, 57)
        Me.txtZone.MaxLength = 50
        Me.txtZone.Name = "txtZone"
        Me.txtZone.Size = New System.Drawing.Size(275, 20)
        Me.txtZone.TabIndex = 0
        Me.txtZone.Tag = "Zone"
        '
        'grpSelectedVendors
        '
        Me.grpSelectedVendors.Controls.Add(Me.dgvSelectedVendors)
        Me.grpSelectedVendors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSelectedVendors.Location = New System.Drawing.Point(502, 100)
        Me.grpSelectedVendors.Name = "grpSelectedVendors"
        Me.grpSelectedVendors.Size = New System.Drawing.Size(434, 410)
        Me.grpSelectedVendors.TabIndex = 5
        Me.grpSelectedVendors.TabStop = False
        Me.grpSelectedVendors.Text = "Selected Vendors"
        '
        'dgvSelectedVendors
        '
        Me.dgvSelectedVendors.AllowUserToAddRows = False
        Me.dgvSelectedVendors.AllowUserToDeleteRows = False
        Me.dgvSelectedVendors.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvSelectedVendors.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvSelectedVendors.Location = New System.Drawing.Point(9, 16)
        Me.dgvSelectedVendors.Name = "dgvSelectedVendors"
        Me.dgvSelectedVendors.ReadOnly = True
        Me.dgvSelectedVendors.RowHeadersVisible = False
        Me.dgvSelectedVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSelectedVendors.Size = New System.Drawing.Size(415, 381)
        Me.dgvSelectedVendors.StandardTab = True
        Me.dgvSelectedVendors.TabIndex = 0
        '
        'grpAllVendors
        '
        Me.grpAllVendors.Controls.Add(Me.dgvAllVendors)
        Me.grpAllVendors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAllVendors.Location = New System.Drawing.Point(4, 100)
        Me.grpAllVendors.Name = "grpAllVendors"
        Me.grpAllVendors.Size = New System.Drawing.Size(434, 410)
        Me.grpAllVendors.TabIndex = 2
        Me.grpAllVendors.TabStop = False
        Me.grpAllVendors.Text = "All Vendors"
        '
        'dgvAllVendors
        '
        Me.dgvAllVendors.AllowUserToAddRows = False
        Me.dgvAllVendors.AllowUserToDeleteRows = False
        Me.dgvAllVendors.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvAllVendors.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvAllVendors.Location = New System.Drawing.Point(8, 16)
        Me.dgvAllVendors.Name = "dgvAllVendors"
        Me.dgvAllVendors.ReadOnly = True
        Me.dgvAllVendors.RowHeadersVisible = False
        Me.dgvAllVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAllVendors.Size = New System.Drawing.Size(415, 381)
        Me.dgvAllVendors.StandardTab = True
        Me.dgvAllVendors.TabIndex = 0
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Location = New System.Drawing.Point(452, 328)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(34, 34)
        Me.btnRemove.TabIndex = 4
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(452, 273)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(34, 34)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(846, 516)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(753, 516)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 24)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(150, 83)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 1
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'frmMaintainZone
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(945, 556)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grpSelectedVendors)
        Me.Controls.Add(Me.grpAllVendors)
        Me.Controls.Add(Me.txtZone)
        Me.Controls.Add(Me.lblZone)
        Me.Controls.Add(Me.lblCorpParentValue)
        Me.Controls.Add(Me.lblCorporateParent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaintainZone"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Zone"
        Me.grpSelectedVendors.ResumeLayout(False)
        CType(Me.dgvSelectedVendors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAllVendors.ResumeLayout(False)
        CType(Me.dgvAllVendors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCorporateParent As System.Windows.Forms.Label
    Friend WithEvents lblCorpParentValue As System.Windows.Forms.Label
    Friend WithEvents lblZone As System.Windows.Forms.Label
    Friend WithEvents txtZone As System.Windows.Forms.TextBox
    Friend WithEvents grpSelectedVendors As WIC.Windows.Common.GroupBox
    Friend WithEvents dgvSelectedVendors As System.Windows.Forms.DataGridView
    Friend WithEvents grpAllVendors As WIC.Windows.Common.GroupBox
    Friend WithEvents dgvAllVendors As System.Windows.Forms.DataGridView
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
