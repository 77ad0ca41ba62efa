<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageOnlineAppParams
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboPages = New System.Windows.Forms.ComboBox
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.lblRequiredInformation = New System.Windows.Forms.Label
        Me.pnlRequiredInformation = New System.Windows.Forms.Panel
        Me.lblOptionalInformation = New System.Windows.Forms.Label
        Me.pnlOptionalInformation = New System.Windows.Forms.Panel
        Me.lblCustonLabelText = New System.Windows.Forms.Label
        Me.pnlCustomLabelText = New System.Windows.Forms.Panel
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdApply = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboPages
        '
        Me.cboPages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPages.FormattingEnabled = True
        Me.cboPages.Location = New System.Drawing.Point(68, 11)
        Me.cboPages.Name = "cboPages"
        Me.cboPages.Size = New System.Drawing.Size(121, 21)
        Me.cboPages.TabStop = True
        Me.cboPages.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlControls.Controls.Add(Me.lblRequiredInformation)
        Me.pnlControls.Controls.Add(Me.lblOptionalInformation)
        Me.pnlControls.Controls.Add(Me.lblCustonLabelText)
        Me.pnlControls.Controls.Add(Me.pnlRequiredInformation)
        Me.pnlControls.Controls.Add(Me.pnlOptionalInformation)
        Me.pnlControls.Controls.Add(Me.pnlCustomLabelText)
        Me.pnlControls.Location = New System.Drawing.Point(12, 50)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(660, 422)
        Me.pnlControls.TabIndex = 1
        '
        'lblRequiredInformation
        '
        Me.lblRequiredInformation.AutoSize = True
        Me.lblRequiredInformation.Location = New System.Drawing.Point(13, 0)
        Me.lblRequiredInformation.Name = "lblRequiredInformation"
        Me.lblRequiredInformation.Size = New System.Drawing.Size(105, 13)
        Me.lblRequiredInformation.TabIndex = 10
        Me.lblRequiredInformation.Text = "Required Information"
        '
        'lblOptionalInformation
        '
        Me.lblOptionalInformation.AutoSize = True
        Me.lblOptionalInformation.Location = New System.Drawing.Point(13, 177)
        Me.lblOptionalInformation.Name = "lblOptionalInformation"
        Me.lblOptionalInformation.Size = New System.Drawing.Size(101, 13)
        Me.lblOptionalInformation.TabIndex = 11
        Me.lblOptionalInformation.Text = "Optional Information"
        '
        'lblCustonLabelText
        '
        Me.lblCustonLabelText.AutoSize = True
        Me.lblCustonLabelText.Location = New System.Drawing.Point(13, 354)
        Me.lblCustonLabelText.Name = "lblCustonLabelText"
        Me.lblCustonLabelText.Size = New System.Drawing.Size(95, 13)
        Me.lblCustonLabelText.TabIndex = 12
        Me.lblCustonLabelText.Text = "Custom Label Text"
        '
        'pnlRequiredInformation
        '
        Me.pnlRequiredInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRequiredInformation.Location = New System.Drawing.Point(3, 6)
        Me.pnlRequiredInformation.Name = "pnlRequiredInformation"
        Me.pnlRequiredInformation.Size = New System.Drawing.Size(629, 168)
        Me.pnlRequiredInformation.TabIndex = 0
        '
        'pnlOptionalInformation
        '
        Me.pnlOptionalInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlOptionalInformation.Location = New System.Drawing.Point(3, 183)
        Me.pnlOptionalInformation.Name = "pnlOptionalInformation"
        Me.pnlOptionalInformation.Size = New System.Drawing.Size(629, 168)
        Me.pnlOptionalInformation.TabIndex = 1
        '
        'pnlCustomLabelText
        '
        Me.pnlCustomLabelText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCustomLabelText.Location = New System.Drawing.Point(3, 360)
        Me.pnlCustomLabelText.Name = "pnlCustomLabelText"
        Me.pnlCustomLabelText.Size = New System.Drawing.Size(629, 50)
        Me.pnlCustomLabelText.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(435, 490)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "OK"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(516, 490)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Category"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(597, 490)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 4
        Me.cmdApply.Text = "&Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'frmManageOnlineAppParams
        '
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(684, 525)
        Me.Controls.Add(Me.cboPages)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageOnlineAppParams"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Online Application Parameters"
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboPages As System.Windows.Forms.ComboBox
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents pnlRequiredInformation As System.Windows.Forms.Panel
    Friend WithEvents pnlCustomLabelText As System.Windows.Forms.Panel
    Friend WithEvents pnlOptionalInformation As System.Windows.Forms.Panel
    Friend WithEvents lblCustonLabelText As System.Windows.Forms.Label
    Friend WithEvents lblOptionalInformation As System.Windows.Forms.Label
    Friend WithEvents lblRequiredInformation As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
