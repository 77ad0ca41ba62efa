<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendorLetterGenerationCustom
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        On Error Resume Next
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDescription As WIC.Windows.Common.LabelControl
    Friend WithEvents txtDescription As WIC.Windows.Common.TextBoxControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents lblFilePath As WIC.Windows.Common.LabelControl
    Friend WithEvents btnMailMerge As WIC.Windows.Common.ButtonControl
    Friend WithEvents txtMailMerge As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgressStatus As WIC.Windows.Common.CenteredLabelControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescription = New WIC.Windows.Common.LabelControl
        Me.txtDescription = New WIC.Windows.Common.TextBoxControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblFilePath = New WIC.Windows.Common.LabelControl
        Me.btnMailMerge = New WIC.Windows.Common.ButtonControl
        Me.txtMailMerge = New WIC.Windows.Common.MaskableTextBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblProgressStatus = New WIC.Windows.Common.CenteredLabelControl
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDescription.Location = New System.Drawing.Point(5, 12)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(67, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(76, 12)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDescription.Size = New System.Drawing.Size(360, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "Description"
        Me.txtDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(360, 90)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(280, 90)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFilePath
        '
        Me.lblFilePath.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblFilePath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFilePath.Location = New System.Drawing.Point(5, 41)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFilePath.Size = New System.Drawing.Size(65, 20)
        Me.lblFilePath.TabIndex = 5
        Me.lblFilePath.Text = "File Name"
        Me.lblFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnMailMerge
        '
        Me.btnMailMerge.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMailMerge.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnMailMerge.Image = Nothing
        Me.btnMailMerge.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMailMerge.Location = New System.Drawing.Point(361, 39)
        Me.btnMailMerge.Name = "btnMailMerge"
        Me.btnMailMerge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMailMerge.Size = New System.Drawing.Size(75, 23)
        Me.btnMailMerge.TabIndex = 7
        Me.btnMailMerge.Text = "&Browse..."
        Me.btnMailMerge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMailMerge
        '
        Me.txtMailMerge.BackColor = System.Drawing.SystemColors.Window
        Me.txtMailMerge.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMailMerge.Location = New System.Drawing.Point(76, 41)
        Me.txtMailMerge.Name = "txtMailMerge"
        Me.txtMailMerge.Pattern = Nothing
        Me.txtMailMerge.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtMailMerge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMailMerge.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtMailMerge.Size = New System.Drawing.Size(279, 20)
        Me.txtMailMerge.TabIndex = 6
        Me.txtMailMerge.Tag = "Template"
        Me.txtMailMerge.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 98)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(258, 14)
        Me.ProgressBar1.TabIndex = 11
        Me.ProgressBar1.Visible = False
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblProgressStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblProgressStatus.Location = New System.Drawing.Point(91, 77)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProgressStatus.Size = New System.Drawing.Size(100, 14)
        Me.lblProgressStatus.TabIndex = 12
        Me.lblProgressStatus.Text = "Progress Status"
        Me.lblProgressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgressStatus.Visible = False
        '
        'frmVendorLetterGenerationCustom
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(448, 129)
        Me.Controls.Add(Me.lblProgressStatus)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.txtMailMerge)
        Me.Controls.Add(Me.btnMailMerge)
        Me.Controls.Add(Me.lblFilePath)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Sending_Letter_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVendorLetterGenerationCustom"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmVendorLetterCustomGeneration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
