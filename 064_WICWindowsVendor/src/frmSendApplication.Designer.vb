<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendApplication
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rdoLetter As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInvitation As System.Windows.Forms.RadioButton
    Friend WithEvents lblEmailAddr As System.Windows.Forms.Label
    Friend WithEvents lblApp As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddr As System.Windows.Forms.TextBox
    Friend WithEvents cboApplication As System.Windows.Forms.ComboBox
  
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.rdoLetter = New System.Windows.Forms.RadioButton
        Me.rdoInvitation = New System.Windows.Forms.RadioButton
        Me.txtEmailAddr = New System.Windows.Forms.TextBox
        Me.lblEmailAddr = New System.Windows.Forms.Label
        Me.lblApp = New System.Windows.Forms.Label
        Me.cboApplication = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(232, 144)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(328, 144)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'rdoLetter
        '
        Me.rdoLetter.Location = New System.Drawing.Point(24, 16)
        Me.rdoLetter.Name = "rdoLetter"
        Me.rdoLetter.Size = New System.Drawing.Size(208, 24)
        Me.rdoLetter.TabIndex = 1
        Me.rdoLetter.Text = "Send vendor an application letter"
        '
        'rdoInvitation
        '
        Me.rdoInvitation.Location = New System.Drawing.Point(24, 40)
        Me.rdoInvitation.Name = "rdoInvitation"
        Me.rdoInvitation.Size = New System.Drawing.Size(344, 24)
        Me.rdoInvitation.TabIndex = 2
        Me.rdoInvitation.Text = "Send vendor an invitation to complete an online application"
        '
        'txtEmailAddr
        '
        Me.txtEmailAddr.Location = New System.Drawing.Point(96, 72)
        Me.txtEmailAddr.Name = "txtEmailAddr"
        Me.txtEmailAddr.Size = New System.Drawing.Size(328, 20)
        Me.txtEmailAddr.TabIndex = 3
        Me.txtEmailAddr.Tag = "Email Address"
        Me.txtEmailAddr.Text = ""
        '
        'lblEmailAddr
        '
        Me.lblEmailAddr.Location = New System.Drawing.Point(8, 72)
        Me.lblEmailAddr.Name = "lblEmailAddr"
        Me.lblEmailAddr.Size = New System.Drawing.Size(80, 23)
        Me.lblEmailAddr.TabIndex = 5
        Me.lblEmailAddr.Text = "E-mail"
        Me.lblEmailAddr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApp
        '
        Me.lblApp.Location = New System.Drawing.Point(8, 104)
        Me.lblApp.Name = "lblApp"
        Me.lblApp.Size = New System.Drawing.Size(80, 23)
        Me.lblApp.TabIndex = 6
        Me.lblApp.Text = "Application"
        Me.lblApp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboApplication
        '
        Me.cboApplication.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboApplication.Location = New System.Drawing.Point(96, 104)
        Me.cboApplication.Name = "cboApplication"
        Me.cboApplication.Size = New System.Drawing.Size(328, 21)
        Me.cboApplication.TabIndex = 4
        Me.cboApplication.Tag = "Application"
        '
        'frmSendApplication
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(434, 176)
        Me.Controls.Add(Me.cboApplication)
        Me.Controls.Add(Me.lblApp)
        Me.Controls.Add(Me.lblEmailAddr)
        Me.Controls.Add(Me.txtEmailAddr)
        Me.Controls.Add(Me.rdoInvitation)
        Me.Controls.Add(Me.rdoLetter)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendApplication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send Application"
        Me.ResumeLayout(False)

    End Sub

End Class
