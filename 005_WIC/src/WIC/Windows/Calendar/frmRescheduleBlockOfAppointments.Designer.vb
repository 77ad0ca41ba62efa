Namespace WIC.Windows.Calendar
Partial Class frmRescheduleBlockOfAppointments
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rdoLater As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNow As System.Windows.Forms.RadioButton
    Friend WithEvents chkGenApptNotice As System.Windows.Forms.CheckBox
    Friend WithEvents grpOldSchedule As System.Windows.Forms.GroupBox
    Friend WithEvents grpApptNotice As System.Windows.Forms.GroupBox
    Friend WithEvents grpNewSchedule As System.Windows.Forms.GroupBox
    Friend WithEvents lblToTime As System.Windows.Forms.Label
    Friend WithEvents lblFromTime As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblFromClinic As System.Windows.Forms.Label
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblToClinic As System.Windows.Forms.Label
    Friend WithEvents cboFromClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cboToClinic As System.Windows.Forms.ComboBox
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents umeStart As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeEnd As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRescheduleBlockOfAppointments))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpOldSchedule = New System.Windows.Forms.GroupBox
        Me.umeEnd = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeStart = New WIC.Windows.Common.UltraMaskedEditControl
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblToTime = New System.Windows.Forms.Label
        Me.cboFromClinic = New System.Windows.Forms.ComboBox
        Me.lblFromTime = New System.Windows.Forms.Label
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.lblFromClinic = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpApptNotice = New System.Windows.Forms.GroupBox
        Me.rdoLater = New System.Windows.Forms.RadioButton
        Me.rdoNow = New System.Windows.Forms.RadioButton
        Me.chkGenApptNotice = New System.Windows.Forms.CheckBox
        Me.grpNewSchedule = New System.Windows.Forms.GroupBox
        Me.cboToClinic = New System.Windows.Forms.ComboBox
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblToClinic = New System.Windows.Forms.Label
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpOldSchedule.SuspendLayout()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpApptNotice.SuspendLayout()
        Me.grpNewSchedule.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpOldSchedule
        '
        Me.grpOldSchedule.Controls.Add(Me.umeEnd)
        Me.grpOldSchedule.Controls.Add(Me.umeStart)
        Me.grpOldSchedule.Controls.Add(Me.uccFromDate)
        Me.grpOldSchedule.Controls.Add(Me.lblToTime)
        Me.grpOldSchedule.Controls.Add(Me.cboFromClinic)
        Me.grpOldSchedule.Controls.Add(Me.lblFromTime)
        Me.grpOldSchedule.Controls.Add(Me.lblFromDate)
        Me.grpOldSchedule.Controls.Add(Me.lblFromClinic)
        Me.grpOldSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOldSchedule.Location = New System.Drawing.Point(8, 8)
        Me.grpOldSchedule.Name = "grpOldSchedule"
        Me.grpOldSchedule.Size = New System.Drawing.Size(440, 112)
        Me.grpOldSchedule.TabIndex = 0
        Me.grpOldSchedule.TabStop = False
        Me.grpOldSchedule.Tag = "OldSchedule"
        Me.grpOldSchedule.Text = "Reschedule From"
        '
        'umeEnd
        '
        Me.umeEnd.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeEnd.InputMask = "hh:mm tt"
        Me.umeEnd.Location = New System.Drawing.Point(216, 80)
        Me.umeEnd.Name = "umeEnd"
        Me.umeEnd.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeEnd.Size = New System.Drawing.Size(56, 20)
        Me.umeEnd.TabIndex = 11
        Me.umeEnd.Tag = "EndTime"
        '
        'umeStart
        '
        Me.umeStart.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeStart.InputMask = "hh:mm tt"
        Me.umeStart.Location = New System.Drawing.Point(96, 80)
        Me.umeStart.Name = "umeStart"
        Me.umeStart.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeStart.Size = New System.Drawing.Size(56, 20)
        Me.umeStart.TabIndex = 10
        Me.umeStart.Tag = "StartTime"
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(DateButton1)
        Me.uccFromDate.Format = "MM/dd/yyyy"
        Me.uccFromDate.Location = New System.Drawing.Point(95, 46)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 24
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 7
        Me.uccFromDate.Tag = "FromDate"
        Me.uccFromDate.Value = resources.GetObject("uccFromDate.Value")
        '
        'lblToTime
        '
        Me.lblToTime.Location = New System.Drawing.Point(184, 84)
        Me.lblToTime.Name = "lblToTime"
        Me.lblToTime.Size = New System.Drawing.Size(24, 14)
        Me.lblToTime.TabIndex = 6
        Me.lblToTime.Text = "To"
        Me.lblToTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFromClinic
        '
        Me.cboFromClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromClinic.Location = New System.Drawing.Point(96, 16)
        Me.cboFromClinic.Name = "cboFromClinic"
        Me.cboFromClinic.Size = New System.Drawing.Size(320, 21)
        Me.cboFromClinic.TabIndex = 1
        Me.cboFromClinic.Tag = "FromClinic"
        '
        'lblFromTime
        '
        Me.lblFromTime.Location = New System.Drawing.Point(8, 84)
        Me.lblFromTime.Name = "lblFromTime"
        Me.lblFromTime.Size = New System.Drawing.Size(80, 14)
        Me.lblFromTime.TabIndex = 4
        Me.lblFromTime.Text = "From Time"
        Me.lblFromTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(8, 48)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(80, 16)
        Me.lblFromDate.TabIndex = 2
        Me.lblFromDate.Text = "On Date"
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromClinic
        '
        Me.lblFromClinic.Location = New System.Drawing.Point(8, 20)
        Me.lblFromClinic.Name = "lblFromClinic"
        Me.lblFromClinic.Size = New System.Drawing.Size(80, 14)
        Me.lblFromClinic.TabIndex = 0
        Me.lblFromClinic.Text = "Clinic"
        Me.lblFromClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(364, 280)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(280, 280)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'grpApptNotice
        '
        Me.grpApptNotice.Controls.Add(Me.rdoLater)
        Me.grpApptNotice.Controls.Add(Me.rdoNow)
        Me.grpApptNotice.Controls.Add(Me.chkGenApptNotice)
        Me.grpApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpApptNotice.Location = New System.Drawing.Point(8, 224)
        Me.grpApptNotice.Name = "grpApptNotice"
        Me.grpApptNotice.Size = New System.Drawing.Size(264, 80)
        Me.grpApptNotice.TabIndex = 2
        Me.grpApptNotice.TabStop = False
        Me.grpApptNotice.Text = "Appointment Notice"
        '
        'rdoLater
        '
        Me.rdoLater.Enabled = False
        Me.rdoLater.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoLater.Location = New System.Drawing.Point(120, 48)
        Me.rdoLater.Name = "rdoLater"
        Me.rdoLater.Size = New System.Drawing.Size(72, 20)
        Me.rdoLater.TabIndex = 2
        Me.rdoLater.Text = "Later"
        '
        'rdoNow
        '
        Me.rdoNow.Checked = True
        Me.rdoNow.Enabled = False
        Me.rdoNow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoNow.Location = New System.Drawing.Point(32, 48)
        Me.rdoNow.Name = "rdoNow"
        Me.rdoNow.Size = New System.Drawing.Size(64, 20)
        Me.rdoNow.TabIndex = 1
        Me.rdoNow.TabStop = True
        Me.rdoNow.Text = "Now"
        '
        'chkGenApptNotice
        '
        Me.chkGenApptNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkGenApptNotice.Location = New System.Drawing.Point(8, 20)
        Me.chkGenApptNotice.Name = "chkGenApptNotice"
        Me.chkGenApptNotice.Size = New System.Drawing.Size(208, 20)
        Me.chkGenApptNotice.TabIndex = 0
        Me.chkGenApptNotice.Text = "Generate Appointment Notice"
        '
        'grpNewSchedule
        '
        Me.grpNewSchedule.Controls.Add(Me.cboToClinic)
        Me.grpNewSchedule.Controls.Add(Me.lblToDate)
        Me.grpNewSchedule.Controls.Add(Me.lblToClinic)
        Me.grpNewSchedule.Controls.Add(Me.uccToDate)
        Me.grpNewSchedule.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNewSchedule.Location = New System.Drawing.Point(8, 132)
        Me.grpNewSchedule.Name = "grpNewSchedule"
        Me.grpNewSchedule.Size = New System.Drawing.Size(440, 80)
        Me.grpNewSchedule.TabIndex = 1
        Me.grpNewSchedule.TabStop = False
        Me.grpNewSchedule.Tag = "NewSchedule"
        Me.grpNewSchedule.Text = "Reschedule To"
        '
        'cboToClinic
        '
        Me.cboToClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToClinic.Location = New System.Drawing.Point(96, 16)
        Me.cboToClinic.Name = "cboToClinic"
        Me.cboToClinic.Size = New System.Drawing.Size(320, 21)
        Me.cboToClinic.TabIndex = 1
        Me.cboToClinic.Tag = "ToClinic"
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(8, 48)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(80, 16)
        Me.lblToDate.TabIndex = 2
        Me.lblToDate.Text = "On Date"
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToClinic
        '
        Me.lblToClinic.Location = New System.Drawing.Point(8, 20)
        Me.lblToClinic.Name = "lblToClinic"
        Me.lblToClinic.Size = New System.Drawing.Size(80, 14)
        Me.lblToClinic.TabIndex = 0
        Me.lblToClinic.Text = "Clinic"
        Me.lblToClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(DateButton2)
        Me.uccToDate.Format = "MM/dd/yyyy"
        Me.uccToDate.Location = New System.Drawing.Point(96, 48)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 24
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(88, 21)
        Me.uccToDate.TabIndex = 8
        Me.uccToDate.Tag = "ToDate"
        Me.uccToDate.Value = resources.GetObject("uccToDate.Value")
        '
        'frmRescheduleBlockOfAppointments
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(456, 311)
        Me.Controls.Add(Me.grpNewSchedule)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpApptNotice)
        Me.Controls.Add(Me.grpOldSchedule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Reschedule_Block_of_Appointments_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRescheduleBlockOfAppointments"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reschedule Block of Appointments"
        Me.grpOldSchedule.ResumeLayout(False)
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpApptNotice.ResumeLayout(False)
        Me.grpNewSchedule.ResumeLayout(False)
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
