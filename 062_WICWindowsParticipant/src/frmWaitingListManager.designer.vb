Partial Class frmWaitingListManager
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim dateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWaitingListManager))
        Me.grpView = New System.Windows.Forms.GroupBox()
        Me.uccMayBeDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.cboClinic = New System.Windows.Forms.ComboBox()
        Me.lblWICStatus = New System.Windows.Forms.Label()
        Me.cboWICStatus = New System.Windows.Forms.ComboBox()
        Me.nudEntries = New System.Windows.Forms.NumericUpDown()
        Me.lblEntries = New System.Windows.Forms.Label()
        Me.btnRefreshView = New System.Windows.Forms.Button()
        Me.chkShowtop = New System.Windows.Forms.CheckBox()
        Me.radMaybe = New System.Windows.Forms.RadioButton()
        Me.radAll = New System.Windows.Forms.RadioButton()
        Me.grpApplicantsInWaitingList = New System.Windows.Forms.GroupBox()
        Me.btnOpenParticipantFolder = New System.Windows.Forms.Button()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnScheduleAppointment = New System.Windows.Forms.Button()
        Me.dgWaitingList = New WIC.Windows.Common.DataGrid()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrintQueuedDocuments = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblTotalValue = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpView.SuspendLayout()
        CType(Me.uccMayBeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpApplicantsInWaitingList.SuspendLayout()
        CType(Me.dgWaitingList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpView
        '
        Me.grpView.Controls.Add(Me.uccMayBeDate)
        Me.grpView.Controls.Add(Me.lblClinic)
        Me.grpView.Controls.Add(Me.cboClinic)
        Me.grpView.Controls.Add(Me.lblWICStatus)
        Me.grpView.Controls.Add(Me.cboWICStatus)
        Me.grpView.Controls.Add(Me.nudEntries)
        Me.grpView.Controls.Add(Me.lblEntries)
        Me.grpView.Controls.Add(Me.btnRefreshView)
        Me.grpView.Controls.Add(Me.chkShowtop)
        Me.grpView.Controls.Add(Me.radMaybe)
        Me.grpView.Controls.Add(Me.radAll)
        Me.grpView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpView.Location = New System.Drawing.Point(8, 0)
        Me.grpView.Name = "grpView"
        Me.grpView.Size = New System.Drawing.Size(640, 76)
        Me.grpView.TabIndex = 0
        Me.grpView.TabStop = False
        Me.grpView.Text = "View"
        '
        'uccMayBeDate
        '
        Me.uccMayBeDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccMayBeDate.DateButtons.Add(dateButton1)
        Me.uccMayBeDate.Format = "MM/dd/yyyy"
        Me.uccMayBeDate.Location = New System.Drawing.Point(275, 17)
        Me.uccMayBeDate.Name = "uccMayBeDate"
        Me.uccMayBeDate.NonAutoSizeHeight = 24
        Me.uccMayBeDate.NullDateLabel = ""
        Me.uccMayBeDate.Size = New System.Drawing.Size(88, 21)
        Me.uccMayBeDate.TabIndex = 2
        Me.uccMayBeDate.Tag = "MayBeDate"
        Me.uccMayBeDate.Value = CType(resources.GetObject("uccMayBeDate.Value"), Object)
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(342, 49)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(44, 16)
        Me.lblClinic.TabIndex = 9
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(394, 45)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(128, 21)
        Me.cboClinic.TabIndex = 10
        '
        'lblWICStatus
        '
        Me.lblWICStatus.Location = New System.Drawing.Point(108, 49)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(92, 16)
        Me.lblWICStatus.TabIndex = 7
        Me.lblWICStatus.Text = "WIC Category"
        Me.lblWICStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.Location = New System.Drawing.Point(209, 45)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(128, 21)
        Me.cboWICStatus.TabIndex = 8
        '
        'nudEntries
        '
        Me.nudEntries.Location = New System.Drawing.Point(440, 17)
        Me.nudEntries.Name = "nudEntries"
        Me.nudEntries.Size = New System.Drawing.Size(40, 20)
        Me.nudEntries.TabIndex = 4
        Me.nudEntries.Tag = "ShowTopEntries"
        Me.nudEntries.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblEntries
        '
        Me.lblEntries.Location = New System.Drawing.Point(480, 17)
        Me.lblEntries.Name = "lblEntries"
        Me.lblEntries.Size = New System.Drawing.Size(40, 23)
        Me.lblEntries.TabIndex = 5
        Me.lblEntries.Text = "Entries"
        Me.lblEntries.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshView
        '
        Me.btnRefreshView.Enabled = False
        Me.btnRefreshView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshView.Location = New System.Drawing.Point(548, 17)
        Me.btnRefreshView.Name = "btnRefreshView"
        Me.btnRefreshView.Size = New System.Drawing.Size(80, 23)
        Me.btnRefreshView.TabIndex = 6
        Me.btnRefreshView.Text = "Re&fresh View"
        '
        'chkShowtop
        '
        Me.chkShowtop.Checked = True
        Me.chkShowtop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowtop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowtop.Location = New System.Drawing.Point(370, 17)
        Me.chkShowtop.Name = "chkShowtop"
        Me.chkShowtop.Size = New System.Drawing.Size(72, 24)
        Me.chkShowtop.TabIndex = 3
        Me.chkShowtop.Text = "Show Top"
        '
        'radMaybe
        '
        Me.radMaybe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMaybe.Location = New System.Drawing.Point(64, 17)
        Me.radMaybe.Name = "radMaybe"
        Me.radMaybe.Size = New System.Drawing.Size(208, 24)
        Me.radMaybe.TabIndex = 1
        Me.radMaybe.Text = "May be eligible to receive benefits as of "
        '
        'radAll
        '
        Me.radAll.Checked = True
        Me.radAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAll.Location = New System.Drawing.Point(16, 17)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(36, 24)
        Me.radAll.TabIndex = 0
        Me.radAll.TabStop = True
        Me.radAll.Text = "All"
        '
        'grpApplicantsInWaitingList
        '
        Me.grpApplicantsInWaitingList.Controls.Add(Me.btnOpenParticipantFolder)
        Me.grpApplicantsInWaitingList.Controls.Add(Me.btnActivate)
        Me.grpApplicantsInWaitingList.Controls.Add(Me.btnRemove)
        Me.grpApplicantsInWaitingList.Controls.Add(Me.btnEdit)
        Me.grpApplicantsInWaitingList.Controls.Add(Me.btnScheduleAppointment)
        Me.grpApplicantsInWaitingList.Controls.Add(Me.dgWaitingList)
        Me.grpApplicantsInWaitingList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpApplicantsInWaitingList.Location = New System.Drawing.Point(8, 84)
        Me.grpApplicantsInWaitingList.Name = "grpApplicantsInWaitingList"
        Me.grpApplicantsInWaitingList.Size = New System.Drawing.Size(640, 312)
        Me.grpApplicantsInWaitingList.TabIndex = 1
        Me.grpApplicantsInWaitingList.TabStop = False
        Me.grpApplicantsInWaitingList.Text = "Applicants in Waiting List"
        '
        'btnOpenParticipantFolder
        '
        Me.btnOpenParticipantFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenParticipantFolder.Location = New System.Drawing.Point(92, 288)
        Me.btnOpenParticipantFolder.Name = "btnOpenParticipantFolder"
        Me.btnOpenParticipantFolder.Size = New System.Drawing.Size(84, 23)
        Me.btnOpenParticipantFolder.TabIndex = 1
        Me.btnOpenParticipantFolder.Text = "&Open Folder"
        '
        'btnActivate
        '
        Me.btnActivate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnActivate.Location = New System.Drawing.Point(400, 288)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(80, 23)
        Me.btnActivate.TabIndex = 4
        Me.btnActivate.Text = "&Activate..."
        '
        'btnRemove
        '
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Location = New System.Drawing.Point(484, 288)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(148, 23)
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Text = "&Remove from Waiting List..."
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(316, 288)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit..."
        '
        'btnScheduleAppointment
        '
        Me.btnScheduleAppointment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScheduleAppointment.Location = New System.Drawing.Point(180, 288)
        Me.btnScheduleAppointment.Name = "btnScheduleAppointment"
        Me.btnScheduleAppointment.Size = New System.Drawing.Size(132, 23)
        Me.btnScheduleAppointment.TabIndex = 2
        Me.btnScheduleAppointment.Text = "&Schedule Appointment..."
        '
        'dgWaitingList
        '
        Me.dgWaitingList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgWaitingList.CaptionVisible = False
        Me.dgWaitingList.DataMember = ""
        Me.dgWaitingList.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgWaitingList.Location = New System.Drawing.Point(4, 14)
        Me.dgWaitingList.Mode = WIC.Windows.Common.SelectionMode.CompleteRow
        Me.dgWaitingList.Name = "dgWaitingList"
        Me.dgWaitingList.Size = New System.Drawing.Size(632, 264)
        Me.dgWaitingList.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(568, 408)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'btnPrintQueuedDocuments
        '
        Me.btnPrintQueuedDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintQueuedDocuments.Location = New System.Drawing.Point(424, 408)
        Me.btnPrintQueuedDocuments.Name = "btnPrintQueuedDocuments"
        Me.btnPrintQueuedDocuments.Size = New System.Drawing.Size(140, 23)
        Me.btnPrintQueuedDocuments.TabIndex = 2
        Me.btnPrintQueuedDocuments.Text = "&Print All Queued Notices..."
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(10, 414)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(48, 16)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total:"
        '
        'lblTotalValue
        '
        Me.lblTotalValue.Location = New System.Drawing.Point(56, 414)
        Me.lblTotalValue.Name = "lblTotalValue"
        Me.lblTotalValue.Size = New System.Drawing.Size(48, 16)
        Me.lblTotalValue.TabIndex = 5
        Me.lblTotalValue.Text = "None"
        '
        'frmWaitingListManager
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(654, 440)
        Me.Controls.Add(Me.lblTotalValue)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnPrintQueuedDocuments)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpApplicantsInWaitingList)
        Me.Controls.Add(Me.grpView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Manage_Waiting_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWaitingListManager"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Waiting List"
        Me.grpView.ResumeLayout(False)
        CType(Me.uccMayBeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEntries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpApplicantsInWaitingList.ResumeLayout(False)
        CType(Me.dgWaitingList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nudEntries As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkShowtop As System.Windows.Forms.CheckBox
    Friend WithEvents dgWaitingList As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpView As System.Windows.Forms.GroupBox
    Friend WithEvents lblEntries As System.Windows.Forms.Label
    Friend WithEvents grpApplicantsInWaitingList As System.Windows.Forms.GroupBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalValue As System.Windows.Forms.Label
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblWICStatus As System.Windows.Forms.Label
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpenParticipantFolder As System.Windows.Forms.Button
    Friend WithEvents btnRefreshView As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnScheduleAppointment As System.Windows.Forms.Button
    Friend WithEvents btnPrintQueuedDocuments As System.Windows.Forms.Button
    Friend WithEvents radMaybe As System.Windows.Forms.RadioButton
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents uccMayBeDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
