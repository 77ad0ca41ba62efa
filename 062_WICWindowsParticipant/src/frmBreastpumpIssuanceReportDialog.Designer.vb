Partial Class frmBreastpumpIssuanceReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtlReportType As WIC.Windows.Common.ctlReportType
    Friend WithEvents grpBreastPump As System.Windows.Forms.GroupBox
    Friend WithEvents CtlAvailableClinics As WIC.Windows.Common.ctlAvailableClinics
    Friend WithEvents lblSubClass As System.Windows.Forms.Label
    Friend WithEvents cboSubClassUse As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubClassType As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubClassType As System.Windows.Forms.Label
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ckIncludeNonWic As CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBreastpumpIssuanceReportDialog))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpDateRange = New System.Windows.Forms.GroupBox()
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.CtlReportType = New WIC.Windows.Common.ctlReportType()
        Me.CtlAvailableClinics = New WIC.Windows.Common.ctlAvailableClinics()
        Me.grpBreastPump = New System.Windows.Forms.GroupBox()
        Me.lblSubClassType = New System.Windows.Forms.Label()
        Me.lblSubClass = New System.Windows.Forms.Label()
        Me.cboSubClassType = New System.Windows.Forms.ComboBox()
        Me.cboSubClassUse = New System.Windows.Forms.ComboBox()
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ckIncludeNonWic = New System.Windows.Forms.CheckBox()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBreastPump.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccToDate)
        Me.grpDateRange.Controls.Add(Me.uccFromDate)
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(176, 328)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(232, 56)
        Me.grpDateRange.TabIndex = 3
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window

        Me.uccToDate.DateButtons.Add(DateButton1)
        Me.uccToDate.DateSelectionType = Infragistics.Win.UltraWinSchedule.DateSelectionType.Single
        Me.uccToDate.Format = "MM/dd/yyyy"
        Me.uccToDate.Location = New System.Drawing.Point(136, 24)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 24
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(88, 21)
        Me.uccToDate.TabIndex = 3
        Me.uccToDate.Tag = "ToDate"
        Me.uccToDate.Value = resources.GetObject("uccToDate.Value")
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(DateButton2)
        Me.uccFromDate.DateSelectionType = Infragistics.Win.UltraWinSchedule.DateSelectionType.Single
        Me.uccFromDate.Format = "MM/dd/yyyy"
        Me.uccFromDate.Location = New System.Drawing.Point(32, 24)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 24
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 1
        Me.uccFromDate.Tag = "FromDate"
        Me.uccFromDate.Value = resources.GetObject("uccFromDate.Value")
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
        Me.lblFrom.Size = New System.Drawing.Size(31, 16)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(316, 480)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(228, 480)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'CtlReportType
        '
        Me.CtlReportType.Location = New System.Drawing.Point(16, 328)
        Me.CtlReportType.Name = "CtlReportType"
        Me.CtlReportType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CtlReportType.SelectedReportType = WIC.Windows.Common.ReportTypeEnum.Detail
        Me.CtlReportType.Size = New System.Drawing.Size(160, 56)
        Me.CtlReportType.TabIndex = 2
        '
        'CtlAvailableClinics
        '
        Me.CtlAvailableClinics.Location = New System.Drawing.Point(9, 2)
        Me.CtlAvailableClinics.Name = "CtlAvailableClinics"
        Me.CtlAvailableClinics.Size = New System.Drawing.Size(400, 192)
        Me.CtlAvailableClinics.TabIndex = 0
        Me.CtlAvailableClinics.Tag = "Clinics"
        '
        'grpBreastPump
        '
        Me.grpBreastPump.Controls.Add(Me.lblSubClassType)
        Me.grpBreastPump.Controls.Add(Me.lblSubClass)
        Me.grpBreastPump.Controls.Add(Me.cboSubClassType)
        Me.grpBreastPump.Controls.Add(Me.cboSubClassUse)
        Me.grpBreastPump.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBreastPump.Location = New System.Drawing.Point(18, 232)
        Me.grpBreastPump.Name = "grpBreastPump"
        Me.grpBreastPump.Size = New System.Drawing.Size(382, 88)
        Me.grpBreastPump.TabIndex = 1
        Me.grpBreastPump.TabStop = False
        Me.grpBreastPump.Text = "Breastpump Type(s)"
        '
        'lblSubClassType
        '
        Me.lblSubClassType.Location = New System.Drawing.Point(24, 48)
        Me.lblSubClassType.Name = "lblSubClassType"
        Me.lblSubClassType.Size = New System.Drawing.Size(88, 16)
        Me.lblSubClassType.TabIndex = 2
        Me.lblSubClassType.Text = "Sub-class Type"
        Me.lblSubClassType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubClass
        '
        Me.lblSubClass.Location = New System.Drawing.Point(32, 18)
        Me.lblSubClass.Name = "lblSubClass"
        Me.lblSubClass.Size = New System.Drawing.Size(80, 16)
        Me.lblSubClass.TabIndex = 0
        Me.lblSubClass.Text = "Sub-class Use"
        Me.lblSubClass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSubClassType
        '
        Me.cboSubClassType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubClassType.Location = New System.Drawing.Point(126, 46)
        Me.cboSubClassType.Name = "cboSubClassType"
        Me.cboSubClassType.Size = New System.Drawing.Size(200, 21)
        Me.cboSubClassType.TabIndex = 3
        Me.cboSubClassType.Tag = "SubClassType"
        '
        'cboSubClassUse
        '
        Me.cboSubClassUse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubClassUse.Location = New System.Drawing.Point(126, 16)
        Me.cboSubClassUse.Name = "cboSubClassUse"
        Me.cboSubClassUse.Size = New System.Drawing.Size(200, 21)
        Me.cboSubClassUse.TabIndex = 1
        Me.cboSubClassUse.Tag = "SubClassUse"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(8, 392)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer
        Me.CtlReportDestination.Size = New System.Drawing.Size(404, 72)
        Me.CtlReportDestination.TabIndex = 4
        '
        'ckIncludeNonWic
        '
        Me.ckIncludeNonWic.Location = New System.Drawing.Point(104, 200)
        Me.ckIncludeNonWic.Name = "ckIncludeNonWic"
        Me.ckIncludeNonWic.Size = New System.Drawing.Size(288, 24)
        Me.ckIncludeNonWic.TabIndex = 8
        Me.ckIncludeNonWic.Text = "Include WIC Outreach Loaner Participants"
        '
        'frmBreastpumpIssuanceReportDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(432, 552)
        Me.Controls.Add(Me.ckIncludeNonWic)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.grpBreastPump)
        Me.Controls.Add(Me.CtlAvailableClinics)
        Me.Controls.Add(Me.CtlReportType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpDateRange)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBreastpumpIssuanceReportDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Breastpump Issuance Report"
        Me.grpDateRange.ResumeLayout(False)
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBreastPump.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
