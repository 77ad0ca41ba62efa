<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogAgencyClinicDateRange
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

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   Friend WithEvents grpReportBy As System.Windows.Forms.GroupBox
   Friend WithEvents radState As System.Windows.Forms.RadioButton
   Friend WithEvents radAgency As System.Windows.Forms.RadioButton
   Friend WithEvents radClinic As System.Windows.Forms.RadioButton
   Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
   Friend WithEvents btnCancel As System.Windows.Forms.Button
   Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
   Friend WithEvents btnOk As System.Windows.Forms.Button
   Friend WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestination
   Friend WithEvents GroupBox1 As WIC.Windows.Common.GroupBox
   Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
   Friend WithEvents lstServiceSites As System.Windows.Forms.ListBox
   Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
   Friend WithEvents cboAgencies As System.Windows.Forms.ComboBox
   Public WithEvents grpDateRange As WIC.Windows.Common.GroupBox
   Public WithEvents lblFrom As System.Windows.Forms.Label
   Public WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
   Public WithEvents lblToDate As System.Windows.Forms.Label
   Public WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
<System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim FromDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
      Dim ToDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
      Me.grpReportBy = New System.Windows.Forms.GroupBox
      Me.radState = New System.Windows.Forms.RadioButton
      Me.radAgency = New System.Windows.Forms.RadioButton
      Me.radClinic = New System.Windows.Forms.RadioButton
      Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.lstServiceSites = New System.Windows.Forms.ListBox
      Me.btnCancel = New System.Windows.Forms.Button
      Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
      Me.btnOk = New System.Windows.Forms.Button
      Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestination
      Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
      Me.GroupBox2 = New System.Windows.Forms.GroupBox
      Me.GroupBox3 = New System.Windows.Forms.GroupBox
      Me.cboAgencies = New System.Windows.Forms.ComboBox
      Me.grpDateRange = New WIC.Windows.Common.GroupBox(Me.components)
      Me.lblFrom = New System.Windows.Forms.Label
      Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
      Me.lblToDate = New System.Windows.Forms.Label
      Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
      Me.grpReportBy.SuspendLayout()
      Me.CtlReportDestination1.SuspendLayout()
      Me.GroupBox2.SuspendLayout()
      Me.GroupBox3.SuspendLayout()
      Me.grpDateRange.SuspendLayout()
      CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'grpReportBy
      '
      Me.grpReportBy.Controls.Add(Me.radState)
      Me.grpReportBy.Controls.Add(Me.radAgency)
      Me.grpReportBy.Controls.Add(Me.radClinic)
      Me.grpReportBy.Location = New System.Drawing.Point(8, 8)
      Me.grpReportBy.Name = "grpReportBy"
      Me.grpReportBy.Size = New System.Drawing.Size(368, 48)
      Me.grpReportBy.TabIndex = 10
      Me.grpReportBy.TabStop = False
      Me.grpReportBy.Text = "Report By"
      Me.grpReportBy.Visible = False
      '
      'radState
      '
      Me.radState.Location = New System.Drawing.Point(264, 24)
      Me.radState.Name = "radState"
      Me.radState.Size = New System.Drawing.Size(88, 16)
      Me.radState.TabIndex = 2
      Me.radState.Text = "State"
      '
      'radAgency
      '
      Me.radAgency.Location = New System.Drawing.Point(144, 24)
      Me.radAgency.Name = "radAgency"
      Me.radAgency.Size = New System.Drawing.Size(88, 16)
      Me.radAgency.TabIndex = 2
      Me.radAgency.Text = "Agency"
      '
      'radClinic
      '
      Me.radClinic.Location = New System.Drawing.Point(24, 24)
      Me.radClinic.Name = "radClinic"
      Me.radClinic.Size = New System.Drawing.Size(104, 16)
      Me.radClinic.TabIndex = 2
      Me.radClinic.Text = "Clinic(s)"
      '
      'lstServiceSites
      '
      Me.lstServiceSites.Location = New System.Drawing.Point(8, 24)
      Me.lstServiceSites.Name = "lstServiceSites"
      Me.lstServiceSites.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
      Me.lstServiceSites.Size = New System.Drawing.Size(352, 134)
      Me.lstServiceSites.TabIndex = 7
      Me.lstServiceSites.Tag = "Clinic"
      Me.ToolTip1.SetToolTip(Me.lstServiceSites, "Please select the clinic(s)")
      '
      'btnCancel
      '
      Me.btnCancel.Location = New System.Drawing.Point(296, 464)
      Me.btnCancel.Name = "btnCancel"
      Me.btnCancel.Size = New System.Drawing.Size(75, 23)
      Me.btnCancel.TabIndex = 17
      Me.btnCancel.Text = "&Cancel"
      '
      'btnOk
      '
      Me.btnOk.Location = New System.Drawing.Point(184, 464)
      Me.btnOk.Name = "btnOk"
      Me.btnOk.Size = New System.Drawing.Size(75, 23)
      Me.btnOk.TabIndex = 16
      Me.btnOk.Text = "&OK"
      '
      'CtlReportDestination1
      '
      Me.CtlReportDestination1.Controls.Add(Me.GroupBox1)
      Me.CtlReportDestination1.Location = New System.Drawing.Point(8, 384)
      Me.CtlReportDestination1.Name = "CtlReportDestination1"
      Me.CtlReportDestination1.OutputDestination = WIC.Reporting.OutputDestination.Viewer
      Me.CtlReportDestination1.Size = New System.Drawing.Size(368, 60)
      Me.CtlReportDestination1.TabIndex = 15
      '
      'GroupBox1
      '
      Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(368, 60)
      Me.GroupBox1.TabIndex = 7
      Me.GroupBox1.TabStop = False
      Me.GroupBox1.Text = "Report Destination"
      '
      'GroupBox2
      '
      Me.GroupBox2.Controls.Add(Me.lstServiceSites)
      Me.GroupBox2.Location = New System.Drawing.Point(8, 144)
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.Size = New System.Drawing.Size(368, 168)
      Me.GroupBox2.TabIndex = 14
      Me.GroupBox2.TabStop = False
      Me.GroupBox2.Text = "Clinic(s)"
      '
      'GroupBox3
      '
      Me.GroupBox3.Controls.Add(Me.cboAgencies)
      Me.GroupBox3.Location = New System.Drawing.Point(8, 72)
      Me.GroupBox3.Name = "GroupBox3"
      Me.GroupBox3.Size = New System.Drawing.Size(368, 56)
      Me.GroupBox3.TabIndex = 12
      Me.GroupBox3.TabStop = False
      Me.GroupBox3.Text = "Agency"
      '
      'cboAgencies
      '
      Me.cboAgencies.Location = New System.Drawing.Point(8, 24)
      Me.cboAgencies.Name = "cboAgencies"
      Me.cboAgencies.Size = New System.Drawing.Size(352, 21)
      Me.cboAgencies.TabIndex = 3
      Me.cboAgencies.Tag = "Agency"
      '
      'grpDateRange
      '
      Me.grpDateRange.Controls.Add(Me.lblFrom)
      Me.grpDateRange.Controls.Add(Me.uccFrom)
      Me.grpDateRange.Controls.Add(Me.lblToDate)
      Me.grpDateRange.Controls.Add(Me.uccTo)
      Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.grpDateRange.Location = New System.Drawing.Point(8, 328)
      Me.grpDateRange.Name = "grpDateRange"
      Me.grpDateRange.Size = New System.Drawing.Size(368, 48)
      Me.grpDateRange.TabIndex = 18
      Me.grpDateRange.TabStop = False
      Me.grpDateRange.Text = "Date Range"
      '
      'lblFrom
      '
      Me.lblFrom.Location = New System.Drawing.Point(72, 16)
      Me.lblFrom.Name = "lblFrom"
      Me.lblFrom.Size = New System.Drawing.Size(32, 21)
      Me.lblFrom.TabIndex = 0
      Me.lblFrom.Text = "From"
      Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'uccFrom
      '
      Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
      Me.uccFrom.DateButtons.Add(FromDateButton1)
      Me.uccFrom.Location = New System.Drawing.Point(112, 16)
      Me.uccFrom.Name = "uccFrom"
      Me.uccFrom.NonAutoSizeHeight = 24
      Me.uccFrom.NullDateLabel = ""
      Me.uccFrom.Size = New System.Drawing.Size(88, 21)
      Me.uccFrom.TabIndex = 1
      Me.uccFrom.Tag = "From"
      Me.uccFrom.Value = New Date(2005, 10, 1, 0, 0, 0, 0)
      '
      'lblToDate
      '
      Me.lblToDate.Location = New System.Drawing.Point(216, 16)
      Me.lblToDate.Name = "lblToDate"
      Me.lblToDate.Size = New System.Drawing.Size(19, 21)
      Me.lblToDate.TabIndex = 2
      Me.lblToDate.Text = "To"
      Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'uccTo
      '
      Me.uccTo.BackColor = System.Drawing.SystemColors.Window
      Me.uccTo.DateButtons.Add(ToDateButton1)
      Me.uccTo.Location = New System.Drawing.Point(240, 16)
      Me.uccTo.Name = "uccTo"
      Me.uccTo.NonAutoSizeHeight = 24
      Me.uccTo.NullDateLabel = ""
      Me.uccTo.Size = New System.Drawing.Size(88, 21)
      Me.uccTo.TabIndex = 3
      Me.uccTo.Tag = "To"
      Me.uccTo.Value = New Date(2005, 10, 3, 0, 0, 0, 0)
      '
      'frmReportDialogAgencyClinicDateRange
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.ClientSize = New System.Drawing.Size(384, 501)
      Me.Controls.Add(Me.grpDateRange)
      Me.Controls.Add(Me.btnOk)
      Me.Controls.Add(Me.CtlReportDestination1)
      Me.Controls.Add(Me.GroupBox2)
      Me.Controls.Add(Me.GroupBox3)
      Me.Controls.Add(Me.grpReportBy)
      Me.Controls.Add(Me.btnCancel)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "frmReportDialogAgencyClinicDateRange"
      Me.HelpProvider1.SetShowHelp(Me, True)
      Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
      Me.Text = "frmReportDialogAgencyClinicDateRange"
      Me.grpReportBy.ResumeLayout(False)
      Me.CtlReportDestination1.ResumeLayout(False)
      Me.GroupBox2.ResumeLayout(False)
      Me.GroupBox3.ResumeLayout(False)
      Me.grpDateRange.ResumeLayout(False)
      Me.grpDateRange.PerformLayout()
      CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

   End Sub

End Class
