<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResetMIMETOMachineConfirmation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResetMIMETOMachineConfirmation))
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblMachineID = New System.Windows.Forms.Label()
        Me.lblSelectedMIMETOMachine = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTypeYes = New System.Windows.Forms.TextBox()
        Me.txtTypePassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblWarning
        '
        Me.lblWarning.AutoSize = True
        Me.lblWarning.Location = New System.Drawing.Point(15, 16)
        Me.lblWarning.MaximumSize = New System.Drawing.Size(400, 0)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(400, 182)
        Me.lblWarning.TabIndex = 0
        Me.lblWarning.Text = resources.GetString("lblWarning.Text")
        '
        'lblMachineID
        '
        Me.lblMachineID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMachineID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachineID.Location = New System.Drawing.Point(106, 237)
        Me.lblMachineID.Name = "lblMachineID"
        Me.lblMachineID.Size = New System.Drawing.Size(167, 13)
        Me.lblMachineID.TabIndex = 1
        Me.lblMachineID.Text = "Selected MIMETO Machine"
        Me.lblMachineID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSelectedMIMETOMachine
        '
        Me.lblSelectedMIMETOMachine.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSelectedMIMETOMachine.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSelectedMIMETOMachine.Location = New System.Drawing.Point(279, 237)
        Me.lblSelectedMIMETOMachine.Name = "lblSelectedMIMETOMachine"
        Me.lblSelectedMIMETOMachine.Size = New System.Drawing.Size(170, 13)
        Me.lblSelectedMIMETOMachine.TabIndex = 2
        Me.lblSelectedMIMETOMachine.Text = "Machine ID"
        Me.lblSelectedMIMETOMachine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(12, 263)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(261, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Would you like to reset the selected MIMETO Machine?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTypeYes
        '
        Me.txtTypeYes.Location = New System.Drawing.Point(279, 260)
        Me.txtTypeYes.Name = "txtTypeYes"
        Me.txtTypeYes.Size = New System.Drawing.Size(110, 20)
        Me.txtTypeYes.TabIndex = 4
        Me.txtTypeYes.Tag = "TypeYes"
        '
        'txtTypePassword
        '
        Me.txtTypePassword.Location = New System.Drawing.Point(279, 313)
        Me.txtTypePassword.Name = "txtTypePassword"
        Me.txtTypePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtTypePassword.Size = New System.Drawing.Size(110, 20)
        Me.txtTypePassword.TabIndex = 6
        Me.txtTypePassword.Tag = "TypePassword"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(101, 316)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Please enter your password"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(346, 358)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(261, 358)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(279, 283)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 19)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Please type ""Yes"""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmResetMIMETOMachineConfirmation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(461, 412)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtTypePassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTypeYes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSelectedMIMETOMachine)
        Me.Controls.Add(Me.lblMachineID)
        Me.Controls.Add(Me.lblWarning)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResetMIMETOMachineConfirmation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reset MIMETO Machine"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents lblMachineID As System.Windows.Forms.Label
    Friend WithEvents lblSelectedMIMETOMachine As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTypeYes As System.Windows.Forms.TextBox
    Friend WithEvents txtTypePassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
