Partial Class frmConfirmChecks
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents dgChecks As WIC.Windows.Common.DataGrid
    Friend WithEvents gbChecks As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.gbChecks = New System.Windows.Forms.GroupBox
        Me.dgChecks = New WIC.Windows.Common.DataGrid
        Me.chkGenMailingLabel = New System.Windows.Forms.CheckBox
        Me.chkMailingChecks = New System.Windows.Forms.CheckBox
        Me.lblReprintReasonValue = New System.Windows.Forms.Label
        Me.lblReprintReasonLabel = New System.Windows.Forms.Label
        Me.lblVoidReaonLabel = New System.Windows.Forms.Label
        Me.cboVoidReason = New System.Windows.Forms.ComboBox
        Me.chkReprintChecks = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.gbChecks.SuspendLayout()
        CType(Me.dgChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(656, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(568, 288)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'gbChecks
        '
        Me.gbChecks.Controls.Add(Me.dgChecks)
        Me.gbChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbChecks.Location = New System.Drawing.Point(16, 16)
        Me.gbChecks.Name = "gbChecks"
        Me.gbChecks.Size = New System.Drawing.Size(728, 232)
        Me.gbChecks.TabIndex = 12
        Me.gbChecks.TabStop = False
        Me.gbChecks.Text = "Select Benefits"
        '
        'dgChecks
        '
        Me.dgChecks.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgChecks.CaptionVisible = False
        Me.dgChecks.DataMember = ""
        Me.dgChecks.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgChecks.Location = New System.Drawing.Point(8, 24)
        Me.dgChecks.Mode = WIC.Windows.Common.SelectionMode.Multi
        Me.dgChecks.Name = "dgChecks"
        Me.dgChecks.ReadOnly = True
        Me.dgChecks.RowHeadersVisible = False
        Me.dgChecks.Size = New System.Drawing.Size(712, 200)
        Me.dgChecks.TabIndex = 0
        '
        'chkGenMailingLabel
        '
        Me.chkGenMailingLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGenMailingLabel.Location = New System.Drawing.Point(408, 288)
        Me.chkGenMailingLabel.Name = "chkGenMailingLabel"
        Me.chkGenMailingLabel.Size = New System.Drawing.Size(152, 24)
        Me.chkGenMailingLabel.TabIndex = 3
        Me.chkGenMailingLabel.Text = "Generate Address Label"
        '
        'chkMailingChecks
        '
        Me.chkMailingChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMailingChecks.Location = New System.Drawing.Point(296, 288)
        Me.chkMailingChecks.Name = "chkMailingChecks"
        Me.chkMailingChecks.TabIndex = 2
        Me.chkMailingChecks.Text = "Mailing Benefits"
        '
        'lblReprintReasonValue
        '
        Me.lblReprintReasonValue.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblReprintReasonValue.Location = New System.Drawing.Point(120, 288)
        Me.lblReprintReasonValue.Name = "lblReprintReasonValue"
        Me.lblReprintReasonValue.Size = New System.Drawing.Size(152, 16)
        Me.lblReprintReasonValue.TabIndex = 16
        Me.lblReprintReasonValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReprintReasonLabel
        '
        Me.lblReprintReasonLabel.Location = New System.Drawing.Point(16, 288)
        Me.lblReprintReasonLabel.Name = "lblReprintReasonLabel"
        Me.lblReprintReasonLabel.Size = New System.Drawing.Size(88, 16)
        Me.lblReprintReasonLabel.TabIndex = 15
        Me.lblReprintReasonLabel.Text = "Reprint Reason"
        Me.lblReprintReasonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVoidReaonLabel
        '
        Me.lblVoidReaonLabel.Location = New System.Drawing.Point(136, 256)
        Me.lblVoidReaonLabel.Name = "lblVoidReaonLabel"
        Me.lblVoidReaonLabel.Size = New System.Drawing.Size(112, 16)
        Me.lblVoidReaonLabel.TabIndex = 17
        Me.lblVoidReaonLabel.Text = "Reason for Voiding"
        Me.lblVoidReaonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboVoidReason
        '
        Me.cboVoidReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVoidReason.Location = New System.Drawing.Point(264, 256)
        Me.cboVoidReason.Name = "cboVoidReason"
        Me.cboVoidReason.Size = New System.Drawing.Size(256, 21)
        Me.cboVoidReason.TabIndex = 0
        Me.cboVoidReason.Tag = "VoidReason"
        '
        'chkReprintChecks
        '
        Me.chkReprintChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReprintChecks.Location = New System.Drawing.Point(528, 256)
        Me.chkReprintChecks.Name = "chkReprintChecks"
        Me.chkReprintChecks.TabIndex = 1
        Me.chkReprintChecks.Text = "Reprint Benefits"
        '
        'frmConfirmChecks
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(752, 328)
        Me.Controls.Add(Me.chkReprintChecks)
        Me.Controls.Add(Me.cboVoidReason)
        Me.Controls.Add(Me.lblVoidReaonLabel)
        Me.Controls.Add(Me.lblReprintReasonValue)
        Me.Controls.Add(Me.lblReprintReasonLabel)
        Me.Controls.Add(Me.chkGenMailingLabel)
        Me.Controls.Add(Me.chkMailingChecks)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbChecks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfirmChecks"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmConfirmChecks"
        Me.gbChecks.ResumeLayout(False)
        CType(Me.dgChecks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkGenMailingLabel As System.Windows.Forms.CheckBox
    Friend WithEvents chkMailingChecks As System.Windows.Forms.CheckBox
    Friend WithEvents lblReprintReasonValue As System.Windows.Forms.Label
    Friend WithEvents lblReprintReasonLabel As System.Windows.Forms.Label
    Friend WithEvents lblVoidReaonLabel As System.Windows.Forms.Label
    Friend WithEvents cboVoidReason As System.Windows.Forms.ComboBox
    Friend WithEvents chkReprintChecks As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
