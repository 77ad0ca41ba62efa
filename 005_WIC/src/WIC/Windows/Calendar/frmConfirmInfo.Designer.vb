Namespace WIC.Windows.Calendar

Partial Class frmConfirmInfo
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents grpContactInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblAddressVal As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneVal As System.Windows.Forms.Label
    Friend WithEvents lblNameVal As System.Windows.Forms.Label
    Friend WithEvents lblCityStateAndZipVal As System.Windows.Forms.Label
    Friend WithEvents lblFollowupDateText As System.Windows.Forms.Label
    Friend WithEvents chkPrintNotice As System.Windows.Forms.CheckBox
    Friend WithEvents grpComments As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents uccConfirmDate As WIC.Windows.Common.CalendarControl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfirmInfo))
        Me.grpContactInfo = New System.Windows.Forms.GroupBox
        Me.lblAddressVal = New System.Windows.Forms.Label
        Me.lblTelephoneVal = New System.Windows.Forms.Label
        Me.lblNameVal = New System.Windows.Forms.Label
        Me.lblCityStateAndZipVal = New System.Windows.Forms.Label
        Me.chkConfirm = New System.Windows.Forms.CheckBox
        Me.chkPrintNotice = New System.Windows.Forms.CheckBox
        Me.grpComments = New System.Windows.Forms.GroupBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccConfirmDate = New WIC.Windows.Common.CalendarControl
        Me.lblFollowupDateText = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpContactInfo.SuspendLayout()
        Me.grpComments.SuspendLayout()
        CType(Me.uccConfirmDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpContactInfo
        '
        Me.grpContactInfo.Controls.Add(Me.lblAddressVal)
        Me.grpContactInfo.Controls.Add(Me.lblTelephoneVal)
        Me.grpContactInfo.Controls.Add(Me.lblNameVal)
        Me.grpContactInfo.Controls.Add(Me.lblCityStateAndZipVal)
        Me.grpContactInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpContactInfo.Location = New System.Drawing.Point(6, 4)
        Me.grpContactInfo.Name = "grpContactInfo"
        Me.grpContactInfo.Size = New System.Drawing.Size(260, 124)
        Me.grpContactInfo.TabIndex = 0
        Me.grpContactInfo.TabStop = False
        Me.grpContactInfo.Text = "Contact Information"
        '
        'lblAddressVal
        '
        Me.lblAddressVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAddressVal.Location = New System.Drawing.Point(21, 46)
        Me.lblAddressVal.Name = "lblAddressVal"
        Me.lblAddressVal.Size = New System.Drawing.Size(227, 15)
        Me.lblAddressVal.TabIndex = 0
        '
        'lblTelephoneVal
        '
        Me.lblTelephoneVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTelephoneVal.Location = New System.Drawing.Point(21, 94)
        Me.lblTelephoneVal.Name = "lblTelephoneVal"
        Me.lblTelephoneVal.Size = New System.Drawing.Size(227, 15)
        Me.lblTelephoneVal.TabIndex = 0
        '
        'lblNameVal
        '
        Me.lblNameVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNameVal.Location = New System.Drawing.Point(21, 23)
        Me.lblNameVal.Name = "lblNameVal"
        Me.lblNameVal.Size = New System.Drawing.Size(227, 15)
        Me.lblNameVal.TabIndex = 0
        '
        'lblCityStateAndZipVal
        '
        Me.lblCityStateAndZipVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCityStateAndZipVal.Location = New System.Drawing.Point(21, 70)
        Me.lblCityStateAndZipVal.Name = "lblCityStateAndZipVal"
        Me.lblCityStateAndZipVal.Size = New System.Drawing.Size(227, 15)
        Me.lblCityStateAndZipVal.TabIndex = 0
        '
        'chkConfirm
        '
        Me.chkConfirm.Location = New System.Drawing.Point(60, 140)
        Me.chkConfirm.Name = "chkConfirm"
        Me.chkConfirm.Size = New System.Drawing.Size(148, 24)
        Me.chkConfirm.TabIndex = 1
        Me.chkConfirm.Text = "Appointment Confirmed"
        '
        'chkPrintNotice
        '
        Me.chkPrintNotice.Location = New System.Drawing.Point(76, 328)
        Me.chkPrintNotice.Name = "chkPrintNotice"
        Me.chkPrintNotice.Size = New System.Drawing.Size(84, 24)
        Me.chkPrintNotice.TabIndex = 5
        Me.chkPrintNotice.Text = "Print Notice"
        '
        'grpComments
        '
        Me.grpComments.Controls.Add(Me.txtComments)
        Me.grpComments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpComments.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpComments.Location = New System.Drawing.Point(6, 208)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Size = New System.Drawing.Size(260, 114)
        Me.grpComments.TabIndex = 3
        Me.grpComments.TabStop = False
        Me.grpComments.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(8, 16)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(244, 88)
        Me.txtComments.TabIndex = 4
        Me.txtComments.Tag = "Comments"
        Me.txtComments.Text = ""
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(100, 368)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(188, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'uccConfirmDate
        '
        Me.uccConfirmDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccConfirmDate.DateButtons.Add(DateButton1)
        Me.uccConfirmDate.Format = "MM/dd/yyyy"
        Me.uccConfirmDate.Location = New System.Drawing.Point(144, 174)
        Me.uccConfirmDate.Name = "uccConfirmDate"
        Me.uccConfirmDate.NonAutoSizeHeight = 24
        Me.uccConfirmDate.NullDateLabel = ""
        Me.uccConfirmDate.Size = New System.Drawing.Size(88, 21)
        Me.uccConfirmDate.TabIndex = 2
        Me.uccConfirmDate.Tag = "ConfirmedDate"
        Me.uccConfirmDate.Value = resources.GetObject("uccConfirmDate.Value")
        '
        'lblFollowupDateText
        '
        Me.lblFollowupDateText.Location = New System.Drawing.Point(60, 178)
        Me.lblFollowupDateText.Name = "lblFollowupDateText"
        Me.lblFollowupDateText.Size = New System.Drawing.Size(84, 15)
        Me.lblFollowupDateText.TabIndex = 0
        Me.lblFollowupDateText.Text = "Date Confirmed"
        '
        'frmConfirmInfo
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(272, 398)
        Me.Controls.Add(Me.lblFollowupDateText)
        Me.Controls.Add(Me.uccConfirmDate)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkConfirm)
        Me.Controls.Add(Me.grpContactInfo)
        Me.Controls.Add(Me.chkPrintNotice)
        Me.Controls.Add(Me.grpComments)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Follow-up_Information_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfirmInfo"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confirm Appointment"
        Me.grpContactInfo.ResumeLayout(False)
        Me.grpComments.ResumeLayout(False)
        CType(Me.uccConfirmDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
