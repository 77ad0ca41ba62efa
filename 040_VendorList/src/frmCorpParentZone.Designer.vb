<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorpParentZone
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCorpParentZone))
        Me.lblCorpParent = New System.Windows.Forms.Label
        Me.cboCorpParents = New System.Windows.Forms.ComboBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpCorporateParentZones = New System.Windows.Forms.GroupBox
        Me.gvZones = New System.Windows.Forms.DataGridView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCorporateParentZones.SuspendLayout()
        CType(Me.gvZones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCorpParent
        '
        Me.lblCorpParent.AutoSize = True
        Me.lblCorpParent.Location = New System.Drawing.Point(22, 26)
        Me.lblCorpParent.Name = "lblCorpParent"
        Me.lblCorpParent.Size = New System.Drawing.Size(87, 13)
        Me.lblCorpParent.TabIndex = 0
        Me.lblCorpParent.Text = "Corporate Parent"
        '
        'cboCorpParents
        '
        Me.cboCorpParents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorpParents.FormattingEnabled = True
        Me.cboCorpParents.Location = New System.Drawing.Point(115, 18)
        Me.cboCorpParents.Name = "cboCorpParents"
        Me.cboCorpParents.Size = New System.Drawing.Size(347, 21)
        Me.cboCorpParents.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(25, 394)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add..."
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(115, 394)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit..."
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(210, 394)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete..."
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(517, 394)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpCorporateParentZones
        '
        Me.grpCorporateParentZones.Controls.Add(Me.gvZones)
        Me.grpCorporateParentZones.Location = New System.Drawing.Point(15, 56)
        Me.grpCorporateParentZones.Name = "grpCorporateParentZones"
        Me.grpCorporateParentZones.Size = New System.Drawing.Size(587, 330)
        Me.grpCorporateParentZones.TabIndex = 1
        Me.grpCorporateParentZones.TabStop = False
        Me.grpCorporateParentZones.Text = "Corporate Parent Zones"
        '
        'gvZones
        '
        Me.gvZones.AllowUserToAddRows = False
        Me.gvZones.AllowUserToDeleteRows = False
        Me.gvZones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvZones.Location = New System.Drawing.Point(10, 19)
        Me.gvZones.MultiSelect = False
        Me.gvZones.Name = "gvZones"
        Me.gvZones.Size = New System.Drawing.Size(567, 299)
        Me.gvZones.StandardTab = True
        Me.gvZones.TabIndex = 3
        Me.gvZones.TabStop = False
        '
        'HelpProvider1
        '
        '
        'frmCorpParentZone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(621, 440)
        Me.Controls.Add(Me.grpCorporateParentZones)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cboCorpParents)
        Me.Controls.Add(Me.lblCorpParent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorpParentZone"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Corporate Parent Zones"
        Me.grpCorporateParentZones.ResumeLayout(False)
        CType(Me.gvZones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCorpParent As System.Windows.Forms.Label
    Friend WithEvents cboCorpParents As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpCorporateParentZones As System.Windows.Forms.GroupBox
    Friend WithEvents gvZones As System.Windows.Forms.DataGridView
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
