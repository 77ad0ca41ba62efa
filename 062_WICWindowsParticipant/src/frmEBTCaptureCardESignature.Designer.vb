<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTCaptureCardESignature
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
        Me.lblCardNumber = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picSignature = New System.Windows.Forms.PictureBox()
        Me.btnCaptureESignature = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSaveSignature = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMemberName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSaveFake = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCardNumber
        '
        Me.lblCardNumber.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardNumber.Location = New System.Drawing.Point(15, 48)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Size = New System.Drawing.Size(119, 23)
        Me.lblCardNumber.TabIndex = 1
        Me.lblCardNumber.Text = "Card Number"
        Me.lblCardNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 27)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "This signature indicates that the participant has received the EBT card."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picSignature)
        Me.GroupBox1.Controls.Add(Me.btnCaptureESignature)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(12, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 138)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Authorized Signature"
        '
        'picSignature
        '
        Me.picSignature.Location = New System.Drawing.Point(128, 19)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(268, 62)
        Me.picSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSignature.TabIndex = 4
        Me.picSignature.TabStop = False
        '
        'btnCaptureESignature
        '
        Me.btnCaptureESignature.Location = New System.Drawing.Point(113, 99)
        Me.btnCaptureESignature.Name = "btnCaptureESignature"
        Me.btnCaptureESignature.Size = New System.Drawing.Size(186, 23)
        Me.btnCaptureESignature.TabIndex = 0
        Me.btnCaptureESignature.Text = "&Capture Electronic Signature"
        Me.btnCaptureESignature.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(65, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Signature:"
        '
        'btnSaveSignature
        '
        Me.btnSaveSignature.Location = New System.Drawing.Point(200, 265)
        Me.btnSaveSignature.Name = "btnSaveSignature"
        Me.btnSaveSignature.Size = New System.Drawing.Size(111, 23)
        Me.btnSaveSignature.TabIndex = 2
        Me.btnSaveSignature.Text = "&Save Signature"
        Me.btnSaveSignature.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(344, 265)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(138, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "-"
        '
        'lblMemberName
        '
        Me.lblMemberName.AutoSize = True
        Me.lblMemberName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMemberName.Location = New System.Drawing.Point(154, 48)
        Me.lblMemberName.Name = "lblMemberName"
        Me.lblMemberName.Size = New System.Drawing.Size(76, 13)
        Me.lblMemberName.TabIndex = 5
        Me.lblMemberName.Text = "Member Name"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-88, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(396, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please capture the authorized signature for the following card."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSaveFake
        '
        Me.btnSaveFake.BackColor = System.Drawing.Color.Pink
        Me.btnSaveFake.Location = New System.Drawing.Point(18, 265)
        Me.btnSaveFake.Name = "btnSaveFake"
        Me.btnSaveFake.Size = New System.Drawing.Size(130, 23)
        Me.btnSaveFake.TabIndex = 6
        Me.btnSaveFake.Text = "Save Fake Signature"
        Me.btnSaveFake.UseVisualStyleBackColor = False
        Me.btnSaveFake.Visible = False
        '
        'frmEBTCaptureCardESignature
        '
        Me.AcceptButton = Me.btnSaveSignature
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(448, 303)
        Me.Controls.Add(Me.btnSaveFake)
        Me.Controls.Add(Me.lblMemberName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveSignature)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCardNumber)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTCaptureCardESignature"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capture Signature for Card"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCaptureESignature As System.Windows.Forms.Button
    Friend WithEvents btnSaveSignature As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMemberName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSaveFake As System.Windows.Forms.Button
End Class
