<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaptureVendorManagerSignature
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
        Me.gbCaptureSignature = New System.Windows.Forms.GroupBox
        Me.picSignature = New System.Windows.Forms.PictureBox
        Me.lblSignature = New System.Windows.Forms.Label
        Me.btnCapture = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblStatus = New System.Windows.Forms.Label
        Me.gbCaptureSignature.SuspendLayout()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbCaptureSignature
        '
        Me.gbCaptureSignature.Controls.Add(Me.picSignature)
        Me.gbCaptureSignature.Controls.Add(Me.lblSignature)
        Me.gbCaptureSignature.Controls.Add(Me.btnCapture)
        Me.gbCaptureSignature.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbCaptureSignature.Location = New System.Drawing.Point(2, 27)
        Me.gbCaptureSignature.Name = "gbCaptureSignature"
        Me.gbCaptureSignature.Size = New System.Drawing.Size(333, 133)
        Me.gbCaptureSignature.TabIndex = 1
        Me.gbCaptureSignature.TabStop = False
        Me.gbCaptureSignature.Text = "Authorized Signature"
        '
        'picSignature
        '
        Me.picSignature.Location = New System.Drawing.Point(75, 18)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(225, 76)
        Me.picSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSignature.TabIndex = 2
        Me.picSignature.TabStop = False
        '
        'lblSignature
        '
        Me.lblSignature.Location = New System.Drawing.Point(14, 35)
        Me.lblSignature.Name = "lblSignature"
        Me.lblSignature.Size = New System.Drawing.Size(57, 23)
        Me.lblSignature.TabIndex = 1
        Me.lblSignature.Text = "Signature:"
        Me.lblSignature.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSignature.Visible = False
        '
        'btnCapture
        '
        Me.btnCapture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCapture.Location = New System.Drawing.Point(107, 101)
        Me.btnCapture.Name = "btnCapture"
        Me.btnCapture.Size = New System.Drawing.Size(152, 23)
        Me.btnCapture.TabIndex = 1
        Me.btnCapture.Text = "&Capture Signature"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(142, 185)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(107, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save Signature"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(252, 185)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(15, 185)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(121, 23)
        Me.lblStatus.TabIndex = 13
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCaptureVendorManagerSignature
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(338, 228)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.gbCaptureSignature)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCaptureVendorManagerSignature"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCaptureVendorManagerSignature"
        Me.gbCaptureSignature.ResumeLayout(False)
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbCaptureSignature As System.Windows.Forms.GroupBox
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents lblSignature As System.Windows.Forms.Label
    Friend WithEvents btnCapture As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
