<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClaim
    Inherits WIC.Windows.Vendor.frmDialogBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClaim))
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.umeClaimAssessed = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblClaimAssessed = New System.Windows.Forms.Label
        Me.lblReason = New System.Windows.Forms.Label
        Me.cboReason = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblDate = New System.Windows.Forms.Label
        Me.uccClaimDate = New WIC.Windows.Common.CalendarControl
        Me.lblStaffMember = New System.Windows.Forms.Label
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.umeClaimAssessed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccClaimDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(65, 152)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(30, 13)
        Me.lblNotes.TabIndex = 14
        Me.lblNotes.Text = "Note"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AllowDrop = True
        Me.txtNotes.Location = New System.Drawing.Point(107, 152)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(257, 110)
        Me.txtNotes.TabIndex = 4
        Me.txtNotes.Tag = "Notes"
        '
        'umeClaimAssessed
        '
        Me.umeClaimAssessed.FormatString = ""
        Me.umeClaimAssessed.Location = New System.Drawing.Point(107, 46)
        Me.umeClaimAssessed.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.umeClaimAssessed.MaskInput = "$nnn,nnn.nn"
        Me.umeClaimAssessed.Name = "umeClaimAssessed"
        Me.umeClaimAssessed.Nullable = True
        Me.umeClaimAssessed.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.umeClaimAssessed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeClaimAssessed.Size = New System.Drawing.Size(102, 21)
        Me.umeClaimAssessed.TabIndex = 1
        Me.umeClaimAssessed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeClaimAssessed.Tag = "AmountAssessed"
        '
        'lblClaimAssessed
        '
        Me.lblClaimAssessed.AutoSize = True
        Me.lblClaimAssessed.Location = New System.Drawing.Point(20, 50)
        Me.lblClaimAssessed.Name = "lblClaimAssessed"
        Me.lblClaimAssessed.Size = New System.Drawing.Size(80, 13)
        Me.lblClaimAssessed.TabIndex = 11
        Me.lblClaimAssessed.Text = "Claim Assessed"
        '
        'lblReason
        '
        Me.lblReason.AutoSize = True
        Me.lblReason.Location = New System.Drawing.Point(56, 118)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(44, 13)
        Me.lblReason.TabIndex = 13
        Me.lblReason.Text = "Reason"
        '
        'cboReason
        '
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.FormattingEnabled = True
        Me.cboReason.Location = New System.Drawing.Point(107, 114)
        Me.cboReason.Name = "cboReason"
        Me.cboReason.Size = New System.Drawing.Size(257, 21)
        Me.cboReason.TabIndex = 3
        Me.cboReason.Tag = "Reason2"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(205, 279)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(295, 279)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(30, 16)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(70, 13)
        Me.lblDate.TabIndex = 10
        Me.lblDate.Text = "Date of Claim"
        '
        'uccClaimDate
        '
        Me.uccClaimDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccClaimDate.Location = New System.Drawing.Point(107, 12)
        Me.uccClaimDate.Name = "uccClaimDate"
        Me.uccClaimDate.NonAutoSizeHeight = 24
        Me.uccClaimDate.NullDateLabel = ""
        Me.uccClaimDate.Size = New System.Drawing.Size(102, 21)
        Me.uccClaimDate.SpinButtonIncrementValue = 0
        Me.uccClaimDate.TabIndex = 0
        Me.uccClaimDate.Tag = "ClaimDate"
        Me.uccClaimDate.Value = CType(resources.GetObject("uccClaimDate.Value"), Object)
        '
        'lblStaffMember
        '
        Me.lblStaffMember.AutoSize = True
        Me.lblStaffMember.Location = New System.Drawing.Point(30, 84)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(70, 13)
        Me.lblStaffMember.TabIndex = 12
        Me.lblStaffMember.Text = "Staff Member"
        '
        'cboStaffMember
        '
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.FormattingEnabled = True
        Me.cboStaffMember.Location = New System.Drawing.Point(107, 80)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(257, 21)
        Me.cboStaffMember.TabIndex = 2
        Me.cboStaffMember.Tag = "StaffMember"
        '
        'frmClaim
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(382, 314)
        Me.Controls.Add(Me.lblStaffMember)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.umeClaimAssessed)
        Me.Controls.Add(Me.lblClaimAssessed)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.cboReason)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.uccClaimDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "30700")
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 739)
        Me.MinimizeBox = False
        Me.Name = "frmClaim"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Claim"
        CType(Me.umeClaimAssessed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccClaimDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents umeClaimAssessed As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblClaimAssessed As System.Windows.Forms.Label
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Protected WithEvents uccClaimDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblStaffMember As System.Windows.Forms.Label
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
