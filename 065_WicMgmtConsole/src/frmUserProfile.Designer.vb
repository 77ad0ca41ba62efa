Partial Class frmUserProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim CalendarDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserProfile))
        Me.lblFirstName = New WIC.Windows.Common.LabelControl
        Me.lblMiddleInitial = New WIC.Windows.Common.LabelControl
        Me.lblLastName = New WIC.Windows.Common.LabelControl
        Me.lblUserId = New WIC.Windows.Common.LabelControl
        Me.grpParticipantListView = New WIC.Windows.Common.GroupBoxControl
        Me.radOnsite = New WIC.Windows.Common.RadioButtonControl
        Me.radLocal = New WIC.Windows.Common.RadioButtonControl
        Me.radStatewide = New WIC.Windows.Common.RadioButtonControl
        Me.radAppointments = New WIC.Windows.Common.RadioButtonControl
        Me.radAgency = New WIC.Windows.Common.RadioButtonControl
        Me.grpStatus = New WIC.Windows.Common.GroupBoxControl
        Me.uccInactiveDate = New WIC.Windows.Common.CalendarControl
        Me.lblInactiveDate = New WIC.Windows.Common.LabelControl
        Me.chkActive = New WIC.Windows.Common.CheckBoxControl
        Me.grpStaffingAssignments = New WIC.Windows.Common.GroupBoxControl
        Me.btnView = New WIC.Windows.Common.ButtonControl
        Me.btnAdd = New WIC.Windows.Common.ButtonControl
        Me.dgStaffingAssignments = New WIC.Windows.Common.DataGrid
        Me.btnEdit = New WIC.Windows.Common.ButtonControl
        Me.btnDelete = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.txtUserId = New WIC.Windows.Common.MaskableTextBox
        Me.txtFirstName = New WIC.Windows.Common.MaskableTextBox
        Me.txtMiddleInitial = New WIC.Windows.Common.MaskableTextBox
        Me.txtLastName = New WIC.Windows.Common.MaskableTextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnResetPassword = New WIC.Windows.Common.ButtonControl
        Me.grpPwdDefaultVariable = New WIC.Windows.Common.GroupBoxControl
        Me.umePwdDefaultVariable = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblPwdDefaultVariable = New WIC.Windows.Common.LabelControl
        Me.chkPwdChangeNextLogin = New WIC.Windows.Common.CheckBoxControl
        Me.grpParticipantListView.SuspendLayout()
        Me.grpStatus.SuspendLayout()
        CType(Me.uccInactiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStaffingAssignments.SuspendLayout()
        CType(Me.dgStaffingAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPwdDefaultVariable.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(5, 52)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(77, 23)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMiddleInitial
        '
        Me.lblMiddleInitial.Location = New System.Drawing.Point(-5, 80)
        Me.lblMiddleInitial.Name = "lblMiddleInitial"
        Me.lblMiddleInitial.Size = New System.Drawing.Size(87, 23)
        Me.lblMiddleInitial.TabIndex = 0
        Me.lblMiddleInitial.Text = "MI"
        Me.lblMiddleInitial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(-5, 107)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(87, 23)
        Me.lblLastName.TabIndex = 0
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserId
        '
        Me.lblUserId.Location = New System.Drawing.Point(5, 24)
        Me.lblUserId.Name = "lblUserId"
        Me.lblUserId.Size = New System.Drawing.Size(77, 23)
        Me.lblUserId.TabIndex = 0
        Me.lblUserId.Text = "User ID"
        Me.lblUserId.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpParticipantListView
        '
        Me.grpParticipantListView.Controls.Add(Me.radOnsite)
        Me.grpParticipantListView.Controls.Add(Me.radLocal)
        Me.grpParticipantListView.Controls.Add(Me.radStatewide)
        Me.grpParticipantListView.Controls.Add(Me.radAppointments)
        Me.grpParticipantListView.Controls.Add(Me.radAgency)
        Me.grpParticipantListView.Location = New System.Drawing.Point(240, 14)
        Me.grpParticipantListView.Name = "grpParticipantListView"
        Me.grpParticipantListView.Size = New System.Drawing.Size(220, 141)
        Me.grpParticipantListView.TabIndex = 4
        Me.grpParticipantListView.TabStop = False
        Me.grpParticipantListView.Text = "Participant List Default View"
        '
        'radOnsite
        '
        Me.radOnsite.BackColor = System.Drawing.Color.Transparent
        Me.radOnsite.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radOnsite.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radOnsite.Location = New System.Drawing.Point(19, 48)
        Me.radOnsite.Name = "radOnsite"
        Me.radOnsite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radOnsite.Size = New System.Drawing.Size(125, 19)
        Me.radOnsite.TabIndex = 2
        Me.radOnsite.TabStop = True
        Me.radOnsite.Tag = "Onsite"
        Me.radOnsite.Text = "On-site"
        '
        'radLocal
        '
        Me.radLocal.BackColor = System.Drawing.Color.Transparent
        Me.radLocal.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radLocal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radLocal.Location = New System.Drawing.Point(19, 69)
        Me.radLocal.Name = "radLocal"
        Me.radLocal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radLocal.Size = New System.Drawing.Size(125, 19)
        Me.radLocal.TabIndex = 3
        Me.radLocal.Tag = "LocalTag"
        Me.radLocal.Text = "Clinic"
        '
        'radStatewide
        '
        Me.radStatewide.BackColor = System.Drawing.Color.Transparent
        Me.radStatewide.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radStatewide.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radStatewide.Location = New System.Drawing.Point(19, 111)
        Me.radStatewide.Name = "radStatewide"
        Me.radStatewide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radStatewide.Size = New System.Drawing.Size(125, 18)
        Me.radStatewide.TabIndex = 5
        Me.radStatewide.Tag = "State"
        Me.radStatewide.Text = "Statewide"
        '
        'radAppointments
        '
        Me.radAppointments.BackColor = System.Drawing.Color.Transparent
        Me.radAppointments.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radAppointments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radAppointments.Location = New System.Drawing.Point(19, 25)
        Me.radAppointments.Name = "radAppointments"
        Me.radAppointments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radAppointments.Size = New System.Drawing.Size(183, 25)
        Me.radAppointments.TabIndex = 1
        Me.radAppointments.Tag = "Appointments"
        Me.radAppointments.Text = "Appointments for Today"
        '
        'radAgency
        '
        Me.radAgency.BackColor = System.Drawing.Color.Transparent
        Me.radAgency.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radAgency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radAgency.Location = New System.Drawing.Point(19, 88)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radAgency.Size = New System.Drawing.Size(183, 24)
        Me.radAgency.TabIndex = 4
        Me.radAgency.Tag = "Agency"
        Me.radAgency.Text = "Agency"
        '
        'grpStatus
        '
        Me.grpStatus.Controls.Add(Me.uccInactiveDate)
        Me.grpStatus.Controls.Add(Me.lblInactiveDate)
        Me.grpStatus.Controls.Add(Me.chkActive)
        Me.grpStatus.Location = New System.Drawing.Point(10, 158)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(303, 60)
        Me.grpStatus.TabIndex = 5
        Me.grpStatus.TabStop = False
        Me.grpStatus.Text = "Status"
        '
        'uccInactiveDate
        '
        Me.uccInactiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccInactiveDate.DateButtons.Add(CalendarDateButton1)
        Me.uccInactiveDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccInactiveDate.Location = New System.Drawing.Point(176, 24)
        Me.uccInactiveDate.Name = "uccInactiveDate"
        Me.uccInactiveDate.NonAutoSizeHeight = 23
        Me.uccInactiveDate.NullDateLabel = ""
        Me.uccInactiveDate.Size = New System.Drawing.Size(116, 25)
        Me.uccInactiveDate.TabIndex = 2
        Me.uccInactiveDate.Tag = "InActive Date"
        Me.uccInactiveDate.Value = CType(resources.GetObject("uccInactiveDate.Value"), Object)
        '
        'lblInactiveDate
        '
        Me.lblInactiveDate.Location = New System.Drawing.Point(85, 24)
        Me.lblInactiveDate.Name = "lblInactiveDate"
        Me.lblInactiveDate.Size = New System.Drawing.Size(89, 23)
        Me.lblInactiveDate.TabIndex = 1
        Me.lblInactiveDate.Text = "Inactive Date"
        Me.lblInactiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(14, 23)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(69, 28)
        Me.chkActive.TabIndex = 0
        Me.chkActive.Text = "Active"
        Me.chkActive.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpStaffingAssignments
        '
        Me.grpStaffingAssignments.Controls.Add(Me.btnView)
        Me.grpStaffingAssignments.Controls.Add(Me.btnAdd)
        Me.grpStaffingAssignments.Controls.Add(Me.dgStaffingAssignments)
        Me.grpStaffingAssignments.Controls.Add(Me.btnEdit)
        Me.grpStaffingAssignments.Controls.Add(Me.btnDelete)
        Me.grpStaffingAssignments.Location = New System.Drawing.Point(10, 249)
        Me.grpStaffingAssignments.Name = "grpStaffingAssignments"
        Me.grpStaffingAssignments.Size = New System.Drawing.Size(450, 199)
        Me.grpStaffingAssignments.TabIndex = 8
        Me.grpStaffingAssignments.TabStop = False
        Me.grpStaffingAssignments.Text = "Staffing Assignment"
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(32, 162)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(90, 26)
        Me.btnView.TabIndex = 1
        Me.btnView.Text = "De&tails"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(134, 162)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 26)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add..."
        '
        'dgStaffingAssignments
        '
        Me.dgStaffingAssignments.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgStaffingAssignments.CaptionVisible = False
        Me.dgStaffingAssignments.DataMember = ""
        Me.dgStaffingAssignments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgStaffingAssignments.Location = New System.Drawing.Point(16, 23)
        Me.dgStaffingAssignments.Mode = WIC.Windows.Common.SelectionMode.OneAndOnlyOne
        Me.dgStaffingAssignments.Name = "dgStaffingAssignments"
        Me.dgStaffingAssignments.Size = New System.Drawing.Size(417, 134)
        Me.dgStaffingAssignments.TabIndex = 0
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(235, 162)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(90, 26)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit..."
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(336, 162)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 26)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(254, 457)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 26)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(355, 457)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 26)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'txtUserId
        '
        Me.txtUserId.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserId.Location = New System.Drawing.Point(86, 24)
        Me.txtUserId.MaxLength = 10
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.Pattern = Nothing
        Me.txtUserId.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserId.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtUserId.Size = New System.Drawing.Size(144, 22)
        Me.txtUserId.TabIndex = 0
        Me.txtUserId.Tag = "User ID"
        Me.txtUserId.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFirstName.Location = New System.Drawing.Point(86, 52)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Pattern = Nothing
        Me.txtFirstName.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFirstName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFirstName.Size = New System.Drawing.Size(144, 22)
        Me.txtFirstName.TabIndex = 1
        Me.txtFirstName.Tag = "FirstName"
        Me.txtFirstName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtMiddleInitial
        '
        Me.txtMiddleInitial.BackColor = System.Drawing.SystemColors.Window
        Me.txtMiddleInitial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleInitial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMiddleInitial.Location = New System.Drawing.Point(86, 80)
        Me.txtMiddleInitial.MaxLength = 1
        Me.txtMiddleInitial.Name = "txtMiddleInitial"
        Me.txtMiddleInitial.Pattern = Nothing
        Me.txtMiddleInitial.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtMiddleInitial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMiddleInitial.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtMiddleInitial.Size = New System.Drawing.Size(21, 22)
        Me.txtMiddleInitial.TabIndex = 2
        Me.txtMiddleInitial.Tag = "MI"
        Me.txtMiddleInitial.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.SystemColors.Window
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLastName.Location = New System.Drawing.Point(86, 107)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Pattern = Nothing
        Me.txtLastName.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLastName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtLastName.Size = New System.Drawing.Size(144, 22)
        Me.txtLastName.TabIndex = 3
        Me.txtLastName.Tag = "LastName"
        Me.txtLastName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'btnResetPassword
        '
        Me.btnResetPassword.Location = New System.Drawing.Point(130, 457)
        Me.btnResetPassword.Name = "btnResetPassword"
        Me.btnResetPassword.Size = New System.Drawing.Size(105, 26)
        Me.btnResetPassword.TabIndex = 9
        Me.btnResetPassword.Text = "&Reset Password"
        '
        'grpPwdDefaultVariable
        '
        Me.grpPwdDefaultVariable.Controls.Add(Me.umePwdDefaultVariable)
        Me.grpPwdDefaultVariable.Controls.Add(Me.lblPwdDefaultVariable)
        Me.grpPwdDefaultVariable.Location = New System.Drawing.Point(320, 158)
        Me.grpPwdDefaultVariable.Name = "grpPwdDefaultVariable"
        Me.grpPwdDefaultVariable.Size = New System.Drawing.Size(140, 60)
        Me.grpPwdDefaultVariable.TabIndex = 6
        Me.grpPwdDefaultVariable.TabStop = False
        Me.grpPwdDefaultVariable.Text = "Password Default"
        '
        'umePwdDefaultVariable
        '
        Me.umePwdDefaultVariable.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umePwdDefaultVariable.InputMask = "####"
        Me.umePwdDefaultVariable.Location = New System.Drawing.Point(71, 25)
        Me.umePwdDefaultVariable.Name = "umePwdDefaultVariable"
        Me.umePwdDefaultVariable.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePwdDefaultVariable.Size = New System.Drawing.Size(44, 22)
        Me.umePwdDefaultVariable.TabIndex = 4
        Me.umePwdDefaultVariable.Tag = "PwdDefaultVariable"
        '
        'lblPwdDefaultVariable
        '
        Me.lblPwdDefaultVariable.Location = New System.Drawing.Point(7, 24)
        Me.lblPwdDefaultVariable.Name = "lblPwdDefaultVariable"
        Me.lblPwdDefaultVariable.Size = New System.Drawing.Size(57, 23)
        Me.lblPwdDefaultVariable.TabIndex = 0
        Me.lblPwdDefaultVariable.Text = "Variable"
        Me.lblPwdDefaultVariable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkPwdChangeNextLogin
        '
        Me.chkPwdChangeNextLogin.Location = New System.Drawing.Point(24, 220)
        Me.chkPwdChangeNextLogin.Name = "chkPwdChangeNextLogin"
        Me.chkPwdChangeNextLogin.Size = New System.Drawing.Size(275, 28)
        Me.chkPwdChangeNextLogin.TabIndex = 7
        Me.chkPwdChangeNextLogin.Text = "Require Password Change Next Login"
        '
        'frmUserProfile
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(474, 513)
        Me.Controls.Add(Me.chkPwdChangeNextLogin)
        Me.Controls.Add(Me.grpPwdDefaultVariable)
        Me.Controls.Add(Me.btnResetPassword)
        Me.Controls.Add(Me.txtUserId)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.txtMiddleInitial)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.grpStaffingAssignments)
        Me.Controls.Add(Me.grpStatus)
        Me.Controls.Add(Me.grpParticipantListView)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.lblMiddleInitial)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.lblUserId)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "WICMgmt\User_Profile_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserProfile"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpParticipantListView.ResumeLayout(False)
        Me.grpStatus.ResumeLayout(False)
        Me.grpStatus.PerformLayout()
        CType(Me.uccInactiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStaffingAssignments.ResumeLayout(False)
        CType(Me.dgStaffingAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPwdDefaultVariable.ResumeLayout(False)
        Me.grpPwdDefaultVariable.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblFirstName As WIC.Windows.Common.LabelControl
    Friend WithEvents lblMiddleInitial As WIC.Windows.Common.LabelControl
    Friend WithEvents lblLastName As WIC.Windows.Common.LabelControl
    Friend WithEvents lblUserId As WIC.Windows.Common.LabelControl
    Friend WithEvents grpParticipantListView As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents radOnsite As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radLocal As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radStatewide As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radAppointments As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radAgency As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents grpStatus As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents chkActive As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents lblInactiveDate As WIC.Windows.Common.LabelControl
    Friend WithEvents uccInactiveDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents grpStaffingAssignments As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents dgStaffingAssignments As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAdd As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnEdit As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnDelete As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents txtUserId As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtFirstName As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtMiddleInitial As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents txtLastName As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnView As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpPwdDefaultVariable As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lblPwdDefaultVariable As WIC.Windows.Common.LabelControl
    Friend WithEvents chkPwdChangeNextLogin As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents umePwdDefaultVariable As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents btnResetPassword As WIC.Windows.Common.ButtonControl

#End Region

End Class
