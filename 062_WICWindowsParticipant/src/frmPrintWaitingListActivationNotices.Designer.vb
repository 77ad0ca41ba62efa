<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintWaitingListActivationNotices
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblCountOfQueuedActivationNoticesVAL As System.Windows.Forms.Label
    Friend WithEvents lblCountOfQueuedActivationNoticesTXT As System.Windows.Forms.Label
    Friend WithEvents grpNoticeType As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radLetter As System.Windows.Forms.RadioButton
    Friend WithEvents radPostcard As System.Windows.Forms.RadioButton
    Friend WithEvents CtlAddressLabels As WIC.Windows.Common.ctlAddressLabels
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCountOfQueuedActivationNoticesVAL = New System.Windows.Forms.Label
        Me.lblCountOfQueuedActivationNoticesTXT = New System.Windows.Forms.Label
        Me.grpNoticeType = New System.Windows.Forms.GroupBox
        Me.radPostcard = New System.Windows.Forms.RadioButton
        Me.radLetter = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.CtlAddressLabels = New WIC.Windows.Common.ctlAddressLabels
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpNoticeType.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCountOfQueuedActivationNoticesVAL
        '
        Me.lblCountOfQueuedActivationNoticesVAL.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCountOfQueuedActivationNoticesVAL.Location = New System.Drawing.Point(54, 8)
        Me.lblCountOfQueuedActivationNoticesVAL.Name = "lblCountOfQueuedActivationNoticesVAL"
        Me.lblCountOfQueuedActivationNoticesVAL.Size = New System.Drawing.Size(36, 23)
        Me.lblCountOfQueuedActivationNoticesVAL.TabIndex = 0
        Me.lblCountOfQueuedActivationNoticesVAL.Text = "2"
        Me.lblCountOfQueuedActivationNoticesVAL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCountOfQueuedActivationNoticesTXT
        '
        Me.lblCountOfQueuedActivationNoticesTXT.Location = New System.Drawing.Point(90, 8)
        Me.lblCountOfQueuedActivationNoticesTXT.Name = "lblCountOfQueuedActivationNoticesTXT"
        Me.lblCountOfQueuedActivationNoticesTXT.Size = New System.Drawing.Size(280, 23)
        Me.lblCountOfQueuedActivationNoticesTXT.TabIndex = 1
        Me.lblCountOfQueuedActivationNoticesTXT.Text = "Waiting List Activation Notice(s) Queued for Production"
        Me.lblCountOfQueuedActivationNoticesTXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpNoticeType
        '
        Me.grpNoticeType.Controls.Add(Me.radPostcard)
        Me.grpNoticeType.Controls.Add(Me.radLetter)
        Me.grpNoticeType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNoticeType.Location = New System.Drawing.Point(12, 224)
        Me.grpNoticeType.Name = "grpNoticeType"
        Me.grpNoticeType.Size = New System.Drawing.Size(168, 56)
        Me.grpNoticeType.TabIndex = 8
        Me.grpNoticeType.TabStop = False
        Me.grpNoticeType.Text = "Notice Type"
        '
        'radPostcard
        '
        Me.radPostcard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radPostcard.Location = New System.Drawing.Point(80, 20)
        Me.radPostcard.Name = "radPostcard"
        Me.radPostcard.Size = New System.Drawing.Size(72, 24)
        Me.radPostcard.TabIndex = 1
        Me.radPostcard.Text = "PostCard"
        '
        'radLetter
        '
        Me.radLetter.Checked = True
        Me.radLetter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radLetter.Location = New System.Drawing.Point(16, 20)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(52, 24)
        Me.radLetter.TabIndex = 0
        Me.radLetter.TabStop = True
        Me.radLetter.Text = "Letter"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(254, 250)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(340, 250)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'CtlAddressLabels
        '
        Me.CtlAddressLabels.IsStartingLabelPosition = False
        Me.CtlAddressLabels.Location = New System.Drawing.Point(4, 37)
        Me.CtlAddressLabels.Name = "CtlAddressLabels"
        Me.CtlAddressLabels.Size = New System.Drawing.Size(416, 180)
        Me.CtlAddressLabels.TabIndex = 11
        '
        'frmPrintWaitingListActivationNotices
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 294)
        Me.Controls.Add(Me.CtlAddressLabels)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblCountOfQueuedActivationNoticesTXT)
        Me.Controls.Add(Me.lblCountOfQueuedActivationNoticesVAL)
        Me.Controls.Add(Me.grpNoticeType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Print_Waiting_List_Activation_Notices_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintWaitingListActivationNotices"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Waiting List Activation Notices"
        Me.grpNoticeType.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
