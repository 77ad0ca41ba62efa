<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMothersWicCategoryChange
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblTitle = New System.Windows.Forms.Label
        Me.gbMother = New System.Windows.Forms.GroupBox
        Me.lblMothersName = New Infragistics.Win.Misc.UltraLabel
        Me.lblMotherStateWicId = New Infragistics.Win.Misc.UltraLabel
        Me.lblNameLabel = New System.Windows.Forms.Label
        Me.lblStateWicIdLabel = New System.Windows.Forms.Label
        Me.gbLinkedInfants = New System.Windows.Forms.GroupBox
        Me.dgvInfants = New WIC.Windows.Common.EditableDataGridView
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbMother.SuspendLayout()
        Me.gbLinkedInfants.SuspendLayout()
        CType(Me.dgvInfants, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(217, 13)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Change Breastfeeding Information for Infants"
        '
        'gbMother
        '
        Me.gbMother.Controls.Add(Me.lblMothersName)
        Me.gbMother.Controls.Add(Me.lblMotherStateWicId)
        Me.gbMother.Controls.Add(Me.lblNameLabel)
        Me.gbMother.Controls.Add(Me.lblStateWicIdLabel)
        Me.gbMother.Location = New System.Drawing.Point(12, 38)
        Me.gbMother.Name = "gbMother"
        Me.gbMother.Size = New System.Drawing.Size(990, 52)
        Me.gbMother.TabIndex = 1
        Me.gbMother.TabStop = False
        Me.gbMother.Text = "Mother"
        '
        'lblMothersName
        '
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblMothersName.Appearance = Appearance1
        Me.lblMothersName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMothersName.Location = New System.Drawing.Point(441, 18)
        Me.lblMothersName.Name = "lblMothersName"
        Me.lblMothersName.Size = New System.Drawing.Size(388, 24)
        Me.lblMothersName.TabIndex = 3
        Me.lblMothersName.Text = "N/A"
        '
        'lblMotherStateWicId
        '
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblMotherStateWicId.Appearance = Appearance2
        Me.lblMotherStateWicId.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMotherStateWicId.Location = New System.Drawing.Point(91, 18)
        Me.lblMotherStateWicId.Name = "lblMotherStateWicId"
        Me.lblMotherStateWicId.Size = New System.Drawing.Size(76, 24)
        Me.lblMotherStateWicId.TabIndex = 2
        Me.lblMotherStateWicId.Text = "N/A"
        '
        'lblNameLabel
        '
        Me.lblNameLabel.AutoSize = True
        Me.lblNameLabel.Location = New System.Drawing.Point(400, 23)
        Me.lblNameLabel.Name = "lblNameLabel"
        Me.lblNameLabel.Size = New System.Drawing.Size(35, 13)
        Me.lblNameLabel.TabIndex = 1
        Me.lblNameLabel.Text = "Name"
        '
        'lblStateWicIdLabel
        '
        Me.lblStateWicIdLabel.AutoSize = True
        Me.lblStateWicIdLabel.Location = New System.Drawing.Point(17, 23)
        Me.lblStateWicIdLabel.Name = "lblStateWicIdLabel"
        Me.lblStateWicIdLabel.Size = New System.Drawing.Size(70, 13)
        Me.lblStateWicIdLabel.TabIndex = 0
        Me.lblStateWicIdLabel.Text = "State WIC ID"
        '
        'gbLinkedInfants
        '
        Me.gbLinkedInfants.Controls.Add(Me.dgvInfants)
        Me.gbLinkedInfants.Location = New System.Drawing.Point(12, 96)
        Me.gbLinkedInfants.Name = "gbLinkedInfants"
        Me.gbLinkedInfants.Size = New System.Drawing.Size(990, 218)
        Me.gbLinkedInfants.TabIndex = 2
        Me.gbLinkedInfants.TabStop = False
        Me.gbLinkedInfants.Text = "Infants Born From This Pregnancy"
        '
        'dgvInfants
        '
        Me.dgvInfants.AllowUserToResizeColumns = True
        Me.dgvInfants.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInfants.EditColor = System.Drawing.SystemColors.Window
        Me.dgvInfants.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvInfants.Location = New System.Drawing.Point(6, 19)
        Me.dgvInfants.Name = "dgvInfants"
        Me.dgvInfants.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvInfants.Size = New System.Drawing.Size(978, 193)
        Me.dgvInfants.TabIndex = 17
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(842, 320)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(927, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmMothersWicCategoryChange
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1014, 355)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.gbLinkedInfants)
        Me.Controls.Add(Me.gbMother)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMothersWicCategoryChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mother's WIC Category Change"
        Me.gbMother.ResumeLayout(False)
        Me.gbMother.PerformLayout()
        Me.gbLinkedInfants.ResumeLayout(False)
        CType(Me.dgvInfants, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents gbMother As System.Windows.Forms.GroupBox
    Friend WithEvents lblNameLabel As System.Windows.Forms.Label
    Friend WithEvents lblStateWicIdLabel As System.Windows.Forms.Label
    Friend WithEvents lblMothersName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMotherStateWicId As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gbLinkedInfants As System.Windows.Forms.GroupBox
    Friend WithEvents dgvInfants As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
