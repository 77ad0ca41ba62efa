<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarkApplicantIneligible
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
    Friend WithEvents chkCrtIneligNotice As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblInEligReasonText As System.Windows.Forms.Label
    Friend WithEvents lblInEligReasonVal As System.Windows.Forms.Label
    Friend WithEvents lblInfoMsgCancel As System.Windows.Forms.Label
    Friend WithEvents lblInfoMsgOK As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMarkApplicantIneligible))
        Me.lblInEligReasonText = New System.Windows.Forms.Label
        Me.lblInEligReasonVal = New System.Windows.Forms.Label
        Me.lblInfoMsgCancel = New System.Windows.Forms.Label
        Me.lblInfoMsgOK = New System.Windows.Forms.Label
        Me.chkCrtIneligNotice = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblInEligReasonText
        '
        Me.lblInEligReasonText.Location = New System.Drawing.Point(20, 184)
        Me.lblInEligReasonText.Name = "lblInEligReasonText"
        Me.lblInEligReasonText.Size = New System.Drawing.Size(288, 20)
        Me.lblInEligReasonText.TabIndex = 0
        Me.lblInEligReasonText.Text = "The applicant is Ineligible for the following reason:"
        Me.lblInEligReasonText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInEligReasonVal
        '
        Me.lblInEligReasonVal.AutoSize = True
        Me.lblInEligReasonVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblInEligReasonVal.Location = New System.Drawing.Point(108, 216)
        Me.lblInEligReasonVal.Name = "lblInEligReasonVal"
        Me.lblInEligReasonVal.Size = New System.Drawing.Size(0, 16)
        Me.lblInEligReasonVal.TabIndex = 1
        Me.lblInEligReasonVal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInfoMsgCancel
        '
        Me.lblInfoMsgCancel.Location = New System.Drawing.Point(12, 248)
        Me.lblInfoMsgCancel.Name = "lblInfoMsgCancel"
        Me.lblInfoMsgCancel.Size = New System.Drawing.Size(280, 16)
        Me.lblInfoMsgCancel.TabIndex = 2
        Me.lblInfoMsgCancel.Text = "If the information entered is incorrect, select Cancel."
        Me.lblInfoMsgCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInfoMsgOK
        '
        Me.lblInfoMsgOK.Location = New System.Drawing.Point(12, 280)
        Me.lblInfoMsgOK.Name = "lblInfoMsgOK"
        Me.lblInfoMsgOK.Size = New System.Drawing.Size(280, 20)
        Me.lblInfoMsgOK.TabIndex = 3
        Me.lblInfoMsgOK.Text = "If the information entered is correct, select OK."
        Me.lblInfoMsgOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkCrtIneligNotice
        '
        Me.chkCrtIneligNotice.Checked = True
        Me.chkCrtIneligNotice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCrtIneligNotice.Location = New System.Drawing.Point(68, 328)
        Me.chkCrtIneligNotice.Name = "chkCrtIneligNotice"
        Me.chkCrtIneligNotice.Size = New System.Drawing.Size(168, 20)
        Me.chkCrtIneligNotice.TabIndex = 4
        Me.chkCrtIneligNotice.Text = "Create Ineligibility Notice"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(236, 376)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(148, 376)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(84, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(164, 164)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'frmMarkApplicantIneligible
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(328, 408)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkCrtIneligNotice)
        Me.Controls.Add(Me.lblInfoMsgOK)
        Me.Controls.Add(Me.lblInfoMsgCancel)
        Me.Controls.Add(Me.lblInEligReasonVal)
        Me.Controls.Add(Me.lblInEligReasonText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Mark_Applicant_as_Ineligible_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMarkApplicantIneligible"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub


End Class
