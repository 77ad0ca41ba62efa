<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTViewSignature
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pbSignature = New System.Windows.Forms.PictureBox
        Me.lblHouseholdID = New System.Windows.Forms.Label
        Me.lblParticipantID = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblCardNumber = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblHouseholdIDValue = New System.Windows.Forms.Label
        Me.lblParticipantIDValue = New System.Windows.Forms.Label
        Me.lblDateValue = New System.Windows.Forms.Label
        Me.lblCardNumberValue = New System.Windows.Forms.Label
        CType(Me.pbSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(302, 313)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'pbSignature
        '
        Me.pbSignature.Location = New System.Drawing.Point(11, 19)
        Me.pbSignature.Name = "pbSignature"
        Me.pbSignature.Size = New System.Drawing.Size(335, 166)
        Me.pbSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbSignature.TabIndex = 2
        Me.pbSignature.TabStop = False
        '
        'lblHouseholdID
        '
        Me.lblHouseholdID.AutoSize = True
        Me.lblHouseholdID.Location = New System.Drawing.Point(12, 13)
        Me.lblHouseholdID.Name = "lblHouseholdID"
        Me.lblHouseholdID.Size = New System.Drawing.Size(72, 13)
        Me.lblHouseholdID.TabIndex = 3
        Me.lblHouseholdID.Text = "Household ID"
        '
        'lblParticipantID
        '
        Me.lblParticipantID.AutoSize = True
        Me.lblParticipantID.Location = New System.Drawing.Point(15, 36)
        Me.lblParticipantID.Name = "lblParticipantID"
        Me.lblParticipantID.Size = New System.Drawing.Size(71, 13)
        Me.lblParticipantID.TabIndex = 4
        Me.lblParticipantID.Text = "Participant ID"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(54, 59)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(30, 13)
        Me.lblDate.TabIndex = 5
        Me.lblDate.Text = "Date"
        '
        'lblCardNumber
        '
        Me.lblCardNumber.AutoSize = True
        Me.lblCardNumber.Location = New System.Drawing.Point(15, 82)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Size = New System.Drawing.Size(69, 13)
        Me.lblCardNumber.TabIndex = 6
        Me.lblCardNumber.Text = "Card Number"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pbSignature)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(357, 195)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Signature"
        '
        'lblHouseholdIDValue
        '
        Me.lblHouseholdIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseholdIDValue.Location = New System.Drawing.Point(91, 13)
        Me.lblHouseholdIDValue.Name = "lblHouseholdIDValue"
        Me.lblHouseholdIDValue.Size = New System.Drawing.Size(267, 13)
        Me.lblHouseholdIDValue.TabIndex = 8
        '
        'lblParticipantIDValue
        '
        Me.lblParticipantIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipantIDValue.Location = New System.Drawing.Point(91, 36)
        Me.lblParticipantIDValue.Name = "lblParticipantIDValue"
        Me.lblParticipantIDValue.Size = New System.Drawing.Size(267, 13)
        Me.lblParticipantIDValue.TabIndex = 9
        '
        'lblDateValue
        '
        Me.lblDateValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDateValue.Location = New System.Drawing.Point(91, 59)
        Me.lblDateValue.Name = "lblDateValue"
        Me.lblDateValue.Size = New System.Drawing.Size(267, 13)
        Me.lblDateValue.TabIndex = 10
        '
        'lblCardNumberValue
        '
        Me.lblCardNumberValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardNumberValue.Location = New System.Drawing.Point(91, 82)
        Me.lblCardNumberValue.Name = "lblCardNumberValue"
        Me.lblCardNumberValue.Size = New System.Drawing.Size(267, 13)
        Me.lblCardNumberValue.TabIndex = 11
        '
        'frmEBTViewSignature
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(381, 344)
        Me.Controls.Add(Me.lblCardNumberValue)
        Me.Controls.Add(Me.lblDateValue)
        Me.Controls.Add(Me.lblParticipantIDValue)
        Me.Controls.Add(Me.lblHouseholdIDValue)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblCardNumber)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblParticipantID)
        Me.Controls.Add(Me.lblHouseholdID)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTViewSignature"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmEBTViewSignature"
        CType(Me.pbSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents pbSignature As System.Windows.Forms.PictureBox
    Friend WithEvents lblHouseholdID As System.Windows.Forms.Label
    Friend WithEvents lblParticipantID As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHouseholdIDValue As System.Windows.Forms.Label
    Friend WithEvents lblParticipantIDValue As System.Windows.Forms.Label
    Friend WithEvents lblDateValue As System.Windows.Forms.Label
    Friend WithEvents lblCardNumberValue As System.Windows.Forms.Label
End Class
