<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateCounty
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
        Me.lblCountyCode = New System.Windows.Forms.Label
        Me.txtCountyCode = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblFipsCode = New System.Windows.Forms.Label
        Me.txtFipsCode = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblCountyCode
        '
        Me.lblCountyCode.AutoSize = True
        Me.lblCountyCode.Location = New System.Drawing.Point(12, 17)
        Me.lblCountyCode.Name = "lblCountyCode"
        Me.lblCountyCode.TabIndex = 0
        Me.lblCountyCode.Text = "County Code:"
        '
        'txtCountyCode
        '
        Me.txtCountyCode.MaxLength = 3
        Me.txtCountyCode.Location = New System.Drawing.Point(102, 14)
        Me.txtCountyCode.Name = "txtCountyCode"
        Me.txtCountyCode.Size = New System.Drawing.Size(60, 20)
        Me.txtCountyCode.TabIndex = 1
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 45)
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.MaxLength = 30
        Me.txtName.Location = New System.Drawing.Point(102, 42)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(220, 20)
        Me.txtName.TabIndex = 3
        '
        'lblFipsCode
        '
        Me.lblFipsCode.AutoSize = True
        Me.lblFipsCode.Location = New System.Drawing.Point(12, 73)
        Me.lblFipsCode.Name = "lblFipsCode"
        Me.lblFipsCode.TabIndex = 4
        Me.lblFipsCode.Text = "FIPS Code:"
        '
        'txtFipsCode
        '
        Me.txtFipsCode.MaxLength = 4
        Me.txtFipsCode.Location = New System.Drawing.Point(102, 70)
        Me.txtFipsCode.Name = "txtFipsCode"
        Me.txtFipsCode.Size = New System.Drawing.Size(60, 20)
        Me.txtFipsCode.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(156, 108)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(246, 108)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'frmUpdateCounty
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(338, 143)
        Me.Controls.Add(Me.lblCountyCode)
        Me.Controls.Add(Me.txtCountyCode)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblFipsCode)
        Me.Controls.Add(Me.txtFipsCode)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Counties_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateCounty"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "County"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCountyCode As System.Windows.Forms.Label
    Friend WithEvents txtCountyCode As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblFipsCode As System.Windows.Forms.Label
    Friend WithEvents txtFipsCode As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
