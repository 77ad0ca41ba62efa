<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNote
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblStaff As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblDateValue As System.Windows.Forms.Label
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblStaff = New System.Windows.Forms.Label
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.grpNote = New System.Windows.Forms.GroupBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblDateValue = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStaff
        '
        Me.lblStaff.Location = New System.Drawing.Point(156, 12)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.Size = New System.Drawing.Size(84, 23)
        Me.lblStaff.TabIndex = 0
        Me.lblStaff.Text = "Staff Member"
        Me.lblStaff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStaffMember
        '
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.Location = New System.Drawing.Point(244, 12)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(223, 21)
        Me.cboStaffMember.TabIndex = 1
        Me.cboStaffMember.Tag = "Staff Member"
        '
        'grpNote
        '
        Me.grpNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpNote.Controls.Add(Me.txtNote)
        Me.grpNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNote.Location = New System.Drawing.Point(8, 40)
        Me.grpNote.Name = "grpNote"
        Me.grpNote.Size = New System.Drawing.Size(600, 142)
        Me.grpNote.TabIndex = 2
        Me.grpNote.TabStop = False
        Me.grpNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(4, 16)
        Me.txtNote.Multiline = True
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.MaxLength = 4000
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNote.Size = New System.Drawing.Size(592, 122)
        Me.txtNote.TabIndex = 0
        Me.txtNote.Tag = "Note"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(452, 194)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(532, 194)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(12, 12)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(36, 23)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateValue
        '
        Me.lblDateValue.Location = New System.Drawing.Point(56, 12)
        Me.lblDateValue.Name = "lblDateValue"
        Me.lblDateValue.Size = New System.Drawing.Size(80, 23)
        Me.lblDateValue.TabIndex = 0
        Me.lblDateValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmNote
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(616, 224)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpNote)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.lblStaff)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblDateValue)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Note_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(632, 262)
        Me.Name = "frmNote"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpNote.ResumeLayout(False)
        Me.grpNote.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
