<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPC20XXFileGenerationDialog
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
    Friend WithEvents lblDatabaseServer As System.Windows.Forms.Label
    Friend WithEvents txtDatabaseServer As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabaseName As System.Windows.Forms.TextBox
    Friend WithEvents lblDatabaseName As System.Windows.Forms.Label
    Friend WithEvents txtDatabaseUserId As System.Windows.Forms.TextBox
    Friend WithEvents lblDatabaseUserId As System.Windows.Forms.Label
    Friend WithEvents txtDatabasePassword As System.Windows.Forms.TextBox
    Friend WithEvents lblDatabasePassword As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDatabaseServer = New System.Windows.Forms.Label
        Me.txtDatabaseServer = New System.Windows.Forms.TextBox
        Me.txtDatabaseName = New System.Windows.Forms.TextBox
        Me.lblDatabaseName = New System.Windows.Forms.Label
        Me.txtDatabaseUserId = New System.Windows.Forms.TextBox
        Me.lblDatabaseUserId = New System.Windows.Forms.Label
        Me.txtDatabasePassword = New System.Windows.Forms.TextBox
        Me.lblDatabasePassword = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblDatabaseServer
        '
        Me.lblDatabaseServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabaseServer.Location = New System.Drawing.Point(2, 16)
        Me.lblDatabaseServer.Name = "lblDatabaseServer"
        Me.lblDatabaseServer.Size = New System.Drawing.Size(129, 24)
        Me.lblDatabaseServer.TabIndex = 0
        Me.lblDatabaseServer.Tag = ""
        Me.lblDatabaseServer.Text = "Database Server"
        Me.lblDatabaseServer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDatabaseServer
        '
        Me.txtDatabaseServer.Location = New System.Drawing.Point(136, 16)
        Me.txtDatabaseServer.Name = "txtDatabaseServer"
        Me.txtDatabaseServer.Size = New System.Drawing.Size(184, 20)
        Me.txtDatabaseServer.TabIndex = 1
        Me.txtDatabaseServer.Tag = "DatabaseServer"
        '
        'txtDatabaseName
        '
        Me.txtDatabaseName.Location = New System.Drawing.Point(136, 48)
        Me.txtDatabaseName.MaxLength = 0
        Me.txtDatabaseName.Name = "txtDatabaseName"
        Me.txtDatabaseName.Size = New System.Drawing.Size(184, 20)
        Me.txtDatabaseName.TabIndex = 3
        Me.txtDatabaseName.Tag = "DatabaseName"
        '
        'lblDatabaseName
        '
        Me.lblDatabaseName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabaseName.Location = New System.Drawing.Point(2, 48)
        Me.lblDatabaseName.Name = "lblDatabaseName"
        Me.lblDatabaseName.Size = New System.Drawing.Size(129, 24)
        Me.lblDatabaseName.TabIndex = 2
        Me.lblDatabaseName.Tag = ""
        Me.lblDatabaseName.Text = "Database Name"
        Me.lblDatabaseName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDatabaseUserId
        '
        Me.txtDatabaseUserId.Location = New System.Drawing.Point(136, 80)
        Me.txtDatabaseUserId.MaxLength = 0
        Me.txtDatabaseUserId.Name = "txtDatabaseUserId"
        Me.txtDatabaseUserId.Size = New System.Drawing.Size(184, 20)
        Me.txtDatabaseUserId.TabIndex = 5
        Me.txtDatabaseUserId.Tag = "DatabaseUserId"
        Me.txtDatabaseUserId.Text = "appuser"
        '
        'lblDatabaseUserId
        '
        Me.lblDatabaseUserId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabaseUserId.Location = New System.Drawing.Point(2, 80)
        Me.lblDatabaseUserId.Name = "lblDatabaseUserId"
        Me.lblDatabaseUserId.Size = New System.Drawing.Size(129, 24)
        Me.lblDatabaseUserId.TabIndex = 4
        Me.lblDatabaseUserId.Tag = ""
        Me.lblDatabaseUserId.Text = "Database User ID"
        Me.lblDatabaseUserId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDatabasePassword
        '
        Me.txtDatabasePassword.Location = New System.Drawing.Point(136, 112)
        Me.txtDatabasePassword.MaxLength = 0
        Me.txtDatabasePassword.Name = "txtDatabasePassword"
        Me.txtDatabasePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDatabasePassword.Size = New System.Drawing.Size(184, 20)
        Me.txtDatabasePassword.TabIndex = 7
        Me.txtDatabasePassword.Tag = "DatabasePassword"
        Me.txtDatabasePassword.Text = "YOUR_PASSWORD"
        '
        'lblDatabasePassword
        '
        Me.lblDatabasePassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabasePassword.Location = New System.Drawing.Point(2, 112)
        Me.lblDatabasePassword.Name = "lblDatabasePassword"
        Me.lblDatabasePassword.Size = New System.Drawing.Size(129, 24)
        Me.lblDatabasePassword.TabIndex = 6
        Me.lblDatabasePassword.Tag = ""
        Me.lblDatabasePassword.Text = "Database Password"
        Me.lblDatabasePassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(246, 145)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(160, 145)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'frmPC20XXFileGenerationDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(338, 192)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDatabasePassword)
        Me.Controls.Add(Me.txtDatabaseUserId)
        Me.Controls.Add(Me.txtDatabaseName)
        Me.Controls.Add(Me.txtDatabaseServer)
        Me.Controls.Add(Me.lblDatabasePassword)
        Me.Controls.Add(Me.lblDatabaseUserId)
        Me.Controls.Add(Me.lblDatabaseName)
        Me.Controls.Add(Me.lblDatabaseServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\PC20XX_File_Generation_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPC20XXFileGenerationDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
