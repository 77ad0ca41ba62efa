<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBFAmount
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblBreastfeedAmount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboBreastfeedAmount As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblBreastfeedAmount = New Infragistics.Win.Misc.UltraLabel
        Me.cboBreastfeedAmount = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblBreastfeedAmount
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.lblBreastfeedAmount.Appearance = Appearance1
        Me.lblBreastfeedAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBreastfeedAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBreastfeedAmount.Location = New System.Drawing.Point(-5, 20)
        Me.lblBreastfeedAmount.Name = "lblBreastfeedAmount"
        Me.lblBreastfeedAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBreastfeedAmount.Size = New System.Drawing.Size(132, 18)
        Me.lblBreastfeedAmount.TabIndex = 32
        Me.lblBreastfeedAmount.Text = "Amount of Breastfeeding"
        '
        'cboBreastfeedAmount
        '
        Me.cboBreastfeedAmount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreastfeedAmount.Enabled = False
        Me.cboBreastfeedAmount.Location = New System.Drawing.Point(135, 15)
        Me.cboBreastfeedAmount.Name = "cboBreastfeedAmount"
        Me.cboBreastfeedAmount.Size = New System.Drawing.Size(160, 21)
        Me.cboBreastfeedAmount.TabIndex = 31
        Me.cboBreastfeedAmount.Tag = "Amount of Breastfeeding"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(220, 55)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(115, 55)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 29
        Me.btnOk.Text = "OK"
        '
        'frmBFAmount
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(307, 98)
        Me.Controls.Add(Me.lblBreastfeedAmount)
        Me.Controls.Add(Me.cboBreastfeedAmount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBFAmount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Amount of Breastfeeding"
        Me.ResumeLayout(False)

    End Sub

End Class
