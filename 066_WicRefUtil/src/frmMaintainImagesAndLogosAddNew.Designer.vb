<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaintainImagesAndLogosAddNew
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
        Me.btnCancel = New WIC.Windows.Common.NavigableButton()
        Me.btnOK = New WIC.Windows.Common.NavigableButton()
        Me.chkIsActive = New WIC.Windows.Common.NavigableCheckbox()
        Me.grpImages = New WIC.Windows.Common.GroupBoxControl()
        Me.btnBrowse = New WIC.Windows.Common.NavigableButton()
        Me.txtFileName = New WIC.Windows.Common.NavigableMaskableTextBox()
        Me.txtDescription = New WIC.Windows.Common.NavigableTextBox()
        Me.lblFileName = New WIC.Windows.Common.LabelControl()
        Me.lblDescription = New WIC.Windows.Common.LabelControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpPreview = New WIC.Windows.Common.GroupBoxControl()
        Me.btnPreviewNewImage = New WIC.Windows.Common.NavigableButton()
        Me.btnPreviewOldImage = New WIC.Windows.Common.NavigableButton()
        Me.grpImages.SuspendLayout()
        Me.grpPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(523, 303)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(437, 303)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkIsActive
        '
        Me.chkIsActive.AutoSize = True
        Me.chkIsActive.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkIsActive.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkIsActive.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkIsActive.Location = New System.Drawing.Point(84, 84)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIsActive.Size = New System.Drawing.Size(56, 17)
        Me.chkIsActive.TabIndex = 4
        Me.chkIsActive.Tag = "IsActive"
        Me.chkIsActive.Text = "Active"
        Me.chkIsActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpImages
        '
        Me.grpImages.Controls.Add(Me.btnBrowse)
        Me.grpImages.Controls.Add(Me.txtFileName)
        Me.grpImages.Controls.Add(Me.txtDescription)
        Me.grpImages.Controls.Add(Me.lblFileName)
        Me.grpImages.Controls.Add(Me.lblDescription)
        Me.grpImages.Controls.Add(Me.chkIsActive)
        Me.grpImages.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpImages.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpImages.Location = New System.Drawing.Point(12, 8)
        Me.grpImages.Name = "grpImages"
        Me.grpImages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpImages.Size = New System.Drawing.Size(585, 112)
        Me.grpImages.TabIndex = 0
        Me.grpImages.TabStop = False
        Me.grpImages.Text = "Image or Logo"
        '
        'btnBrowse
        '
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnBrowse.Image = Nothing
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowse.Location = New System.Drawing.Point(496, 51)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBrowse.Size = New System.Drawing.Size(65, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "&Browse..."
        Me.btnBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFileName
        '
        Me.txtFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFileName.Location = New System.Drawing.Point(84, 52)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Pattern = Nothing
        Me.txtFileName.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFileName.Size = New System.Drawing.Size(400, 20)
        Me.txtFileName.TabIndex = 2
        Me.txtFileName.Tag = "FileName"
        Me.txtFileName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtDescription
        '
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(84, 22)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDescription.Size = New System.Drawing.Size(477, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "LogoDescription"
        Me.txtDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblFileName
        '
        Me.lblFileName.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFileName.Location = New System.Drawing.Point(9, 52)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFileName.Size = New System.Drawing.Size(69, 20)
        Me.lblFileName.TabIndex = 9
        Me.lblFileName.Text = "File Name"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDescription.Location = New System.Drawing.Point(6, 22)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(73, 20)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPreview
        '
        Me.grpPreview.Controls.Add(Me.btnPreviewNewImage)
        Me.grpPreview.Controls.Add(Me.btnPreviewOldImage)
        Me.grpPreview.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpPreview.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpPreview.Location = New System.Drawing.Point(13, 129)
        Me.grpPreview.Name = "grpPreview"
        Me.grpPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpPreview.Size = New System.Drawing.Size(584, 162)
        Me.grpPreview.TabIndex = 1
        Me.grpPreview.TabStop = False
        Me.grpPreview.Text = "Preview"
        '
        'btnPreviewNewImage
        '
        Me.btnPreviewNewImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreviewNewImage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnPreviewNewImage.Image = Nothing
        Me.btnPreviewNewImage.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPreviewNewImage.Location = New System.Drawing.Point(322, 21)
        Me.btnPreviewNewImage.Name = "btnPreviewNewImage"
        Me.btnPreviewNewImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPreviewNewImage.Size = New System.Drawing.Size(176, 126)
        Me.btnPreviewNewImage.TabIndex = 1
        Me.btnPreviewNewImage.Text = "&New Image or Logo"
        Me.btnPreviewNewImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPreviewOldImage
        '
        Me.btnPreviewOldImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreviewOldImage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnPreviewOldImage.Image = Nothing
        Me.btnPreviewOldImage.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPreviewOldImage.Location = New System.Drawing.Point(80, 21)
        Me.btnPreviewOldImage.Name = "btnPreviewOldImage"
        Me.btnPreviewOldImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPreviewOldImage.Size = New System.Drawing.Size(176, 126)
        Me.btnPreviewOldImage.TabIndex = 0
        Me.btnPreviewOldImage.Text = "&Old Image or Logo"
        Me.btnPreviewOldImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMaintainImagesAndLogosAddNew
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(613, 340)
        Me.Controls.Add(Me.grpPreview)
        Me.Controls.Add(Me.grpImages)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaintainImagesAndLogosAddNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMaintainImagesAndLogosAddNew"
        Me.grpImages.ResumeLayout(False)
        Me.grpImages.PerformLayout()
        Me.grpPreview.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As WIC.Windows.Common.NavigableButton
    Friend WithEvents btnOK As WIC.Windows.Common.NavigableButton
    Friend WithEvents chkIsActive As WIC.Windows.Common.NavigableCheckbox
    Friend WithEvents grpImages As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lblDescription As WIC.Windows.Common.LabelControl
    Friend WithEvents txtDescription As WIC.Windows.Common.NavigableTextBox
    Friend WithEvents lblFileName As WIC.Windows.Common.LabelControl
    Friend WithEvents txtFileName As WIC.Windows.Common.NavigableMaskableTextBox
    Friend WithEvents btnBrowse As WIC.Windows.Common.NavigableButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpPreview As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents btnPreviewOldImage As WIC.Windows.Common.NavigableButton
    Friend WithEvents btnPreviewNewImage As WIC.Windows.Common.NavigableButton

End Class
