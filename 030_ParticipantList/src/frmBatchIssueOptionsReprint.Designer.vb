<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchIssueOptionsReprint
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkBenefits = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.cboLabelPrinters = New System.Windows.Forms.ComboBox()
        Me.lblAddressLabelPrinter = New System.Windows.Forms.Label()
        Me.chkPauseAfterLabels = New System.Windows.Forms.CheckBox()
        Me.ChkGenerateLabels = New System.Windows.Forms.CheckBox()
        Me.chkGenerateAddDocs = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(273, 183)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(361, 183)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'chkBenefits
        '
        Me.chkBenefits.AutoSize = True
        Me.chkBenefits.Location = New System.Drawing.Point(55, 34)
        Me.chkBenefits.Name = "chkBenefits"
        Me.chkBenefits.Size = New System.Drawing.Size(258, 17)
        Me.chkBenefits.TabIndex = 11
        Me.chkBenefits.Text = "Generate Checks (Current Checks will be voided)"
        Me.chkBenefits.UseVisualStyleBackColor = True
        '
        'cboLabelPrinters
        '
        Me.cboLabelPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabelPrinters.Enabled = False
        Me.cboLabelPrinters.Location = New System.Drawing.Point(165, 79)
        Me.cboLabelPrinters.Name = "cboLabelPrinters"
        Me.cboLabelPrinters.Size = New System.Drawing.Size(240, 21)
        Me.cboLabelPrinters.TabIndex = 25
        Me.cboLabelPrinters.Tag = "Address Label Printer"
        '
        'lblAddressLabelPrinter
        '
        Me.lblAddressLabelPrinter.Enabled = False
        Me.lblAddressLabelPrinter.Location = New System.Drawing.Point(41, 79)
        Me.lblAddressLabelPrinter.Name = "lblAddressLabelPrinter"
        Me.lblAddressLabelPrinter.Size = New System.Drawing.Size(120, 23)
        Me.lblAddressLabelPrinter.TabIndex = 24
        Me.lblAddressLabelPrinter.Text = "Address Label Printer"
        Me.lblAddressLabelPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkPauseAfterLabels
        '
        Me.chkPauseAfterLabels.AutoSize = True
        Me.chkPauseAfterLabels.Location = New System.Drawing.Point(165, 106)
        Me.chkPauseAfterLabels.Name = "chkPauseAfterLabels"
        Me.chkPauseAfterLabels.Size = New System.Drawing.Size(164, 17)
        Me.chkPauseAfterLabels.TabIndex = 23
        Me.chkPauseAfterLabels.Text = "Pause after Generating Label"
        Me.chkPauseAfterLabels.UseVisualStyleBackColor = True
        '
        'ChkGenerateLabels
        '
        Me.ChkGenerateLabels.AutoSize = True
        Me.ChkGenerateLabels.Location = New System.Drawing.Point(54, 60)
        Me.ChkGenerateLabels.Name = "ChkGenerateLabels"
        Me.ChkGenerateLabels.Size = New System.Drawing.Size(145, 17)
        Me.ChkGenerateLabels.TabIndex = 22
        Me.ChkGenerateLabels.Text = "Generate Address Labels"
        Me.ChkGenerateLabels.UseVisualStyleBackColor = True
        '
        'chkGenerateAddDocs
        '
        Me.chkGenerateAddDocs.AutoSize = True
        Me.chkGenerateAddDocs.Location = New System.Drawing.Point(54, 142)
        Me.chkGenerateAddDocs.Name = "chkGenerateAddDocs"
        Me.chkGenerateAddDocs.Size = New System.Drawing.Size(176, 17)
        Me.chkGenerateAddDocs.TabIndex = 21
        Me.chkGenerateAddDocs.Text = "Generate Additional Documents"
        Me.chkGenerateAddDocs.UseVisualStyleBackColor = True
        '
        'frmBatchIssueOptionsReprint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 218)
        Me.Controls.Add(Me.cboLabelPrinters)
        Me.Controls.Add(Me.lblAddressLabelPrinter)
        Me.Controls.Add(Me.chkPauseAfterLabels)
        Me.Controls.Add(Me.ChkGenerateLabels)
        Me.Controls.Add(Me.chkGenerateAddDocs)
        Me.Controls.Add(Me.chkBenefits)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchIssueOptionsReprint"
        Me.Text = "Reprint Entire Batch"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkBenefits As System.Windows.Forms.CheckBox
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Public WithEvents cboLabelPrinters As System.Windows.Forms.ComboBox
    Public WithEvents lblAddressLabelPrinter As System.Windows.Forms.Label
    Friend WithEvents chkPauseAfterLabels As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGenerateLabels As System.Windows.Forms.CheckBox
    Friend WithEvents chkGenerateAddDocs As System.Windows.Forms.CheckBox
End Class
