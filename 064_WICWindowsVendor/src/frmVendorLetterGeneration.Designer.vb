Partial Class frmVendorLetterGeneration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDescription As WIC.Windows.Common.LabelControl
    Friend WithEvents txtDescription As WIC.Windows.Common.TextBoxControl
    Friend WithEvents grpLetterToSend As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lstLetterToSend As System.Windows.Forms.ListBox
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Public WithEvents chkLetterSentOutsideSystem As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents lblProgressStatus As WIC.Windows.Common.CenteredLabelControl
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDescription = New WIC.Windows.Common.LabelControl
        Me.txtDescription = New WIC.Windows.Common.TextBoxControl
        Me.grpLetterToSend = New WIC.Windows.Common.GroupBoxControl
        Me.lstLetterToSend = New System.Windows.Forms.ListBox
        Me.chkLetterSentOutsideSystem = New WIC.Windows.Common.CheckBoxControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblProgressStatus = New WIC.Windows.Common.CenteredLabelControl
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.grpLetterToSend.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDescription.Location = New System.Drawing.Point(8, 12)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(64, 20)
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
        'grpLetterToSend
        '
        Me.grpLetterToSend.Controls.Add(Me.lstLetterToSend)
        Me.grpLetterToSend.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpLetterToSend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpLetterToSend.Location = New System.Drawing.Point(8, 70)
        Me.grpLetterToSend.Name = "grpLetterToSend"
        Me.grpLetterToSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpLetterToSend.Size = New System.Drawing.Size(432, 168)
        Me.grpLetterToSend.TabIndex = 3
        Me.grpLetterToSend.Text = "Letter to Send"
        '
        'lstLetterToSend
        '
        Me.lstLetterToSend.Location = New System.Drawing.Point(8, 14)
        Me.lstLetterToSend.Name = "lstLetterToSend"
        Me.lstLetterToSend.Size = New System.Drawing.Size(418, 147)
        Me.lstLetterToSend.TabIndex = 0
        Me.lstLetterToSend.Tag = "LetterToSend"
        '
        'chkLetterSentOutsideSystem
        '
        Me.chkLetterSentOutsideSystem.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkLetterSentOutsideSystem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkLetterSentOutsideSystem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkLetterSentOutsideSystem.Location = New System.Drawing.Point(15, 40)
        Me.chkLetterSentOutsideSystem.Name = "chkLetterSentOutsideSystem"
        Me.chkLetterSentOutsideSystem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLetterSentOutsideSystem.Size = New System.Drawing.Size(174, 24)
        Me.chkLetterSentOutsideSystem.TabIndex = 2
        Me.chkLetterSentOutsideSystem.Text = "Letter Sent Outside System"
        Me.chkLetterSentOutsideSystem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(364, 258)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(284, 258)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblProgressStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblProgressStatus.Location = New System.Drawing.Point(93, 245)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProgressStatus.Size = New System.Drawing.Size(100, 14)
        Me.lblProgressStatus.TabIndex = 14
        Me.lblProgressStatus.Text = "Progress Status"
        Me.lblProgressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgressStatus.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(14, 266)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(258, 14)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 13
        Me.ProgressBar1.Visible = False
        '
        'frmVendorLetterGeneration
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(448, 290)
        Me.Controls.Add(Me.lblProgressStatus)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkLetterSentOutsideSystem)
        Me.Controls.Add(Me.grpLetterToSend)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Sending_Letter_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVendorLetterGeneration"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Letter Sent"
        Me.grpLetterToSend.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
