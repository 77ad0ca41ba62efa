Partial Class frmInitialCertificationReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Windows Form Designer generated code "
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInitialCertificationReportDialog))
        DateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpWicCat = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkInfant = New System.Windows.Forms.CheckBox
        Me.chkChild = New System.Windows.Forms.CheckBox
        Me.chkPregnant = New System.Windows.Forms.CheckBox
        Me.chkBreastfeeding = New System.Windows.Forms.CheckBox
        Me.chkNonBreastfeeding = New System.Windows.Forms.CheckBox
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lstServiceSites = New System.Windows.Forms.ListBox
        Me.grpClinic = New System.Windows.Forms.GroupBox
        Me.grpAgency = New System.Windows.Forms.GroupBox
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWicCat.SuspendLayout()
        Me.grpClinic.SuspendLayout()
        Me.grpAgency.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccToDate)
        Me.grpDateRange.Controls.Add(Me.uccFromDate)
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(74, 298)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(243, 56)
        Me.grpDateRange.TabIndex = 3
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(DateButton1)
        Me.uccToDate.DateSelectionType = Infragistics.Win.UltraWinSchedule.DateSelectionType.MultiSelect
        Me.uccToDate.Format = "MM/dd/yyyy"
        Me.uccToDate.Location = New System.Drawing.Point(138, 24)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 24
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(88, 21)
        Me.uccToDate.TabIndex = 1
        Me.uccToDate.Tag = "To Date"
        Me.uccToDate.Value = CType(resources.GetObject("uccToDate.Value"), Object)
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(DateButton2)
        Me.uccFromDate.DateSelectionType = Infragistics.Win.UltraWinSchedule.DateSelectionType.MultiSelect
        Me.uccFromDate.Format = "MM/dd/yyyy"
        Me.uccFromDate.Location = New System.Drawing.Point(32, 24)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 24
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 0
        Me.uccFromDate.Tag = "From Date"
        Me.uccFromDate.Value = CType(resources.GetObject("uccFromDate.Value"), Object)
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(112, 24)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 16)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(1, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(30, 13)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(306, 443)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(202, 443)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(12, 362)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ReportViewer
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.Size = New System.Drawing.Size(383, 69)
        Me.CtlReportDestination.TabIndex = 4
        '
        'grpWicCat
        '
        Me.grpWicCat.Controls.Add(Me.chkInfant)
        Me.grpWicCat.Controls.Add(Me.chkChild)
        Me.grpWicCat.Controls.Add(Me.chkPregnant)
        Me.grpWicCat.Controls.Add(Me.chkBreastfeeding)
        Me.grpWicCat.Controls.Add(Me.chkNonBreastfeeding)
        CType(Me.grpWicCat, System.Windows.Forms.GroupBox).FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWicCat.Location = New System.Drawing.Point(16, 208)
        Me.grpWicCat.Name = "grpWicCat"
        Me.grpWicCat.Size = New System.Drawing.Size(352, 75)
        Me.grpWicCat.TabIndex = 2
        Me.grpWicCat.TabStop = False
        Me.grpWicCat.Tag = "WicCategory"
        CType(Me.grpWicCat, System.Windows.Forms.GroupBox).Text = "WIC Category"
        '
        'chkInfant
        '
        Me.chkInfant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInfant.Location = New System.Drawing.Point(16, 20)
        Me.chkInfant.Name = "chkInfant"
        Me.chkInfant.Size = New System.Drawing.Size(72, 24)
        Me.chkInfant.TabIndex = 0
        Me.chkInfant.Text = "Infant"
        '
        'chkChild
        '
        Me.chkChild.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkChild.Location = New System.Drawing.Point(121, 20)
        Me.chkChild.Name = "chkChild"
        Me.chkChild.Size = New System.Drawing.Size(64, 24)
        Me.chkChild.TabIndex = 1
        Me.chkChild.Text = "Child"
        '
        'chkPregnant
        '
        Me.chkPregnant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPregnant.Location = New System.Drawing.Point(254, 20)
        Me.chkPregnant.Name = "chkPregnant"
        Me.chkPregnant.Size = New System.Drawing.Size(72, 24)
        Me.chkPregnant.TabIndex = 2
        Me.chkPregnant.Text = "Pregnant"
        '
        'chkBreastfeeding
        '
        Me.chkBreastfeeding.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBreastfeeding.Location = New System.Drawing.Point(16, 42)
        Me.chkBreastfeeding.Name = "chkBreastfeeding"
        Me.chkBreastfeeding.Size = New System.Drawing.Size(96, 24)
        Me.chkBreastfeeding.TabIndex = 3
        Me.chkBreastfeeding.Text = "Breastfeeding"
        '
        'chkNonBreastfeeding
        '
        Me.chkNonBreastfeeding.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNonBreastfeeding.Location = New System.Drawing.Point(121, 42)
        Me.chkNonBreastfeeding.Name = "chkNonBreastfeeding"
        Me.chkNonBreastfeeding.Size = New System.Drawing.Size(120, 24)
        Me.chkNonBreastfeeding.TabIndex = 4
        Me.chkNonBreastfeeding.Text = "Non-Breastfeeding"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(11, 20)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(327, 21)
        Me.cboAgency.TabIndex = 0
        Me.cboAgency.Tag = "Agency"
        '
        'lstServiceSites
        '
        Me.lstServiceSites.FormattingEnabled = True
        Me.lstServiceSites.Location = New System.Drawing.Point(11, 19)
        Me.lstServiceSites.Name = "lstServiceSites"
        Me.lstServiceSites.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstServiceSites.Size = New System.Drawing.Size(327, 95)
        Me.lstServiceSites.TabIndex = 0
        Me.lstServiceSites.Tag = "Clinic"
        '
        'grpClinic
        '
        Me.grpClinic.Controls.Add(Me.lstServiceSites)
        Me.grpClinic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpClinic.Location = New System.Drawing.Point(16, 70)
        Me.grpClinic.Name = "grpClinic"
        Me.grpClinic.Size = New System.Drawing.Size(352, 127)
        Me.grpClinic.TabIndex = 1
        Me.grpClinic.TabStop = False
        Me.grpClinic.Text = "Clinic"
        '
        'grpAgency
        '
        Me.grpAgency.Controls.Add(Me.cboAgency)
        Me.grpAgency.Location = New System.Drawing.Point(16, 11)
        Me.grpAgency.Name = "grpAgency"
        Me.grpAgency.Size = New System.Drawing.Size(352, 52)
        Me.grpAgency.TabIndex = 0
        Me.grpAgency.TabStop = False
        Me.grpAgency.Text = "Agency"
        '
        'frmInitialCertificationReportDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(399, 471)
        Me.Controls.Add(Me.grpAgency)
        Me.Controls.Add(Me.grpClinic)
        Me.Controls.Add(Me.grpWicCat)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInitialCertificationReportDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Initial Certification Process Report"
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWicCat.ResumeLayout(False)
        Me.grpClinic.ResumeLayout(False)
        Me.grpAgency.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpWicCat As WIC.Windows.Common.GroupBox
    Friend WithEvents chkInfant As System.Windows.Forms.CheckBox
    Friend WithEvents chkChild As System.Windows.Forms.CheckBox
    Friend WithEvents chkPregnant As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreastfeeding As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonBreastfeeding As System.Windows.Forms.CheckBox
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lstServiceSites As System.Windows.Forms.ListBox
    Friend WithEvents grpAgency As System.Windows.Forms.GroupBox
    Friend WithEvents grpClinic As System.Windows.Forms.GroupBox
#End Region
End Class
