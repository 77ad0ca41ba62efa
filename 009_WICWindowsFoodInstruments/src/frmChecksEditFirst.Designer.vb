<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChecksEditFirst
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblLDTU As System.Windows.Forms.Label
    Friend WithEvents lblFDTU As System.Windows.Forms.Label
    Friend WithEvents lblReasonForEditing As System.Windows.Forms.Label
    Friend WithEvents radSizeOneQuarter As System.Windows.Forms.RadioButton
    Friend WithEvents radSizeOneHalf As System.Windows.Forms.RadioButton
    Friend WithEvents radSizeThreeQuarter As System.Windows.Forms.RadioButton
    Friend WithEvents radSizeFull As System.Windows.Forms.RadioButton
    Friend WithEvents lblLastDateToUse As System.Windows.Forms.Label
    Friend WithEvents lblFirstDateToUse As System.Windows.Forms.Label
    Friend WithEvents grpPackageSize As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboReason = New System.Windows.Forms.ComboBox
        Me.lblReasonForEditing = New System.Windows.Forms.Label
        Me.grpPackageSize = New System.Windows.Forms.GroupBox
        Me.radSizeOneQuarter = New System.Windows.Forms.RadioButton
        Me.radSizeOneHalf = New System.Windows.Forms.RadioButton
        Me.radSizeThreeQuarter = New System.Windows.Forms.RadioButton
        Me.radSizeFull = New System.Windows.Forms.RadioButton
        Me.lblLDTU = New System.Windows.Forms.Label
        Me.lblFDTU = New System.Windows.Forms.Label
        Me.lblLastDateToUse = New System.Windows.Forms.Label
        Me.lblFirstDateToUse = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpPackageSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboReason
        '
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.Location = New System.Drawing.Point(128, 160)
        Me.cboReason.Name = "cboReason"
        Me.cboReason.Size = New System.Drawing.Size(192, 21)
        Me.cboReason.TabIndex = 4
        Me.cboReason.Tag = "Reason"
        '
        'lblReasonForEditing
        '
        Me.lblReasonForEditing.Location = New System.Drawing.Point(16, 160)
        Me.lblReasonForEditing.Name = "lblReasonForEditing"
        Me.lblReasonForEditing.Size = New System.Drawing.Size(104, 23)
        Me.lblReasonForEditing.TabIndex = 15
        Me.lblReasonForEditing.Text = "Reason for Editing"
        Me.lblReasonForEditing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPackageSize
        '
        Me.grpPackageSize.Controls.Add(Me.radSizeOneQuarter)
        Me.grpPackageSize.Controls.Add(Me.radSizeOneHalf)
        Me.grpPackageSize.Controls.Add(Me.radSizeThreeQuarter)
        Me.grpPackageSize.Controls.Add(Me.radSizeFull)
        Me.grpPackageSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPackageSize.Location = New System.Drawing.Point(16, 80)
        Me.grpPackageSize.Name = "grpPackageSize"
        Me.grpPackageSize.Size = New System.Drawing.Size(304, 64)
        Me.grpPackageSize.TabIndex = 14
        Me.grpPackageSize.TabStop = False
        Me.grpPackageSize.Tag = "PackageSize"
        Me.grpPackageSize.Text = "Package Size"
        '
        'radSizeOneQuarter
        '
        Me.radSizeOneQuarter.Location = New System.Drawing.Point(216, 24)
        Me.radSizeOneQuarter.Name = "radSizeOneQuarter"
        Me.radSizeOneQuarter.Size = New System.Drawing.Size(48, 24)
        Me.radSizeOneQuarter.TabIndex = 3
        Me.radSizeOneQuarter.Text = "1/4"
        '
        'radSizeOneHalf
        '
        Me.radSizeOneHalf.Location = New System.Drawing.Point(152, 24)
        Me.radSizeOneHalf.Name = "radSizeOneHalf"
        Me.radSizeOneHalf.Size = New System.Drawing.Size(48, 24)
        Me.radSizeOneHalf.TabIndex = 2
        Me.radSizeOneHalf.Text = "1/2"
        '
        'radSizeThreeQuarter
        '
        Me.radSizeThreeQuarter.Location = New System.Drawing.Point(88, 24)
        Me.radSizeThreeQuarter.Name = "radSizeThreeQuarter"
        Me.radSizeThreeQuarter.Size = New System.Drawing.Size(48, 24)
        Me.radSizeThreeQuarter.TabIndex = 1
        Me.radSizeThreeQuarter.Text = "3/4"
        '
        'radSizeFull
        '
        Me.radSizeFull.Checked = True
        Me.radSizeFull.Location = New System.Drawing.Point(16, 24)
        Me.radSizeFull.Name = "radSizeFull"
        Me.radSizeFull.Size = New System.Drawing.Size(48, 24)
        Me.radSizeFull.TabIndex = 0
        Me.radSizeFull.TabStop = True
        Me.radSizeFull.Text = "Full"
        '
        'lblLDTU
        '
        Me.lblLDTU.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblLDTU.Location = New System.Drawing.Point(160, 48)
        Me.lblLDTU.Name = "lblLDTU"
        Me.lblLDTU.TabIndex = 12
        Me.lblLDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFDTU
        '
        Me.lblFDTU.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblFDTU.Location = New System.Drawing.Point(160, 16)
        Me.lblFDTU.Name = "lblFDTU"
        Me.lblFDTU.TabIndex = 10
        Me.lblFDTU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastDateToUse
        '
        Me.lblLastDateToUse.Location = New System.Drawing.Point(48, 48)
        Me.lblLastDateToUse.Name = "lblLastDateToUse"
        Me.lblLastDateToUse.TabIndex = 9
        Me.lblLastDateToUse.Text = "Last Date to Use"
        Me.lblLastDateToUse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstDateToUse
        '
        Me.lblFirstDateToUse.Location = New System.Drawing.Point(48, 16)
        Me.lblFirstDateToUse.Name = "lblFirstDateToUse"
        Me.lblFirstDateToUse.TabIndex = 8
        Me.lblFirstDateToUse.Text = "First Date to Use"
        Me.lblFirstDateToUse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(240, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(152, 200)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'frmChecksEditFirst
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(328, 238)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboReason)
        Me.Controls.Add(Me.lblReasonForEditing)
        Me.Controls.Add(Me.grpPackageSize)
        Me.Controls.Add(Me.lblLDTU)
        Me.Controls.Add(Me.lblFDTU)
        Me.Controls.Add(Me.lblLastDateToUse)
        Me.Controls.Add(Me.lblFirstDateToUse)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Edit_First_Set_of_Checks_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChecksEditFirst"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit First Set of Benefits"
        Me.grpPackageSize.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
