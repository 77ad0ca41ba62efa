<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodPrescriptionSelectFormula
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.pnlContract = New System.Windows.Forms.Panel
        Me.lstContract = New System.Windows.Forms.ListBox
        Me.rdoContract = New System.Windows.Forms.RadioButton
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.pnlNonContract = New System.Windows.Forms.Panel
        Me.lstNonContract = New System.Windows.Forms.ListBox
        Me.rdoNonContract = New System.Windows.Forms.RadioButton
        Me.pnlSpecial = New System.Windows.Forms.Panel
        Me.lstSpecial = New System.Windows.Forms.ListBox
        Me.rdoSpecial = New System.Windows.Forms.RadioButton
        Me.lblStateWicIdLabel = New System.Windows.Forms.Label
        Me.lblNameLabel = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblNameValue = New System.Windows.Forms.Label
        Me.lblStateWicIdValue = New System.Windows.Forms.Label
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlContract.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.pnlNonContract.SuspendLayout()
        Me.pnlSpecial.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(466, 456)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(554, 456)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(21, 60)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlContract)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(622, 385)
        Me.SplitContainer1.SplitterDistance = 183
        Me.SplitContainer1.TabIndex = 3
        '
        'pnlContract
        '
        Me.pnlContract.Controls.Add(Me.lstContract)
        Me.pnlContract.Controls.Add(Me.rdoContract)
        Me.pnlContract.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContract.Location = New System.Drawing.Point(0, 0)
        Me.pnlContract.Name = "pnlContract"
        Me.pnlContract.Size = New System.Drawing.Size(622, 183)
        Me.pnlContract.TabIndex = 1
        '
        'lstContract
        '
        Me.lstContract.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstContract.Location = New System.Drawing.Point(140, 8)
        Me.lstContract.Name = "lstContract"
        Me.lstContract.ScrollAlwaysVisible = True
        Me.lstContract.Size = New System.Drawing.Size(477, 147)
        Me.lstContract.TabIndex = 1
        Me.lstContract.Tag = "Contract"
        '
        'rdoContract
        '
        Me.rdoContract.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoContract.Location = New System.Drawing.Point(30, 41)
        Me.rdoContract.Name = "rdoContract"
        Me.rdoContract.Size = New System.Drawing.Size(79, 24)
        Me.rdoContract.TabIndex = 0
        Me.rdoContract.Text = "Contract"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.pnlNonContract)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.pnlSpecial)
        Me.SplitContainer2.Size = New System.Drawing.Size(622, 198)
        Me.SplitContainer2.SplitterDistance = 88
        Me.SplitContainer2.TabIndex = 0
        '
        'pnlNonContract
        '
        Me.pnlNonContract.Controls.Add(Me.lstNonContract)
        Me.pnlNonContract.Controls.Add(Me.rdoNonContract)
        Me.pnlNonContract.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNonContract.Enabled = False
        Me.pnlNonContract.Location = New System.Drawing.Point(0, 0)
        Me.pnlNonContract.Name = "pnlNonContract"
        Me.pnlNonContract.Size = New System.Drawing.Size(622, 88)
        Me.pnlNonContract.TabIndex = 9
        '
        'lstNonContract
        '
        Me.lstNonContract.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNonContract.Location = New System.Drawing.Point(140, 3)
        Me.lstNonContract.Name = "lstNonContract"
        Me.lstNonContract.ScrollAlwaysVisible = True
        Me.lstNonContract.Size = New System.Drawing.Size(477, 69)
        Me.lstNonContract.TabIndex = 3
        Me.lstNonContract.Tag = "NonContract"
        '
        'rdoNonContract
        '
        Me.rdoNonContract.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoNonContract.Location = New System.Drawing.Point(30, 3)
        Me.rdoNonContract.Name = "rdoNonContract"
        Me.rdoNonContract.Size = New System.Drawing.Size(104, 24)
        Me.rdoNonContract.TabIndex = 2
        Me.rdoNonContract.Text = "Non-contract"
        '
        'pnlSpecial
        '
        Me.pnlSpecial.Controls.Add(Me.lstSpecial)
        Me.pnlSpecial.Controls.Add(Me.rdoSpecial)
        Me.pnlSpecial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSpecial.Enabled = False
        Me.pnlSpecial.Location = New System.Drawing.Point(0, 0)
        Me.pnlSpecial.Name = "pnlSpecial"
        Me.pnlSpecial.Size = New System.Drawing.Size(622, 106)
        Me.pnlSpecial.TabIndex = 8
        '
        'lstSpecial
        '
        Me.lstSpecial.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSpecial.Location = New System.Drawing.Point(140, 9)
        Me.lstSpecial.Name = "lstSpecial"
        Me.lstSpecial.ScrollAlwaysVisible = True
        Me.lstSpecial.Size = New System.Drawing.Size(476, 69)
        Me.lstSpecial.TabIndex = 6
        Me.lstSpecial.Tag = "Special"
        '
        'rdoSpecial
        '
        Me.rdoSpecial.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSpecial.Location = New System.Drawing.Point(30, 9)
        Me.rdoSpecial.Name = "rdoSpecial"
        Me.rdoSpecial.Size = New System.Drawing.Size(104, 24)
        Me.rdoSpecial.TabIndex = 4
        Me.rdoSpecial.Text = "Special"
        '
        'lblStateWicIdLabel
        '
        Me.lblStateWicIdLabel.AutoSize = True
        Me.lblStateWicIdLabel.Location = New System.Drawing.Point(17, 22)
        Me.lblStateWicIdLabel.Name = "lblStateWicIdLabel"
        Me.lblStateWicIdLabel.Size = New System.Drawing.Size(70, 13)
        Me.lblStateWicIdLabel.TabIndex = 2
        Me.lblStateWicIdLabel.Text = "State WIC ID"
        '
        'lblNameLabel
        '
        Me.lblNameLabel.AutoSize = True
        Me.lblNameLabel.Location = New System.Drawing.Point(173, 22)
        Me.lblNameLabel.Name = "lblNameLabel"
        Me.lblNameLabel.Size = New System.Drawing.Size(35, 13)
        Me.lblNameLabel.TabIndex = 3
        Me.lblNameLabel.Text = "Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblNameValue)
        Me.GroupBox1.Controls.Add(Me.lblStateWicIdValue)
        Me.GroupBox1.Controls.Add(Me.lblNameLabel)
        Me.GroupBox1.Controls.Add(Me.lblStateWicIdLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(622, 49)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Participant Information"
        '
        'lblNameValue
        '
        Me.lblNameValue.AutoSize = True
        Me.lblNameValue.Location = New System.Drawing.Point(214, 22)
        Me.lblNameValue.Name = "lblNameValue"
        Me.lblNameValue.Size = New System.Drawing.Size(0, 13)
        Me.lblNameValue.TabIndex = 5
        '
        'lblStateWicIdValue
        '
        Me.lblStateWicIdValue.AutoSize = True
        Me.lblStateWicIdValue.Location = New System.Drawing.Point(93, 22)
        Me.lblStateWicIdValue.Name = "lblStateWicIdValue"
        Me.lblStateWicIdValue.Size = New System.Drawing.Size(27, 13)
        Me.lblStateWicIdValue.TabIndex = 4
        Me.lblStateWicIdValue.Text = "N/A"
        '
        'frmFoodPrescriptionSelectFormula
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(657, 491)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "frmFoodPrescriptionSelectFormula"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlContract.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.pnlNonContract.ResumeLayout(False)
        Me.pnlSpecial.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlContract As System.Windows.Forms.Panel
    Friend WithEvents lstContract As System.Windows.Forms.ListBox
    Friend WithEvents rdoContract As System.Windows.Forms.RadioButton
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlNonContract As System.Windows.Forms.Panel
    Friend WithEvents lstNonContract As System.Windows.Forms.ListBox
    Friend WithEvents rdoNonContract As System.Windows.Forms.RadioButton
    Friend WithEvents pnlSpecial As System.Windows.Forms.Panel
    Friend WithEvents lstSpecial As System.Windows.Forms.ListBox
    Friend WithEvents rdoSpecial As System.Windows.Forms.RadioButton
    Friend WithEvents lblStateWicIdLabel As System.Windows.Forms.Label
    Friend WithEvents lblNameLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNameValue As System.Windows.Forms.Label
    Friend WithEvents lblStateWicIdValue As System.Windows.Forms.Label

End Class
