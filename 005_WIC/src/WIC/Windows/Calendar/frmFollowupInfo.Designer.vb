Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupInfo
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpContactInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblAddressVal As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneVal As System.Windows.Forms.Label
    Friend WithEvents lblNameVal As System.Windows.Forms.Label
    Friend WithEvents lblCityStateAndZipVal As System.Windows.Forms.Label
    Friend WithEvents chkFollowupComplete As System.Windows.Forms.CheckBox
    Friend WithEvents lblFollowupDateText As System.Windows.Forms.Label
    Friend WithEvents chkPrintNotice As System.Windows.Forms.CheckBox
    Friend WithEvents grpComments As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents uccFollowupDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpPrintNotice As System.Windows.Forms.GroupBox
    Friend WithEvents radParticipant As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radHousehold As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFollowupInfo))
        Me.grpContactInfo = New System.Windows.Forms.GroupBox
        Me.lblAddressVal = New System.Windows.Forms.Label
        Me.lblTelephoneVal = New System.Windows.Forms.Label
        Me.lblNameVal = New System.Windows.Forms.Label
        Me.lblCityStateAndZipVal = New System.Windows.Forms.Label
        Me.chkFollowupComplete = New System.Windows.Forms.CheckBox
        Me.chkPrintNotice = New System.Windows.Forms.CheckBox
        Me.grpComments = New System.Windows.Forms.GroupBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccFollowupDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblFollowupDateText = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpPrintNotice = New System.Windows.Forms.GroupBox
        Me.radHousehold = New System.Windows.Forms.RadioButton
        Me.radParticipant = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grpContactInfo.SuspendLayout()
        Me.grpComments.SuspendLayout()
        CType(Me.uccFollowupDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrintNotice.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpContactInfo
        '
        Me.grpContactInfo.Controls.Add(Me.lblAddressVal)
        Me.grpContactInfo.Controls.Add(Me.lblTelephoneVal)
        Me.grpContactInfo.Controls.Add(Me.lblNameVal)
        Me.grpContactInfo.Controls.Add(Me.lblCityStateAndZipVal)
        Me.grpContactInfo.ForeColor = System.Drawing.SystemColors.ControlText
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
        'chkFollowupComplete
        '
        Me.chkFollowupComplete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFollowupComplete.Location = New System.Drawing.Point(67, 10)
        Me.chkFollowupComplete.Name = "chkFollowupComplete"
        Me.chkFollowupComplete.Size = New System.Drawing.Size(132, 24)
        Me.chkFollowupComplete.TabIndex = 1
        Me.chkFollowupComplete.Text = "Completed"
        '
        'chkPrintNotice
        '
        Me.chkPrintNotice.Location = New System.Drawing.Point(20, 324)
        Me.chkPrintNotice.Name = "chkPrintNotice"
        Me.chkPrintNotice.Size = New System.Drawing.Size(84, 24)
        Me.chkPrintNotice.TabIndex = 5
        Me.chkPrintNotice.Text = "Print Notice"
        '
        'grpComments
        '
        Me.grpComments.Controls.Add(Me.txtComments)
        Me.grpComments.ForeColor = System.Drawing.SystemColors.ControlText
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
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(100, 408)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(188, 408)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'uccFollowupDate
        '
        Me.uccFollowupDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFollowupDate.DateButtons.Add(DateButton1)
        Me.uccFollowupDate.Format = "MM/dd/yyyy"
        Me.uccFollowupDate.Location = New System.Drawing.Point(104, 40)
        Me.uccFollowupDate.Name = "uccFollowupDate"
        Me.uccFollowupDate.NonAutoSizeHeight = 24
        Me.uccFollowupDate.NullDateLabel = ""
        Me.uccFollowupDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFollowupDate.TabIndex = 2
        Me.uccFollowupDate.Tag = "FollowupDate"
        Me.uccFollowupDate.Value = CType(resources.GetObject("uccFollowupDate.Value"), Object)
        '
        'lblFollowupDateText
        '
        Me.lblFollowupDateText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFollowupDateText.Location = New System.Drawing.Point(64, 42)
        Me.lblFollowupDateText.Name = "lblFollowupDateText"
        Me.lblFollowupDateText.Size = New System.Drawing.Size(34, 15)
        Me.lblFollowupDateText.TabIndex = 0
        Me.lblFollowupDateText.Text = "Date"
        '
        'grpPrintNotice
        '
        Me.grpPrintNotice.Controls.Add(Me.radHousehold)
        Me.grpPrintNotice.Controls.Add(Me.radParticipant)
        Me.grpPrintNotice.Enabled = False
        Me.grpPrintNotice.Location = New System.Drawing.Point(8, 328)
        Me.grpPrintNotice.Name = "grpPrintNotice"
        Me.grpPrintNotice.Size = New System.Drawing.Size(256, 68)
        Me.grpPrintNotice.TabIndex = 8
        Me.grpPrintNotice.TabStop = False
        '
        'radHousehold
        '
        Me.radHousehold.Location = New System.Drawing.Point(136, 28)
        Me.radHousehold.Name = "radHousehold"
        Me.radHousehold.Size = New System.Drawing.Size(104, 24)
        Me.radHousehold.TabIndex = 1
        Me.radHousehold.Text = "Household"
        '
        'radParticipant
        '
        Me.radParticipant.Checked = True
        Me.radParticipant.Location = New System.Drawing.Point(16, 28)
        Me.radParticipant.Name = "radParticipant"
        Me.radParticipant.Size = New System.Drawing.Size(104, 24)
        Me.radParticipant.TabIndex = 0
        Me.radParticipant.TabStop = True
        Me.radParticipant.Text = "Participant"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkFollowupComplete)
        Me.GroupBox1.Controls.Add(Me.lblFollowupDateText)
        Me.GroupBox1.Controls.Add(Me.uccFollowupDate)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupBox1.Location = New System.Drawing.Point(6, 134)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 68)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Follow-up"
        '
        'frmFollowupInfo
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(272, 439)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpContactInfo)
        Me.Controls.Add(Me.chkPrintNotice)
        Me.Controls.Add(Me.grpComments)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpPrintNotice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Follow-up_Information_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowupInfo"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.grpContactInfo.ResumeLayout(False)
        Me.grpComments.ResumeLayout(False)
        Me.grpComments.PerformLayout()
        CType(Me.uccFollowupDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrintNotice.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
