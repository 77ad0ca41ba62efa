<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTAssignCard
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
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblCardMember = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.umePAN = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCardMember
        '
        Appearance15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardMember.Appearance = Appearance15
        Me.lblCardMember.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCardMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardMember.Location = New System.Drawing.Point(12, 36)
        Me.lblCardMember.Name = "lblCardMember"
        Me.lblCardMember.Size = New System.Drawing.Size(321, 18)
        Me.lblCardMember.TabIndex = 96
        Me.lblCardMember.Text = "Jane Sample"
        Me.lblCardMember.WrapText = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(85, 18)
        Me.UltraLabel1.TabIndex = 95
        Me.UltraLabel1.Text = "Card Member"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 78)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(219, 18)
        Me.UltraLabel2.TabIndex = 97
        Me.UltraLabel2.Text = "Insert or Swipe Card, or Type PAN"
        '
        'umePAN
        '
        Appearance16.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance16.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umePAN.Appearance = Appearance16
        Me.umePAN.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.NumericPositive
        Me.umePAN.InputMask = "9999999999999999"
        Me.umePAN.Location = New System.Drawing.Point(12, 102)
        Me.umePAN.Name = "umePAN"
        Me.umePAN.PadChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.umePAN.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePAN.Size = New System.Drawing.Size(219, 20)
        Me.umePAN.TabIndex = 98
        Me.umePAN.Tag = "PAN"
        Me.umePAN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(177, 143)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 103
        Me.btnSave.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(258, 143)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 104
        Me.btnCancel.Text = "Cancel"
        '
        'frmEBTAssignCard
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(345, 178)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.umePAN)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.lblCardMember)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTAssignCard"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assign Card"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblCardMember As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents umePAN As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
