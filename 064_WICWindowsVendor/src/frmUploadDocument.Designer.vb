Imports WIC.Windows.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUploadDocument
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
        Me.lblDocument = New WIC.Windows.Common.LabelControl
        Me.txtPath = New WIC.Windows.Common.MaskableTextBox
        Me.btnSelectFile = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblDocument
        '
        Me.lblDocument.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblDocument.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDocument.Location = New System.Drawing.Point(0, 18)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDocument.Size = New System.Drawing.Size(76, 20)
        Me.lblDocument.TabIndex = 0
        Me.lblDocument.Text = "File Name"
        Me.lblDocument.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPath
        '
        Me.txtPath.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right
        Me.txtPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPath.Location = New System.Drawing.Point(83, 18)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Pattern = Nothing
        Me.txtPath.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPath.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtPath.Size = New System.Drawing.Size(309, 20)
        Me.txtPath.TabIndex = 1
        Me.txtPath.Tag = "txtPath"
        Me.txtPath.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnSelectFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSelectFile.Image = Nothing
        Me.btnSelectFile.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSelectFile.Location = New System.Drawing.Point(405, 17)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSelectFile.Size = New System.Drawing.Size(64, 21)
        Me.btnSelectFile.TabIndex = 2
        Me.btnSelectFile.Text = "&Browse..."
        Me.btnSelectFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(309, 49)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(395, 49)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUploadDocument
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(484, 85)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnSelectFile)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.lblDocument)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(474, 100)
        Me.Name = "frmUploadDocument"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmUploadDocument"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDocument As WIC.Windows.Common.LabelControl
    Friend WithEvents txtPath As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents btnSelectFile As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
