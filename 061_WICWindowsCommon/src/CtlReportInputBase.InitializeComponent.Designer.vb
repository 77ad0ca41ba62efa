Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinSchedule.CalendarCombo
Imports WIC.Business

Partial Class CtlReportInputBase
    Inherits BaseUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCalendarComboDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCalendarComboDateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.tlpLayout = New TableLayoutPanelControl()
        Me.tlpWicCategory = New TableLayoutPanelControl()
        Me.lstWicCategory = New ListBoxControl()
        Me.lblWICCategoryListBox = New LabelControl()
        Me.tlpClinicDropDown = New TableLayoutPanelControl()
        Me.cboClinic = New ComboBoxControl()
        Me.lblClinicDropDown = New LabelControl()
        Me.tlpAgencyDropDown = New TableLayoutPanelControl()
        Me.lblAgencyDropDown = New LabelControl()
        Me.cboAgency = New ComboBoxControl()
        Me.grpReportBy = New GroupBoxControl()
        Me.rdoReportByAll = New System.Windows.Forms.RadioButton()
        Me.rdoReportByState = New System.Windows.Forms.RadioButton()
        Me.rdoReportByGrantee = New System.Windows.Forms.RadioButton()
        Me.rdoReportByAgency = New System.Windows.Forms.RadioButton()
        Me.rdoReportByClinic = New System.Windows.Forms.RadioButton()
        Me.rdoReportByFoodCenter = New System.Windows.Forms.RadioButton()
        Me.ReportBySpacer = New LabelControl()
        Me.tlpGranteeDropDown = New TableLayoutPanelControl()
        Me.lblGranteeDropDown = New LabelControl()
        Me.cboGrantee = New ComboBoxControl()
        Me.tlpClinicListBox = New TableLayoutPanelControl()
        Me.lstClinic = New ListBoxControl()
        Me.lblClinicListBox = New LabelControl()
        Me.grpReportDestinationWithoutExcel = New GroupBoxControl()
        Me.rdoReportDesinationWithouExcelToPDF = New System.Windows.Forms.RadioButton()
        Me.rdoReportDesinationWithouExcelToPrinter = New System.Windows.Forms.RadioButton()
        Me.rdoReportDesinationWithouExcelToScreen = New System.Windows.Forms.RadioButton()
        Me.ReportDestinationWithoutExcelSpacer = New LabelControl()
        Me.tlpMonthYear = New TableLayoutPanelControl()
        Me.nudYear = New SpinControl()
        Me.lblYear = New LabelControl()
        Me.cboMonth = New ComboBoxControl()
        Me.lblMonth = New LabelControl()
        Me.grpDateRange = New GroupBoxControl()
        Me.tlpApplicationDateRange = New TableLayoutPanelControl()
        Me.lblFromDate = New LabelControl()
        Me.uccFromDate = New CalendarControl()
        Me.lblToDate = New LabelControl()
        Me.uccToDate = New CalendarControl()
        Me.grpReportType = New GroupBoxControl()
        Me.rdoReportTypeSummary = New System.Windows.Forms.RadioButton()
        Me.rdoReportTypeDetail = New System.Windows.Forms.RadioButton()
        Me.DetailSummarySpacer = New LabelControl()
        Me.tlpFoodCenterListBox = New System.Windows.Forms.TableLayoutPanel()
        Me.lstFoodCenter = New ListBoxControl()
        Me.lblFoodCenterListBox = New LabelControl()
        Me.grpParticipationSelection1 = New GroupBoxControl()
        Me.rdoParticipantionSelectionBN = New System.Windows.Forms.RadioButton()
        Me.rdoParticipationSelectionN = New System.Windows.Forms.RadioButton()
        Me.rdoParticipationSelectionB = New System.Windows.Forms.RadioButton()
        Me.grpGenericRadioButtons = New System.Windows.Forms.GroupBox()
        Me.flpGenericRadioButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.rdoGeneric1 = New System.Windows.Forms.RadioButton()
        Me.rdoGeneric2 = New System.Windows.Forms.RadioButton()
        Me.rdoGeneric3 = New System.Windows.Forms.RadioButton()
        Me.grpReportDestinationWithExcel = New GroupBoxControl()
        Me.rdoReportDesinationWithExcelToExcel = New System.Windows.Forms.RadioButton()
        Me.rdoReportDesinationWithExcelToPrinter = New System.Windows.Forms.RadioButton()
        Me.rdoReportDesinationWithExcelToPDF = New System.Windows.Forms.RadioButton()
        Me.rdoReportDesinationWithExcelToScreen = New System.Windows.Forms.RadioButton()
        Me.grpIncludeMidCertifications = New GroupBoxControl()
        Me.rdoIncludeAllMidcertifications = New System.Windows.Forms.RadioButton()
        Me.rdoIncludeCompletedMidCertifications = New System.Windows.Forms.RadioButton()
        Me.rdoIncludeMissedMidCertifications = New System.Windows.Forms.RadioButton()
        Me.rdoIncludeDueMidCertifications = New System.Windows.Forms.RadioButton()
        Me.grpMonthRange = New System.Windows.Forms.GroupBox()
        Me.tlpMonthRange = New TableLayoutPanelControl()
        Me.lblFromMonth = New LabelControl()
        Me.lblToMonth = New LabelControl()
        Me.cboFromMonth = New ComboBoxControl()
        Me.cboToMonth = New ComboBoxControl()
        Me.grpWicCategoryRadioButtons = New System.Windows.Forms.GroupBox()
        Me.rdoWicCategoryChildren = New System.Windows.Forms.RadioButton()
        Me.rdoWicCategoryInfants = New System.Windows.Forms.RadioButton()
        Me.rdoWicCategoryPregnant = New System.Windows.Forms.RadioButton()
        Me.rdoWicCategoryNonBreastfeeding = New System.Windows.Forms.RadioButton()
        Me.rdoWicCategoryBreastfeeding = New System.Windows.Forms.RadioButton()
        Me.rdoWicCategoryWomen = New System.Windows.Forms.RadioButton()
        Me.WicCategoryRadioButtonSpacer = New LabelControl()
        Me.grpSelectionCriteria = New System.Windows.Forms.GroupBox()
        Me.rdoSelectionCriteriaParticipating = New System.Windows.Forms.RadioButton()
        Me.rdoSelectionCriteriaEnrolled = New System.Windows.Forms.RadioButton()
        Me.rdoSelectionCriteriaParticipatingTo = New System.Windows.Forms.RadioButton()
        Me.rdoSelectionCriteriaEnrolledTo = New System.Windows.Forms.RadioButton()
        Me.grpSummaryDetail = New System.Windows.Forms.GroupBox()
        Me.rdoSummaryDetailIsDetail = New System.Windows.Forms.RadioButton()
        Me.rdoSummaryDetailIsSummary = New System.Windows.Forms.RadioButton()
        Me.SummaryDetailSpacer = New LabelControl()
        Me.TableLayoutPanelControl1 = New TableLayoutPanelControl()
        Me.ListBoxControl1 = New ListBoxControl()
        Me.LabelControl1 = New LabelControl()
        Me.TableLayoutPanelControl2 = New TableLayoutPanelControl()
        Me.ListBoxControl2 = New ListBoxControl()
        Me.LabelControl2 = New LabelControl()
        Me.tlpLayout.SuspendLayout()
        Me.tlpWicCategory.SuspendLayout()
        Me.tlpClinicDropDown.SuspendLayout()
        Me.tlpAgencyDropDown.SuspendLayout()
        Me.grpReportBy.SuspendLayout()
        Me.tlpGranteeDropDown.SuspendLayout()
        Me.tlpClinicListBox.SuspendLayout()
        Me.grpReportDestinationWithoutExcel.SuspendLayout()
        Me.tlpMonthYear.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDateRange.SuspendLayout()
        Me.tlpApplicationDateRange.SuspendLayout()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportType.SuspendLayout()
        Me.tlpFoodCenterListBox.SuspendLayout()
        Me.grpParticipationSelection1.SuspendLayout()
        Me.grpGenericRadioButtons.SuspendLayout()
        Me.flpGenericRadioButtons.SuspendLayout()
        Me.grpReportDestinationWithExcel.SuspendLayout()
        Me.grpIncludeMidCertifications.SuspendLayout()
        Me.grpMonthRange.SuspendLayout()
        Me.tlpMonthRange.SuspendLayout()
        Me.grpWicCategoryRadioButtons.SuspendLayout()
        Me.grpSelectionCriteria.SuspendLayout()
        Me.grpSummaryDetail.SuspendLayout()
        Me.TableLayoutPanelControl1.SuspendLayout()
        Me.TableLayoutPanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.tlpWicCategory, 0, 11)
        Me.tlpLayout.Controls.Add(Me.tlpClinicDropDown, 0, 8)
        Me.tlpLayout.Controls.Add(Me.tlpAgencyDropDown, 0, 7)
        Me.tlpLayout.Controls.Add(Me.grpReportBy, 0, 5)
        Me.tlpLayout.Controls.Add(Me.tlpGranteeDropDown, 0, 6)
        Me.tlpLayout.Controls.Add(Me.tlpClinicListBox, 0, 9)
        Me.tlpLayout.Controls.Add(Me.grpReportDestinationWithoutExcel, 0, 18)
        Me.tlpLayout.Controls.Add(Me.tlpMonthYear, 0, 2)
        Me.tlpLayout.Controls.Add(Me.grpDateRange, 0, 1)
        Me.tlpLayout.Controls.Add(Me.grpReportType, 0, 4)
        Me.tlpLayout.Controls.Add(Me.tlpFoodCenterListBox, 0, 10)
        Me.tlpLayout.Controls.Add(Me.grpParticipationSelection1, 0, 15)
        Me.tlpLayout.Controls.Add(Me.grpGenericRadioButtons, 0, 17)
        Me.tlpLayout.Controls.Add(Me.grpReportDestinationWithExcel, 0, 19)
        Me.tlpLayout.Controls.Add(Me.grpIncludeMidCertifications, 0, 14)
        Me.tlpLayout.Controls.Add(Me.grpMonthRange, 0, 0)
        Me.tlpLayout.Controls.Add(Me.grpWicCategoryRadioButtons, 0, 12)
        Me.tlpLayout.Controls.Add(Me.grpSelectionCriteria, 0, 16)
        Me.tlpLayout.Controls.Add(Me.grpSummaryDetail, 0, 3)
        Me.tlpLayout.Location = New System.Drawing.Point(0, 0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 20
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(483, 1280)
        Me.tlpLayout.TabIndex = 0
        '
        'tlpWicCategory
        '
        Me.tlpWicCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpWicCategory.ColumnCount = 2
        Me.tlpWicCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.tlpWicCategory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpWicCategory.Controls.Add(Me.lstWicCategory, 1, 0)
        Me.tlpWicCategory.Controls.Add(Me.lblWICCategoryListBox, 0, 0)
        Me.tlpWicCategory.Location = New System.Drawing.Point(0, 679)
        Me.tlpWicCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpWicCategory.Name = "tlpWicCategory"
        Me.tlpWicCategory.RowCount = 1
        Me.tlpWicCategory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpWicCategory.Size = New System.Drawing.Size(483, 90)
        Me.tlpWicCategory.TabIndex = 11
        '
        'lstWicCategory
        '
        Me.lstWicCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstWicCategory.FormattingEnabled = True
        Me.lstWicCategory.Location = New System.Drawing.Point(84, 3)
        Me.lstWicCategory.Name = "lstWicCategory"
        Me.lstWicCategory.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstWicCategory.Size = New System.Drawing.Size(396, 82)
        Me.lstWicCategory.TabIndex = 0
        Me.lstWicCategory.Tag = "lstWicCategory"
        '
        'lblWICCategoryListBox
        '
        Me.lblWICCategoryListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblWICCategoryListBox.Location = New System.Drawing.Point(3, 5)
        Me.lblWICCategoryListBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblWICCategoryListBox.Name = "lblWICCategoryListBox"
        Me.lblWICCategoryListBox.Size = New System.Drawing.Size(75, 82)
        Me.lblWICCategoryListBox.TabIndex = 0
        Me.lblWICCategoryListBox.Text = "WIC Category"
        Me.lblWICCategoryListBox.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tlpClinicDropDown
        '
        Me.tlpClinicDropDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpClinicDropDown.ColumnCount = 2
        Me.tlpClinicDropDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpClinicDropDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpClinicDropDown.Controls.Add(Me.cboClinic, 1, 0)
        Me.tlpClinicDropDown.Controls.Add(Me.lblClinicDropDown, 0, 0)
        Me.tlpClinicDropDown.Location = New System.Drawing.Point(0, 365)
        Me.tlpClinicDropDown.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpClinicDropDown.Name = "tlpClinicDropDown"
        Me.tlpClinicDropDown.RowCount = 1
        Me.tlpClinicDropDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpClinicDropDown.Size = New System.Drawing.Size(483, 30)
        Me.tlpClinicDropDown.TabIndex = 8
        '
        'cboClinic
        '
        Me.cboClinic.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboClinic.FormattingEnabled = True
        Me.cboClinic.Location = New System.Drawing.Point(43, 4)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(437, 21)
        Me.cboClinic.TabIndex = 0
        Me.cboClinic.Tag = "cboClinic"
        '
        'lblClinicDropDown
        '
        Me.lblClinicDropDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClinicDropDown.Location = New System.Drawing.Point(3, 6)
        Me.lblClinicDropDown.Name = "lblClinicDropDown"
        Me.lblClinicDropDown.Size = New System.Drawing.Size(34, 17)
        Me.lblClinicDropDown.TabIndex = 0
        Me.lblClinicDropDown.Text = "Clinic"
        Me.lblClinicDropDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tlpAgencyDropDown
        '
        Me.tlpAgencyDropDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpAgencyDropDown.ColumnCount = 2
        Me.tlpAgencyDropDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.tlpAgencyDropDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAgencyDropDown.Controls.Add(Me.lblAgencyDropDown, 0, 0)
        Me.tlpAgencyDropDown.Controls.Add(Me.cboAgency, 1, 0)
        Me.tlpAgencyDropDown.Location = New System.Drawing.Point(0, 335)
        Me.tlpAgencyDropDown.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpAgencyDropDown.Name = "tlpAgencyDropDown"
        Me.tlpAgencyDropDown.RowCount = 1
        Me.tlpAgencyDropDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAgencyDropDown.Size = New System.Drawing.Size(483, 30)
        Me.tlpAgencyDropDown.TabIndex = 7
        '
        'lblAgencyDropDown
        '
        Me.lblAgencyDropDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAgencyDropDown.Location = New System.Drawing.Point(3, 6)
        Me.lblAgencyDropDown.Name = "lblAgencyDropDown"
        Me.lblAgencyDropDown.Size = New System.Drawing.Size(45, 17)
        Me.lblAgencyDropDown.TabIndex = 0
        Me.lblAgencyDropDown.Text = "Agency"
        Me.lblAgencyDropDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgency
        '
        Me.cboAgency.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(54, 4)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(426, 21)
        Me.cboAgency.TabIndex = 5
        Me.cboAgency.Tag = "cboAgency"
        '
        'grpReportBy
        '
        Me.grpReportBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpReportBy.Controls.Add(Me.rdoReportByAll)
        Me.grpReportBy.Controls.Add(Me.rdoReportByState)
        Me.grpReportBy.Controls.Add(Me.rdoReportByGrantee)
        Me.grpReportBy.Controls.Add(Me.rdoReportByAgency)
        Me.grpReportBy.Controls.Add(Me.rdoReportByClinic)
        Me.grpReportBy.Controls.Add(Me.rdoReportByFoodCenter)
        Me.grpReportBy.Controls.Add(Me.ReportBySpacer)
        Me.grpReportBy.Location = New System.Drawing.Point(3, 253)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(477, 49)
        Me.grpReportBy.TabIndex = 5
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Tag = "grpReportBy"
        Me.grpReportBy.Text = "Report By"
        '
        'rdoReportByAll
        '
        Me.rdoReportByAll.AutoSize = True
        Me.rdoReportByAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportByAll.Location = New System.Drawing.Point(391, 16)
        Me.rdoReportByAll.MaximumSize = New System.Drawing.Size(85, 21)
        Me.rdoReportByAll.Name = "rdoReportByAll"
        Me.rdoReportByAll.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportByAll.Size = New System.Drawing.Size(46, 21)
        Me.rdoReportByAll.TabIndex = 5
        Me.rdoReportByAll.TabStop = True
        Me.rdoReportByAll.Tag = "rdoReportByAll"
        Me.rdoReportByAll.Text = "All"
        '
        'rdoReportByState
        '
        Me.rdoReportByState.AutoSize = True
        Me.rdoReportByState.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportByState.Location = New System.Drawing.Point(331, 16)
        Me.rdoReportByState.MaximumSize = New System.Drawing.Size(85, 21)
        Me.rdoReportByState.Name = "rdoReportByState"
        Me.rdoReportByState.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportByState.Size = New System.Drawing.Size(60, 21)
        Me.rdoReportByState.TabIndex = 4
        Me.rdoReportByState.TabStop = True
        Me.rdoReportByState.Tag = "rdoReportByState"
        Me.rdoReportByState.Text = "State"
        '
        'rdoReportByGrantee
        '
        Me.rdoReportByGrantee.AutoSize = True
        Me.rdoReportByGrantee.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportByGrantee.Location = New System.Drawing.Point(258, 16)
        Me.rdoReportByGrantee.MaximumSize = New System.Drawing.Size(85, 21)
        Me.rdoReportByGrantee.Name = "rdoReportByGrantee"
        Me.rdoReportByGrantee.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportByGrantee.Size = New System.Drawing.Size(73, 21)
        Me.rdoReportByGrantee.TabIndex = 3
        Me.rdoReportByGrantee.TabStop = True
        Me.rdoReportByGrantee.Tag = "rdoReportByGrantee"
        Me.rdoReportByGrantee.Text = "Grantee"
        '
        'rdoReportByAgency
        '
        Me.rdoReportByAgency.AutoSize = True
        Me.rdoReportByAgency.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportByAgency.Location = New System.Drawing.Point(187, 16)
        Me.rdoReportByAgency.MaximumSize = New System.Drawing.Size(85, 21)
        Me.rdoReportByAgency.Name = "rdoReportByAgency"
        Me.rdoReportByAgency.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportByAgency.Size = New System.Drawing.Size(71, 21)
        Me.rdoReportByAgency.TabIndex = 2
        Me.rdoReportByAgency.TabStop = True
        Me.rdoReportByAgency.Tag = "rdoReportByAgency"
        Me.rdoReportByAgency.Text = "Agency"
        '
        'rdoReportByClinic
        '
        Me.rdoReportByClinic.AutoSize = True
        Me.rdoReportByClinic.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportByClinic.Location = New System.Drawing.Point(127, 16)
        Me.rdoReportByClinic.MaximumSize = New System.Drawing.Size(85, 21)
        Me.rdoReportByClinic.Name = "rdoReportByClinic"
        Me.rdoReportByClinic.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportByClinic.Size = New System.Drawing.Size(60, 21)
        Me.rdoReportByClinic.TabIndex = 1
        Me.rdoReportByClinic.TabStop = True
        Me.rdoReportByClinic.Tag = "rdoReportByClinic"
        Me.rdoReportByClinic.Text = "Clinic"
        '
        'rdoReportByFoodCenter
        '
        Me.rdoReportByFoodCenter.AutoSize = True
        Me.rdoReportByFoodCenter.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportByFoodCenter.Location = New System.Drawing.Point(23, 16)
        Me.rdoReportByFoodCenter.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoReportByFoodCenter.Name = "rdoReportByFoodCenter"
        Me.rdoReportByFoodCenter.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportByFoodCenter.Size = New System.Drawing.Size(104, 21)
        Me.rdoReportByFoodCenter.TabIndex = 0
        Me.rdoReportByFoodCenter.TabStop = True
        Me.rdoReportByFoodCenter.Tag = "rdoReportByFoodCenter"
        Me.rdoReportByFoodCenter.Text = "Food Center(s)"
        '
        'ReportBySpacer
        '
        Me.ReportBySpacer.Dock = System.Windows.Forms.DockStyle.Left
        Me.ReportBySpacer.Location = New System.Drawing.Point(3, 16)
        Me.ReportBySpacer.Name = "ReportBySpacer"
        Me.ReportBySpacer.Size = New System.Drawing.Size(20, 30)
        Me.ReportBySpacer.TabIndex = 0
        Me.ReportBySpacer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tlpGranteeDropDown
        '
        Me.tlpGranteeDropDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpGranteeDropDown.ColumnCount = 2
        Me.tlpGranteeDropDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.tlpGranteeDropDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGranteeDropDown.Controls.Add(Me.lblGranteeDropDown, 0, 0)
        Me.tlpGranteeDropDown.Controls.Add(Me.cboGrantee, 1, 0)
        Me.tlpGranteeDropDown.Location = New System.Drawing.Point(0, 305)
        Me.tlpGranteeDropDown.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpGranteeDropDown.Name = "tlpGranteeDropDown"
        Me.tlpGranteeDropDown.RowCount = 1
        Me.tlpGranteeDropDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGranteeDropDown.Size = New System.Drawing.Size(483, 30)
        Me.tlpGranteeDropDown.TabIndex = 6
        '
        'lblGranteeDropDown
        '
        Me.lblGranteeDropDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGranteeDropDown.Location = New System.Drawing.Point(3, 6)
        Me.lblGranteeDropDown.Name = "lblGranteeDropDown"
        Me.lblGranteeDropDown.Size = New System.Drawing.Size(48, 17)
        Me.lblGranteeDropDown.TabIndex = 0
        Me.lblGranteeDropDown.Text = "Grantee"
        Me.lblGranteeDropDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboGrantee
        '
        Me.cboGrantee.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboGrantee.Location = New System.Drawing.Point(57, 4)
        Me.cboGrantee.Name = "cboGrantee"
        Me.cboGrantee.Size = New System.Drawing.Size(423, 21)
        Me.cboGrantee.TabIndex = 4
        Me.cboGrantee.Tag = "cboGrantee"
        '
        'tlpClinicListBox
        '
        Me.tlpClinicListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpClinicListBox.ColumnCount = 2
        Me.tlpClinicListBox.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.tlpClinicListBox.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpClinicListBox.Controls.Add(Me.lstClinic, 1, 0)
        Me.tlpClinicListBox.Controls.Add(Me.lblClinicListBox, 0, 0)
        Me.tlpClinicListBox.Location = New System.Drawing.Point(0, 395)
        Me.tlpClinicListBox.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpClinicListBox.Name = "tlpClinicListBox"
        Me.tlpClinicListBox.RowCount = 1
        Me.tlpClinicListBox.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpClinicListBox.Size = New System.Drawing.Size(483, 142)
        Me.tlpClinicListBox.TabIndex = 9
        '
        'lstClinic
        '
        Me.lstClinic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstClinic.Location = New System.Drawing.Point(55, 3)
        Me.lstClinic.Name = "lstClinic"
        Me.lstClinic.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstClinic.Size = New System.Drawing.Size(425, 134)
        Me.lstClinic.TabIndex = 0
        Me.lstClinic.Tag = "lstClinic"
        '
        'lblClinicListBox
        '
        Me.lblClinicListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblClinicListBox.Location = New System.Drawing.Point(3, 5)
        Me.lblClinicListBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblClinicListBox.Name = "lblClinicListBox"
        Me.lblClinicListBox.Size = New System.Drawing.Size(46, 134)
        Me.lblClinicListBox.TabIndex = 1
        Me.lblClinicListBox.Text = "Clinic(s)"
        Me.lblClinicListBox.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpReportDestinationWithoutExcel
        '
        Me.grpReportDestinationWithoutExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpReportDestinationWithoutExcel.Controls.Add(Me.rdoReportDesinationWithouExcelToPDF)
        Me.grpReportDestinationWithoutExcel.Controls.Add(Me.rdoReportDesinationWithouExcelToPrinter)
        Me.grpReportDestinationWithoutExcel.Controls.Add(Me.rdoReportDesinationWithouExcelToScreen)
        Me.grpReportDestinationWithoutExcel.Controls.Add(Me.ReportDestinationWithoutExcelSpacer)
        Me.grpReportDestinationWithoutExcel.Location = New System.Drawing.Point(3, 1147)
        Me.grpReportDestinationWithoutExcel.Name = "grpReportDestinationWithoutExcel"
        Me.grpReportDestinationWithoutExcel.Size = New System.Drawing.Size(477, 49)
        Me.grpReportDestinationWithoutExcel.TabIndex = 18
        Me.grpReportDestinationWithoutExcel.TabStop = False
        Me.grpReportDestinationWithoutExcel.Text = "Report Destination"
        '
        'rdoReportDesinationWithouExcelToPDF
        '
        Me.rdoReportDesinationWithouExcelToPDF.AutoSize = True
        Me.rdoReportDesinationWithouExcelToPDF.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportDesinationWithouExcelToPDF.Location = New System.Drawing.Point(249, 16)
        Me.rdoReportDesinationWithouExcelToPDF.MaximumSize = New System.Drawing.Size(110, 21)
        Me.rdoReportDesinationWithouExcelToPDF.Name = "rdoReportDesinationWithouExcelToPDF"
        Me.rdoReportDesinationWithouExcelToPDF.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportDesinationWithouExcelToPDF.Size = New System.Drawing.Size(98, 21)
        Me.rdoReportDesinationWithouExcelToPDF.TabIndex = 3
        Me.rdoReportDesinationWithouExcelToPDF.TabStop = True
        Me.rdoReportDesinationWithouExcelToPDF.Tag = "rdoReportDesinationWithouExcelToPDF"
        Me.rdoReportDesinationWithouExcelToPDF.Text = "Save as PDF"
        '
        'rdoReportDesinationWithouExcelToPrinter
        '
        Me.rdoReportDesinationWithouExcelToPrinter.AutoSize = True
        Me.rdoReportDesinationWithouExcelToPrinter.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportDesinationWithouExcelToPrinter.Location = New System.Drawing.Point(144, 16)
        Me.rdoReportDesinationWithouExcelToPrinter.MaximumSize = New System.Drawing.Size(110, 21)
        Me.rdoReportDesinationWithouExcelToPrinter.Name = "rdoReportDesinationWithouExcelToPrinter"
        Me.rdoReportDesinationWithouExcelToPrinter.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportDesinationWithouExcelToPrinter.Size = New System.Drawing.Size(105, 21)
        Me.rdoReportDesinationWithouExcelToPrinter.TabIndex = 2
        Me.rdoReportDesinationWithouExcelToPrinter.TabStop = True
        Me.rdoReportDesinationWithouExcelToPrinter.Tag = "rdoReportDesinationWithouExcelToPrinter"
        Me.rdoReportDesinationWithouExcelToPrinter.Text = "Send to Printer"
        '
        'rdoReportDesinationWithouExcelToScreen
        '
        Me.rdoReportDesinationWithouExcelToScreen.AutoSize = True
        Me.rdoReportDesinationWithouExcelToScreen.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportDesinationWithouExcelToScreen.Location = New System.Drawing.Point(23, 16)
        Me.rdoReportDesinationWithouExcelToScreen.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoReportDesinationWithouExcelToScreen.Name = "rdoReportDesinationWithouExcelToScreen"
        Me.rdoReportDesinationWithouExcelToScreen.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportDesinationWithouExcelToScreen.Size = New System.Drawing.Size(121, 21)
        Me.rdoReportDesinationWithouExcelToScreen.TabIndex = 1
        Me.rdoReportDesinationWithouExcelToScreen.TabStop = True
        Me.rdoReportDesinationWithouExcelToScreen.Tag = "rdoReportDesinationWithouExcelToScreen"
        Me.rdoReportDesinationWithouExcelToScreen.Text = "Display on Screen"
        '
        'ReportDestinationWithoutExcelSpacer
        '
        Me.ReportDestinationWithoutExcelSpacer.Dock = System.Windows.Forms.DockStyle.Left
        Me.ReportDestinationWithoutExcelSpacer.Location = New System.Drawing.Point(3, 16)
        Me.ReportDestinationWithoutExcelSpacer.Name = "ReportDestinationWithoutExcelSpacer"
        Me.ReportDestinationWithoutExcelSpacer.Size = New System.Drawing.Size(20, 30)
        Me.ReportDestinationWithoutExcelSpacer.TabIndex = 0
        Me.ReportDestinationWithoutExcelSpacer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tlpMonthYear
        '
        Me.tlpMonthYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpMonthYear.ColumnCount = 6
        Me.tlpMonthYear.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMonthYear.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMonthYear.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpMonthYear.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMonthYear.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpMonthYear.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMonthYear.Controls.Add(Me.nudYear, 4, 0)
        Me.tlpMonthYear.Controls.Add(Me.lblYear, 3, 0)
        Me.tlpMonthYear.Controls.Add(Me.cboMonth, 2, 0)
        Me.tlpMonthYear.Controls.Add(Me.lblMonth, 1, 0)
        Me.tlpMonthYear.Location = New System.Drawing.Point(0, 110)
        Me.tlpMonthYear.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMonthYear.Name = "tlpMonthYear"
        Me.tlpMonthYear.RowCount = 1
        Me.tlpMonthYear.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMonthYear.Size = New System.Drawing.Size(483, 30)
        Me.tlpMonthYear.TabIndex = 2
        '
        'nudYear
        '
        Me.nudYear.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudYear.Location = New System.Drawing.Point(273, 5)
        Me.nudYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudYear.MaxLength = 4
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(63, 20)
        Me.nudYear.TabIndex = 3
        Me.nudYear.Tag = "cboYear"
        '
        'lblYear
        '
        Me.lblYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblYear.Location = New System.Drawing.Point(213, 5)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(54, 20)
        Me.lblYear.TabIndex = 2
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.Location = New System.Drawing.Point(123, 4)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(81, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "cboMonth"
        '
        'lblMonth
        '
        Me.lblMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMonth.Location = New System.Drawing.Point(63, 4)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(54, 21)
        Me.lblMonth.TabIndex = 0
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDateRange
        '
        Me.grpDateRange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpDateRange.Controls.Add(Me.tlpApplicationDateRange)
        Me.grpDateRange.Location = New System.Drawing.Point(3, 58)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(477, 49)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Tag = "grpApplicationDateRange"
        Me.grpDateRange.Text = "Date Range"
        '
        'tlpApplicationDateRange
        '
        Me.tlpApplicationDateRange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpApplicationDateRange.ColumnCount = 6
        Me.tlpApplicationDateRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpApplicationDateRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpApplicationDateRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpApplicationDateRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpApplicationDateRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpApplicationDateRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpApplicationDateRange.Controls.Add(Me.lblFromDate, 1, 0)
        Me.tlpApplicationDateRange.Controls.Add(Me.uccFromDate, 2, 0)
        Me.tlpApplicationDateRange.Controls.Add(Me.lblToDate, 3, 0)
        Me.tlpApplicationDateRange.Controls.Add(Me.uccToDate, 4, 0)
        Me.tlpApplicationDateRange.Location = New System.Drawing.Point(6, 15)
        Me.tlpApplicationDateRange.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpApplicationDateRange.Name = "tlpApplicationDateRange"
        Me.tlpApplicationDateRange.RowCount = 1
        Me.tlpApplicationDateRange.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpApplicationDateRange.Size = New System.Drawing.Size(465, 30)
        Me.tlpApplicationDateRange.TabIndex = 1
        '
        'lblFromDate
        '
        Me.lblFromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFromDate.Location = New System.Drawing.Point(53, 4)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(54, 21)
        Me.lblFromDate.TabIndex = 0
        Me.lblFromDate.Text = "From"
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccFromDate
        '
        Me.uccFromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccFromDate.Appearance = Appearance1
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(UltraCalendarComboDateButton1)
        Me.uccFromDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFromDate.Location = New System.Drawing.Point(113, 4)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 21
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(84, 21)
        Me.uccFromDate.TabIndex = 1
        Me.uccFromDate.Tag = "uccApplicationFromDate"
        Me.uccFromDate.Value = New Date(2012, 10, 25, 0, 0, 0, 0)
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDate.Location = New System.Drawing.Point(203, 4)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(54, 21)
        Me.lblToDate.TabIndex = 2
        Me.lblToDate.Text = "To"
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccToDate
        '
        Me.uccToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccToDate.Appearance = Appearance2
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(UltraCalendarComboDateButton2)
        Me.uccToDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccToDate.Location = New System.Drawing.Point(263, 4)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 21
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(84, 21)
        Me.uccToDate.TabIndex = 3
        Me.uccToDate.Tag = "uccApplicationToDate"
        Me.uccToDate.Value = New Date(2012, 10, 25, 0, 0, 0, 0)
        '
        'grpReportType
        '
        Me.grpReportType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpReportType.Controls.Add(Me.rdoReportTypeSummary)
        Me.grpReportType.Controls.Add(Me.rdoReportTypeDetail)
        Me.grpReportType.Controls.Add(Me.DetailSummarySpacer)
        Me.grpReportType.Location = New System.Drawing.Point(3, 198)
        Me.grpReportType.Name = "grpReportType"
        Me.grpReportType.Size = New System.Drawing.Size(477, 49)
        Me.grpReportType.TabIndex = 4
        Me.grpReportType.TabStop = False
        Me.grpReportType.Tag = "grpReportType"
        Me.grpReportType.Text = "Report Type"
        '
        'rdoReportTypeSummary
        '
        Me.rdoReportTypeSummary.AutoSize = True
        Me.rdoReportTypeSummary.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportTypeSummary.Location = New System.Drawing.Point(85, 16)
        Me.rdoReportTypeSummary.MaximumSize = New System.Drawing.Size(85, 21)
        Me.rdoReportTypeSummary.Name = "rdoReportTypeSummary"
        Me.rdoReportTypeSummary.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportTypeSummary.Size = New System.Drawing.Size(78, 21)
        Me.rdoReportTypeSummary.TabIndex = 1
        Me.rdoReportTypeSummary.TabStop = True
        Me.rdoReportTypeSummary.Tag = "rdoReportTypeSummary"
        Me.rdoReportTypeSummary.Text = "Summary"
        '
        'rdoReportTypeDetail
        '
        Me.rdoReportTypeDetail.AutoSize = True
        Me.rdoReportTypeDetail.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoReportTypeDetail.Location = New System.Drawing.Point(23, 16)
        Me.rdoReportTypeDetail.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoReportTypeDetail.Name = "rdoReportTypeDetail"
        Me.rdoReportTypeDetail.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoReportTypeDetail.Size = New System.Drawing.Size(62, 21)
        Me.rdoReportTypeDetail.TabIndex = 0
        Me.rdoReportTypeDetail.TabStop = True
        Me.rdoReportTypeDetail.Tag = "rdoReportTypeDetail"
        Me.rdoReportTypeDetail.Text = "Detail"
        '
        'DetailSummarySpacer
        '
        Me.DetailSummarySpacer.Dock = System.Windows.Forms.DockStyle.Left
        Me.DetailSummarySpacer.Location = New System.Drawing.Point(3, 16)
        Me.DetailSummarySpacer.Name = "DetailSummarySpacer"
        Me.DetailSummarySpacer.Size = New System.Drawing.Size(20, 30)
        Me.DetailSummarySpacer.TabIndex = 0
        Me.DetailSummarySpacer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tlpFoodCenterListBox
        '
        Me.tlpFoodCenterListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpFoodCenterListBox.ColumnCount = 2
        Me.tlpFoodCenterListBox.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpFoodCenterListBox.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFoodCenterListBox.Controls.Add(Me.lstFoodCenter, 1, 0)
        Me.tlpFoodCenterListBox.Controls.Add(Me.lblFoodCenterListBox, 0, 0)
        Me.tlpFoodCenterListBox.Location = New System.Drawing.Point(0, 537)
        Me.tlpFoodCenterListBox.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpFoodCenterListBox.Name = "tlpFoodCenterListBox"
        Me.tlpFoodCenterListBox.RowCount = 1
        Me.tlpFoodCenterListBox.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFoodCenterListBox.Size = New System.Drawing.Size(483, 142)
        Me.tlpFoodCenterListBox.TabIndex = 10
        '
        'lstFoodCenter
        '
        Me.lstFoodCenter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFoodCenter.Location = New System.Drawing.Point(93, 3)
        Me.lstFoodCenter.Name = "lstFoodCenter"
        Me.lstFoodCenter.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFoodCenter.Size = New System.Drawing.Size(387, 134)
        Me.lstFoodCenter.TabIndex = 1
        Me.lstFoodCenter.Tag = "lstFoodCenter"
        '
        'lblFoodCenterListBox
        '
        Me.lblFoodCenterListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblFoodCenterListBox.Location = New System.Drawing.Point(1, 5)
        Me.lblFoodCenterListBox.Margin = New System.Windows.Forms.Padding(1, 5, 3, 0)
        Me.lblFoodCenterListBox.Name = "lblFoodCenterListBox"
        Me.lblFoodCenterListBox.Size = New System.Drawing.Size(86, 137)
        Me.lblFoodCenterListBox.TabIndex = 0
        Me.lblFoodCenterListBox.Text = "Food Center(s)"
        Me.lblFoodCenterListBox.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpParticipationSelection1
        '
        Me.grpParticipationSelection1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpParticipationSelection1.Controls.Add(Me.rdoParticipantionSelectionBN)
        Me.grpParticipationSelection1.Controls.Add(Me.rdoParticipationSelectionN)
        Me.grpParticipationSelection1.Controls.Add(Me.rdoParticipationSelectionB)
        Me.grpParticipationSelection1.Location = New System.Drawing.Point(3, 962)
        Me.grpParticipationSelection1.Name = "grpParticipationSelection1"
        Me.grpParticipationSelection1.Size = New System.Drawing.Size(477, 49)
        Me.grpParticipationSelection1.TabIndex = 15
        Me.grpParticipationSelection1.TabStop = False
        Me.grpParticipationSelection1.Text = "Participant Selection"
        '
        'rdoParticipantionSelectionBN
        '
        Me.rdoParticipantionSelectionBN.AutoSize = True
        Me.rdoParticipantionSelectionBN.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoParticipantionSelectionBN.Location = New System.Drawing.Point(245, 16)
        Me.rdoParticipantionSelectionBN.MaximumSize = New System.Drawing.Size(220, 21)
        Me.rdoParticipantionSelectionBN.Name = "rdoParticipantionSelectionBN"
        Me.rdoParticipantionSelectionBN.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoParticipantionSelectionBN.Size = New System.Drawing.Size(211, 21)
        Me.rdoParticipantionSelectionBN.TabIndex = 2
        Me.rdoParticipantionSelectionBN.TabStop = True
        Me.rdoParticipantionSelectionBN.Text = "Breastfeeding and Non-breastfeeding"
        Me.rdoParticipantionSelectionBN.UseVisualStyleBackColor = True
        '
        'rdoParticipationSelectionN
        '
        Me.rdoParticipationSelectionN.AutoSize = True
        Me.rdoParticipationSelectionN.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoParticipationSelectionN.Location = New System.Drawing.Point(123, 16)
        Me.rdoParticipationSelectionN.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoParticipationSelectionN.Name = "rdoParticipationSelectionN"
        Me.rdoParticipationSelectionN.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoParticipationSelectionN.Size = New System.Drawing.Size(122, 21)
        Me.rdoParticipationSelectionN.TabIndex = 1
        Me.rdoParticipationSelectionN.TabStop = True
        Me.rdoParticipationSelectionN.Text = "Non-breastfeeding"
        Me.rdoParticipationSelectionN.UseVisualStyleBackColor = True
        '
        'rdoParticipationSelectionB
        '
        Me.rdoParticipationSelectionB.AutoSize = True
        Me.rdoParticipationSelectionB.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoParticipationSelectionB.Location = New System.Drawing.Point(3, 16)
        Me.rdoParticipationSelectionB.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoParticipationSelectionB.Name = "rdoParticipationSelectionB"
        Me.rdoParticipationSelectionB.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.rdoParticipationSelectionB.Size = New System.Drawing.Size(120, 21)
        Me.rdoParticipationSelectionB.TabIndex = 0
        Me.rdoParticipationSelectionB.TabStop = True
        Me.rdoParticipationSelectionB.Text = "Breastfeeding"
        Me.rdoParticipationSelectionB.UseVisualStyleBackColor = True
        '
        'grpGenericRadioButtons
        '
        Me.grpGenericRadioButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpGenericRadioButtons.Controls.Add(Me.flpGenericRadioButtons)
        Me.grpGenericRadioButtons.Location = New System.Drawing.Point(3, 1092)
        Me.grpGenericRadioButtons.Name = "grpGenericRadioButtons"
        Me.grpGenericRadioButtons.Size = New System.Drawing.Size(477, 49)
        Me.grpGenericRadioButtons.TabIndex = 17
        Me.grpGenericRadioButtons.TabStop = False
        Me.grpGenericRadioButtons.Text = "Select"
        '
        'flpGenericRadioButtons
        '
        Me.flpGenericRadioButtons.Controls.Add(Me.rdoGeneric1)
        Me.flpGenericRadioButtons.Controls.Add(Me.rdoGeneric2)
        Me.flpGenericRadioButtons.Controls.Add(Me.rdoGeneric3)
        Me.flpGenericRadioButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpGenericRadioButtons.Location = New System.Drawing.Point(3, 16)
        Me.flpGenericRadioButtons.Name = "flpGenericRadioButtons"
        Me.flpGenericRadioButtons.Size = New System.Drawing.Size(471, 30)
        Me.flpGenericRadioButtons.TabIndex = 4
        '
        'rdoGeneric1
        '
        Me.rdoGeneric1.AutoSize = True
        Me.rdoGeneric1.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoGeneric1.Location = New System.Drawing.Point(3, 3)
        Me.rdoGeneric1.MaximumSize = New System.Drawing.Size(300, 21)
        Me.rdoGeneric1.Name = "rdoGeneric1"
        Me.rdoGeneric1.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.rdoGeneric1.Size = New System.Drawing.Size(74, 17)
        Me.rdoGeneric1.TabIndex = 2
        Me.rdoGeneric1.TabStop = True
        Me.rdoGeneric1.Text = "First"
        Me.rdoGeneric1.UseVisualStyleBackColor = True
        '
        'rdoGeneric2
        '
        Me.rdoGeneric2.AutoSize = True
        Me.rdoGeneric2.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoGeneric2.Location = New System.Drawing.Point(83, 3)
        Me.rdoGeneric2.MaximumSize = New System.Drawing.Size(300, 21)
        Me.rdoGeneric2.Name = "rdoGeneric2"
        Me.rdoGeneric2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoGeneric2.Size = New System.Drawing.Size(72, 17)
        Me.rdoGeneric2.TabIndex = 3
        Me.rdoGeneric2.TabStop = True
        Me.rdoGeneric2.Text = "Second"
        Me.rdoGeneric2.UseVisualStyleBackColor = True
        '
        'rdoGeneric3
        '
        Me.rdoGeneric3.AutoSize = True
        Me.rdoGeneric3.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoGeneric3.Location = New System.Drawing.Point(161, 3)
        Me.rdoGeneric3.MaximumSize = New System.Drawing.Size(300, 21)
        Me.rdoGeneric3.Name = "rdoGeneric3"
        Me.rdoGeneric3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoGeneric3.Size = New System.Drawing.Size(59, 17)
        Me.rdoGeneric3.TabIndex = 4
        Me.rdoGeneric3.TabStop = True
        Me.rdoGeneric3.Text = "Third"
        Me.rdoGeneric3.UseVisualStyleBackColor = True
        '
        'grpReportDestinationWithExcel
        '
        Me.grpReportDestinationWithExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpReportDestinationWithExcel.Controls.Add(Me.rdoReportDesinationWithExcelToExcel)
        Me.grpReportDestinationWithExcel.Controls.Add(Me.rdoReportDesinationWithExcelToPrinter)
        Me.grpReportDestinationWithExcel.Controls.Add(Me.rdoReportDesinationWithExcelToPDF)
        Me.grpReportDestinationWithExcel.Controls.Add(Me.rdoReportDesinationWithExcelToScreen)
        Me.grpReportDestinationWithExcel.Location = New System.Drawing.Point(3, 1202)
        Me.grpReportDestinationWithExcel.Name = "grpReportDestinationWithExcel"
        Me.grpReportDestinationWithExcel.Size = New System.Drawing.Size(477, 75)
        Me.grpReportDestinationWithExcel.TabIndex = 19
        Me.grpReportDestinationWithExcel.TabStop = False
        Me.grpReportDestinationWithExcel.Text = "Report Destination"
        '
        'rdoReportDesinationWithExcelToExcel
        '
        Me.rdoReportDesinationWithExcelToExcel.AutoSize = True
        Me.rdoReportDesinationWithExcelToExcel.Location = New System.Drawing.Point(258, 44)
        Me.rdoReportDesinationWithExcelToExcel.Name = "rdoReportDesinationWithExcelToExcel"
        Me.rdoReportDesinationWithExcelToExcel.Size = New System.Drawing.Size(91, 17)
        Me.rdoReportDesinationWithExcelToExcel.TabIndex = 3
        Me.rdoReportDesinationWithExcelToExcel.TabStop = True
        Me.rdoReportDesinationWithExcelToExcel.Text = "Save to Excel"
        Me.rdoReportDesinationWithExcelToExcel.UseVisualStyleBackColor = True
        '
        'rdoReportDesinationWithExcelToPrinter
        '
        Me.rdoReportDesinationWithExcelToPrinter.AutoSize = True
        Me.rdoReportDesinationWithExcelToPrinter.Location = New System.Drawing.Point(33, 44)
        Me.rdoReportDesinationWithExcelToPrinter.Name = "rdoReportDesinationWithExcelToPrinter"
        Me.rdoReportDesinationWithExcelToPrinter.Size = New System.Drawing.Size(95, 17)
        Me.rdoReportDesinationWithExcelToPrinter.TabIndex = 2
        Me.rdoReportDesinationWithExcelToPrinter.TabStop = True
        Me.rdoReportDesinationWithExcelToPrinter.Text = "Send to Printer"
        Me.rdoReportDesinationWithExcelToPrinter.UseVisualStyleBackColor = True
        '
        'rdoReportDesinationWithExcelToPDF
        '
        Me.rdoReportDesinationWithExcelToPDF.AutoSize = True
        Me.rdoReportDesinationWithExcelToPDF.Location = New System.Drawing.Point(258, 20)
        Me.rdoReportDesinationWithExcelToPDF.Name = "rdoReportDesinationWithExcelToPDF"
        Me.rdoReportDesinationWithExcelToPDF.Size = New System.Drawing.Size(88, 17)
        Me.rdoReportDesinationWithExcelToPDF.TabIndex = 1
        Me.rdoReportDesinationWithExcelToPDF.TabStop = True
        Me.rdoReportDesinationWithExcelToPDF.Text = "Save as PDF"
        Me.rdoReportDesinationWithExcelToPDF.UseVisualStyleBackColor = True
        '
        'rdoReportDesinationWithExcelToScreen
        '
        Me.rdoReportDesinationWithExcelToScreen.AutoSize = True
        Me.rdoReportDesinationWithExcelToScreen.Location = New System.Drawing.Point(33, 20)
        Me.rdoReportDesinationWithExcelToScreen.Name = "rdoReportDesinationWithExcelToScreen"
        Me.rdoReportDesinationWithExcelToScreen.Size = New System.Drawing.Size(111, 17)
        Me.rdoReportDesinationWithExcelToScreen.TabIndex = 0
        Me.rdoReportDesinationWithExcelToScreen.TabStop = True
        Me.rdoReportDesinationWithExcelToScreen.Text = "Display on Screen"
        Me.rdoReportDesinationWithExcelToScreen.UseVisualStyleBackColor = True
        '
        'grpIncludeMidCertifications
        '
        Me.grpIncludeMidCertifications.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpIncludeMidCertifications.Controls.Add(Me.rdoIncludeAllMidcertifications)
        Me.grpIncludeMidCertifications.Controls.Add(Me.rdoIncludeCompletedMidCertifications)
        Me.grpIncludeMidCertifications.Controls.Add(Me.rdoIncludeMissedMidCertifications)
        Me.grpIncludeMidCertifications.Controls.Add(Me.rdoIncludeDueMidCertifications)
        Me.grpIncludeMidCertifications.Location = New System.Drawing.Point(3, 882)
        Me.grpIncludeMidCertifications.Name = "grpIncludeMidCertifications"
        Me.grpIncludeMidCertifications.Size = New System.Drawing.Size(477, 74)
        Me.grpIncludeMidCertifications.TabIndex = 14
        Me.grpIncludeMidCertifications.TabStop = False
        Me.grpIncludeMidCertifications.Tag = "grpIncludeMidCertifications"
        Me.grpIncludeMidCertifications.Text = "Include"
        '
        'rdoIncludeAllMidcertifications
        '
        Me.rdoIncludeAllMidcertifications.AutoSize = True
        Me.rdoIncludeAllMidcertifications.Location = New System.Drawing.Point(258, 46)
        Me.rdoIncludeAllMidcertifications.Name = "rdoIncludeAllMidcertifications"
        Me.rdoIncludeAllMidcertifications.Size = New System.Drawing.Size(118, 17)
        Me.rdoIncludeAllMidcertifications.TabIndex = 3
        Me.rdoIncludeAllMidcertifications.TabStop = True
        Me.rdoIncludeAllMidcertifications.Tag = "rdoIncludeAllMidcertifications"
        Me.rdoIncludeAllMidcertifications.Text = "All Mid-certifications"
        Me.rdoIncludeAllMidcertifications.UseVisualStyleBackColor = True
        '
        'rdoIncludeCompletedMidCertifications
        '
        Me.rdoIncludeCompletedMidCertifications.AutoSize = True
        Me.rdoIncludeCompletedMidCertifications.Location = New System.Drawing.Point(33, 46)
        Me.rdoIncludeCompletedMidCertifications.Name = "rdoIncludeCompletedMidCertifications"
        Me.rdoIncludeCompletedMidCertifications.Size = New System.Drawing.Size(157, 17)
        Me.rdoIncludeCompletedMidCertifications.TabIndex = 2
        Me.rdoIncludeCompletedMidCertifications.TabStop = True
        Me.rdoIncludeCompletedMidCertifications.Tag = "rdoIncludeCompletedMidCertifications"
        Me.rdoIncludeCompletedMidCertifications.Text = "Completed Mid-certifications"
        Me.rdoIncludeCompletedMidCertifications.UseVisualStyleBackColor = True
        '
        'rdoIncludeMissedMidCertifications
        '
        Me.rdoIncludeMissedMidCertifications.AutoSize = True
        Me.rdoIncludeMissedMidCertifications.Location = New System.Drawing.Point(258, 20)
        Me.rdoIncludeMissedMidCertifications.Name = "rdoIncludeMissedMidCertifications"
        Me.rdoIncludeMissedMidCertifications.Size = New System.Drawing.Size(140, 17)
        Me.rdoIncludeMissedMidCertifications.TabIndex = 1
        Me.rdoIncludeMissedMidCertifications.TabStop = True
        Me.rdoIncludeMissedMidCertifications.Tag = "rdoIncludeMissedMidCertifications"
        Me.rdoIncludeMissedMidCertifications.Text = "Missed Mid-certifications"
        Me.rdoIncludeMissedMidCertifications.UseVisualStyleBackColor = True
        '
        'rdoIncludeDueMidCertifications
        '
        Me.rdoIncludeDueMidCertifications.AutoSize = True
        Me.rdoIncludeDueMidCertifications.Location = New System.Drawing.Point(33, 20)
        Me.rdoIncludeDueMidCertifications.Name = "rdoIncludeDueMidCertifications"
        Me.rdoIncludeDueMidCertifications.Size = New System.Drawing.Size(127, 17)
        Me.rdoIncludeDueMidCertifications.TabIndex = 0
        Me.rdoIncludeDueMidCertifications.TabStop = True
        Me.rdoIncludeDueMidCertifications.Tag = "rdoIncludeDueMidCertification"
        Me.rdoIncludeDueMidCertifications.Text = "Due Mid-certifications"
        Me.rdoIncludeDueMidCertifications.UseVisualStyleBackColor = True
        '
        'grpMonthRange
        '
        Me.grpMonthRange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpMonthRange.Controls.Add(Me.tlpMonthRange)
        Me.grpMonthRange.Location = New System.Drawing.Point(3, 3)
        Me.grpMonthRange.Name = "grpMonthRange"
        Me.grpMonthRange.Size = New System.Drawing.Size(477, 49)
        Me.grpMonthRange.TabIndex = 0
        Me.grpMonthRange.TabStop = False
        Me.grpMonthRange.Tag = "grpMonthRange"
        Me.grpMonthRange.Text = "Date Range"
        '
        'tlpMonthRange
        '
        Me.tlpMonthRange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpMonthRange.ColumnCount = 6
        Me.tlpMonthRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpMonthRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMonthRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpMonthRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMonthRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpMonthRange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMonthRange.Controls.Add(Me.lblFromMonth, 1, 0)
        Me.tlpMonthRange.Controls.Add(Me.lblToMonth, 3, 0)
        Me.tlpMonthRange.Controls.Add(Me.cboFromMonth, 2, 0)
        Me.tlpMonthRange.Controls.Add(Me.cboToMonth, 4, 0)
        Me.tlpMonthRange.Location = New System.Drawing.Point(6, 14)
        Me.tlpMonthRange.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMonthRange.Name = "tlpMonthRange"
        Me.tlpMonthRange.RowCount = 1
        Me.tlpMonthRange.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMonthRange.Size = New System.Drawing.Size(465, 30)
        Me.tlpMonthRange.TabIndex = 2
        '
        'lblFromMonth
        '
        Me.lblFromMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFromMonth.Location = New System.Drawing.Point(53, 4)
        Me.lblFromMonth.Name = "lblFromMonth"
        Me.lblFromMonth.Size = New System.Drawing.Size(54, 21)
        Me.lblFromMonth.TabIndex = 0
        Me.lblFromMonth.Text = "From"
        Me.lblFromMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToMonth
        '
        Me.lblToMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToMonth.Location = New System.Drawing.Point(203, 4)
        Me.lblToMonth.Name = "lblToMonth"
        Me.lblToMonth.Size = New System.Drawing.Size(54, 21)
        Me.lblToMonth.TabIndex = 2
        Me.lblToMonth.Text = "To"
        Me.lblToMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFromMonth
        '
        Me.cboFromMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFromMonth.FormattingEnabled = True
        Me.cboFromMonth.Location = New System.Drawing.Point(113, 4)
        Me.cboFromMonth.MaxDropDownItems = 20
        Me.cboFromMonth.Name = "cboFromMonth"
        Me.cboFromMonth.Size = New System.Drawing.Size(84, 21)
        Me.cboFromMonth.TabIndex = 1
        Me.cboFromMonth.Tag = "cboFromMonth"
        '
        'cboToMonth
        '
        Me.cboToMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboToMonth.FormattingEnabled = True
        Me.cboToMonth.Location = New System.Drawing.Point(263, 4)
        Me.cboToMonth.MaxDropDownItems = 20
        Me.cboToMonth.Name = "cboToMonth"
        Me.cboToMonth.Size = New System.Drawing.Size(84, 21)
        Me.cboToMonth.TabIndex = 3
        Me.cboToMonth.Tag = "cboToMonth"
        '
        'grpWicCategoryRadioButtons
        '
        Me.grpWicCategoryRadioButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpWicCategoryRadioButtons.Controls.Add(Me.rdoWicCategoryChildren)
        Me.grpWicCategoryRadioButtons.Controls.Add(Me.rdoWicCategoryInfants)
        Me.grpWicCategoryRadioButtons.Controls.Add(Me.rdoWicCategoryPregnant)
        Me.grpWicCategoryRadioButtons.Controls.Add(Me.rdoWicCategoryNonBreastfeeding)
        Me.grpWicCategoryRadioButtons.Controls.Add(Me.rdoWicCategoryBreastfeeding)
        Me.grpWicCategoryRadioButtons.Controls.Add(Me.rdoWicCategoryWomen)
        Me.grpWicCategoryRadioButtons.Controls.Add(Me.WicCategoryRadioButtonSpacer)
        Me.grpWicCategoryRadioButtons.Location = New System.Drawing.Point(3, 772)
        Me.grpWicCategoryRadioButtons.Name = "grpWicCategoryRadioButtons"
        Me.grpWicCategoryRadioButtons.Size = New System.Drawing.Size(477, 49)
        Me.grpWicCategoryRadioButtons.TabIndex = 12
        Me.grpWicCategoryRadioButtons.TabStop = False
        Me.grpWicCategoryRadioButtons.Text = "WIC Category"
        '
        'rdoWicCategoryChildren
        '
        Me.rdoWicCategoryChildren.AutoSize = True
        Me.rdoWicCategoryChildren.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoWicCategoryChildren.Location = New System.Drawing.Point(462, 16)
        Me.rdoWicCategoryChildren.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoWicCategoryChildren.Name = "rdoWicCategoryChildren"
        Me.rdoWicCategoryChildren.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoWicCategoryChildren.Size = New System.Drawing.Size(73, 21)
        Me.rdoWicCategoryChildren.TabIndex = 7
        Me.rdoWicCategoryChildren.TabStop = True
        Me.rdoWicCategoryChildren.Tag = "rdoWicCategoryChildren"
        Me.rdoWicCategoryChildren.Text = "Children"
        '
        'rdoWicCategoryInfants
        '
        Me.rdoWicCategoryInfants.AutoSize = True
        Me.rdoWicCategoryInfants.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoWicCategoryInfants.Location = New System.Drawing.Point(395, 16)
        Me.rdoWicCategoryInfants.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoWicCategoryInfants.Name = "rdoWicCategoryInfants"
        Me.rdoWicCategoryInfants.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoWicCategoryInfants.Size = New System.Drawing.Size(67, 21)
        Me.rdoWicCategoryInfants.TabIndex = 6
        Me.rdoWicCategoryInfants.TabStop = True
        Me.rdoWicCategoryInfants.Tag = "rdoWicCategoryInfants"
        Me.rdoWicCategoryInfants.Text = "Infants"
        '
        'rdoWicCategoryPregnant
        '
        Me.rdoWicCategoryPregnant.AutoSize = True
        Me.rdoWicCategoryPregnant.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoWicCategoryPregnant.Location = New System.Drawing.Point(317, 16)
        Me.rdoWicCategoryPregnant.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoWicCategoryPregnant.Name = "rdoWicCategoryPregnant"
        Me.rdoWicCategoryPregnant.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoWicCategoryPregnant.Size = New System.Drawing.Size(78, 21)
        Me.rdoWicCategoryPregnant.TabIndex = 5
        Me.rdoWicCategoryPregnant.TabStop = True
        Me.rdoWicCategoryPregnant.Tag = "rdoWicCategoryPregnant"
        Me.rdoWicCategoryPregnant.Text = "Pregnant"
        '
        'rdoWicCategoryNonBreastfeeding
        '
        Me.rdoWicCategoryNonBreastfeeding.AutoSize = True
        Me.rdoWicCategoryNonBreastfeeding.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoWicCategoryNonBreastfeeding.Location = New System.Drawing.Point(195, 16)
        Me.rdoWicCategoryNonBreastfeeding.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoWicCategoryNonBreastfeeding.Name = "rdoWicCategoryNonBreastfeeding"
        Me.rdoWicCategoryNonBreastfeeding.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoWicCategoryNonBreastfeeding.Size = New System.Drawing.Size(122, 21)
        Me.rdoWicCategoryNonBreastfeeding.TabIndex = 4
        Me.rdoWicCategoryNonBreastfeeding.TabStop = True
        Me.rdoWicCategoryNonBreastfeeding.Tag = "rdoWicCategoryNonBreastfeeding"
        Me.rdoWicCategoryNonBreastfeeding.Text = "Non-breastfeeding"
        '
        'rdoWicCategoryBreastfeeding
        '
        Me.rdoWicCategoryBreastfeeding.AutoSize = True
        Me.rdoWicCategoryBreastfeeding.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoWicCategoryBreastfeeding.Location = New System.Drawing.Point(95, 16)
        Me.rdoWicCategoryBreastfeeding.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoWicCategoryBreastfeeding.Name = "rdoWicCategoryBreastfeeding"
        Me.rdoWicCategoryBreastfeeding.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoWicCategoryBreastfeeding.Size = New System.Drawing.Size(100, 21)
        Me.rdoWicCategoryBreastfeeding.TabIndex = 3
        Me.rdoWicCategoryBreastfeeding.TabStop = True
        Me.rdoWicCategoryBreastfeeding.Tag = "rdoWicCategoryBreastfeeding"
        Me.rdoWicCategoryBreastfeeding.Text = "Breastfeeding"
        '
        'rdoWicCategoryWomen
        '
        Me.rdoWicCategoryWomen.AutoSize = True
        Me.rdoWicCategoryWomen.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoWicCategoryWomen.Location = New System.Drawing.Point(23, 16)
        Me.rdoWicCategoryWomen.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoWicCategoryWomen.Name = "rdoWicCategoryWomen"
        Me.rdoWicCategoryWomen.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoWicCategoryWomen.Size = New System.Drawing.Size(72, 21)
        Me.rdoWicCategoryWomen.TabIndex = 2
        Me.rdoWicCategoryWomen.TabStop = True
        Me.rdoWicCategoryWomen.Tag = "rdoWicCategoryWomen"
        Me.rdoWicCategoryWomen.Text = "Women"
        '
        'WicCategoryRadioButtonSpacer
        '
        Me.WicCategoryRadioButtonSpacer.Dock = System.Windows.Forms.DockStyle.Left
        Me.WicCategoryRadioButtonSpacer.Location = New System.Drawing.Point(3, 16)
        Me.WicCategoryRadioButtonSpacer.Name = "WicCategoryRadioButtonSpacer"
        Me.WicCategoryRadioButtonSpacer.Size = New System.Drawing.Size(20, 30)
        Me.WicCategoryRadioButtonSpacer.TabIndex = 1
        Me.WicCategoryRadioButtonSpacer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpSelectionCriteria
        '
        Me.grpSelectionCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpSelectionCriteria.Controls.Add(Me.rdoSelectionCriteriaParticipating)
        Me.grpSelectionCriteria.Controls.Add(Me.rdoSelectionCriteriaEnrolled)
        Me.grpSelectionCriteria.Controls.Add(Me.rdoSelectionCriteriaParticipatingTo)
        Me.grpSelectionCriteria.Controls.Add(Me.rdoSelectionCriteriaEnrolledTo)
        Me.grpSelectionCriteria.Location = New System.Drawing.Point(3, 1017)
        Me.grpSelectionCriteria.Name = "grpSelectionCriteria"
        Me.grpSelectionCriteria.Size = New System.Drawing.Size(477, 69)
        Me.grpSelectionCriteria.TabIndex = 16
        Me.grpSelectionCriteria.TabStop = False
        Me.grpSelectionCriteria.Tag = "grpSelectionCriteria"
        Me.grpSelectionCriteria.Text = "Selection Criteria"
        '
        'rdoSelectionCriteriaParticipating
        '
        Me.rdoSelectionCriteriaParticipating.AutoSize = True
        Me.rdoSelectionCriteriaParticipating.Location = New System.Drawing.Point(258, 44)
        Me.rdoSelectionCriteriaParticipating.Name = "rdoSelectionCriteriaParticipating"
        Me.rdoSelectionCriteriaParticipating.Size = New System.Drawing.Size(198, 17)
        Me.rdoSelectionCriteriaParticipating.TabIndex = 3
        Me.rdoSelectionCriteriaParticipating.TabStop = True
        Me.rdoSelectionCriteriaParticipating.Tag = "rdoSelectionCriteriaParticipating"
        Me.rdoSelectionCriteriaParticipating.Text = "Participating 1 Month of Date Range"
        Me.rdoSelectionCriteriaParticipating.UseVisualStyleBackColor = True
        '
        'rdoSelectionCriteriaEnrolled
        '
        Me.rdoSelectionCriteriaEnrolled.AutoSize = True
        Me.rdoSelectionCriteriaEnrolled.Location = New System.Drawing.Point(33, 44)
        Me.rdoSelectionCriteriaEnrolled.Name = "rdoSelectionCriteriaEnrolled"
        Me.rdoSelectionCriteriaEnrolled.Size = New System.Drawing.Size(185, 17)
        Me.rdoSelectionCriteriaEnrolled.TabIndex = 2
        Me.rdoSelectionCriteriaEnrolled.TabStop = True
        Me.rdoSelectionCriteriaEnrolled.Tag = "rdoSelectionCriteriaEnrolled"
        Me.rdoSelectionCriteriaEnrolled.Text = "Valid Cert 1 Month of Date Range"
        Me.rdoSelectionCriteriaEnrolled.UseVisualStyleBackColor = True
        '
        'rdoSelectionCriteriaParticipatingTo
        '
        Me.rdoSelectionCriteriaParticipatingTo.AutoSize = True
        Me.rdoSelectionCriteriaParticipatingTo.Location = New System.Drawing.Point(258, 20)
        Me.rdoSelectionCriteriaParticipatingTo.Name = "rdoSelectionCriteriaParticipatingTo"
        Me.rdoSelectionCriteriaParticipatingTo.Size = New System.Drawing.Size(83, 17)
        Me.rdoSelectionCriteriaParticipatingTo.TabIndex = 1
        Me.rdoSelectionCriteriaParticipatingTo.TabStop = True
        Me.rdoSelectionCriteriaParticipatingTo.Tag = "rdoSelectionCriteriaParticipatingTo"
        Me.rdoSelectionCriteriaParticipatingTo.Text = "Participating"
        Me.rdoSelectionCriteriaParticipatingTo.UseVisualStyleBackColor = True
        '
        'rdoSelectionCriteriaEnrolledTo
        '
        Me.rdoSelectionCriteriaEnrolledTo.AutoSize = True
        Me.rdoSelectionCriteriaEnrolledTo.Location = New System.Drawing.Point(33, 20)
        Me.rdoSelectionCriteriaEnrolledTo.Name = "rdoSelectionCriteriaEnrolledTo"
        Me.rdoSelectionCriteriaEnrolledTo.Size = New System.Drawing.Size(63, 17)
        Me.rdoSelectionCriteriaEnrolledTo.TabIndex = 0
        Me.rdoSelectionCriteriaEnrolledTo.TabStop = True
        Me.rdoSelectionCriteriaEnrolledTo.Tag = "rdoSelectionCriteriaEnrolledTo"
        Me.rdoSelectionCriteriaEnrolledTo.Text = "Enrolled"
        Me.rdoSelectionCriteriaEnrolledTo.UseVisualStyleBackColor = True
        '
        'grpSummaryDetail
        '
        Me.grpSummaryDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpSummaryDetail.Controls.Add(Me.rdoSummaryDetailIsDetail)
        Me.grpSummaryDetail.Controls.Add(Me.rdoSummaryDetailIsSummary)
        Me.grpSummaryDetail.Controls.Add(Me.SummaryDetailSpacer)
        Me.grpSummaryDetail.Location = New System.Drawing.Point(3, 143)
        Me.grpSummaryDetail.Name = "grpSummaryDetail"
        Me.grpSummaryDetail.Size = New System.Drawing.Size(477, 49)
        Me.grpSummaryDetail.TabIndex = 3
        Me.grpSummaryDetail.TabStop = False
        Me.grpSummaryDetail.Tag = "grpSummaryDetail"
        Me.grpSummaryDetail.Text = "Report Type"
        '
        'rdoSummaryDetailIsDetail
        '
        Me.rdoSummaryDetailIsDetail.AutoSize = True
        Me.rdoSummaryDetailIsDetail.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoSummaryDetailIsDetail.Location = New System.Drawing.Point(101, 16)
        Me.rdoSummaryDetailIsDetail.MaximumSize = New System.Drawing.Size(125, 21)
        Me.rdoSummaryDetailIsDetail.Name = "rdoSummaryDetailIsDetail"
        Me.rdoSummaryDetailIsDetail.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoSummaryDetailIsDetail.Size = New System.Drawing.Size(62, 21)
        Me.rdoSummaryDetailIsDetail.TabIndex = 2
        Me.rdoSummaryDetailIsDetail.TabStop = True
        Me.rdoSummaryDetailIsDetail.Tag = "rdoSummaryDetailIsDetail"
        Me.rdoSummaryDetailIsDetail.Text = "Detail"
        '
        'rdoSummaryDetailIsSummary
        '
        Me.rdoSummaryDetailIsSummary.AutoSize = True
        Me.rdoSummaryDetailIsSummary.Dock = System.Windows.Forms.DockStyle.Left
        Me.rdoSummaryDetailIsSummary.Location = New System.Drawing.Point(23, 16)
        Me.rdoSummaryDetailIsSummary.MaximumSize = New System.Drawing.Size(85, 21)
        Me.rdoSummaryDetailIsSummary.Name = "rdoSummaryDetailIsSummary"
        Me.rdoSummaryDetailIsSummary.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rdoSummaryDetailIsSummary.Size = New System.Drawing.Size(78, 21)
        Me.rdoSummaryDetailIsSummary.TabIndex = 1
        Me.rdoSummaryDetailIsSummary.TabStop = True
        Me.rdoSummaryDetailIsSummary.Tag = "rdoSummaryDetailIsSummary"
        Me.rdoSummaryDetailIsSummary.Text = "Summary"
        '
        'SummaryDetailSpacer
        '
        Me.SummaryDetailSpacer.Dock = System.Windows.Forms.DockStyle.Left
        Me.SummaryDetailSpacer.Location = New System.Drawing.Point(3, 16)
        Me.SummaryDetailSpacer.Name = "SummaryDetailSpacer"
        Me.SummaryDetailSpacer.Size = New System.Drawing.Size(20, 30)
        Me.SummaryDetailSpacer.TabIndex = 0
        Me.SummaryDetailSpacer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanelControl1
        '
        Me.TableLayoutPanelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanelControl1.ColumnCount = 2
        Me.TableLayoutPanelControl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanelControl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelControl1.Controls.Add(Me.ListBoxControl1, 1, 0)
        Me.TableLayoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelControl1.Name = "TableLayoutPanelControl1"
        Me.TableLayoutPanelControl1.RowCount = 1
        Me.TableLayoutPanelControl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelControl1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanelControl1.TabIndex = 0
        '
        'ListBoxControl1
        '
        Me.ListBoxControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListBoxControl1.Location = New System.Drawing.Point(52, 3)
        Me.ListBoxControl1.Name = "ListBoxControl1"
        Me.ListBoxControl1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBoxControl1.Size = New System.Drawing.Size(145, 94)
        Me.ListBoxControl1.TabIndex = 0
        Me.ListBoxControl1.Tag = "lstClinic"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Location = New System.Drawing.Point(3, 5)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(43, 110)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Clinic(s)"
        Me.LabelControl1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanelControl2
        '
        Me.TableLayoutPanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanelControl2.ColumnCount = 2
        Me.TableLayoutPanelControl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanelControl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelControl2.Controls.Add(Me.ListBoxControl2, 1, 0)
        Me.TableLayoutPanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelControl2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanelControl2.Name = "TableLayoutPanelControl2"
        Me.TableLayoutPanelControl2.RowCount = 1
        Me.TableLayoutPanelControl2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelControl2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanelControl2.TabIndex = 0
        '
        'ListBoxControl2
        '
        Me.ListBoxControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListBoxControl2.Location = New System.Drawing.Point(52, 3)
        Me.ListBoxControl2.Name = "ListBoxControl2"
        Me.ListBoxControl2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBoxControl2.Size = New System.Drawing.Size(145, 94)
        Me.ListBoxControl2.TabIndex = 0
        Me.ListBoxControl2.Tag = "lstClinic"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Location = New System.Drawing.Point(3, 5)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(43, 110)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Clinic(s)"
        Me.LabelControl2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CtlReportInputBase
        '
        Me.Controls.Add(Me.tlpLayout)
        Me.Name = "CtlReportInputBase"
        Me.Size = New System.Drawing.Size(483, 1280)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpWicCategory.ResumeLayout(False)
        Me.tlpClinicDropDown.ResumeLayout(False)
        Me.tlpAgencyDropDown.ResumeLayout(False)
        Me.grpReportBy.ResumeLayout(False)
        Me.grpReportBy.PerformLayout()
        Me.tlpGranteeDropDown.ResumeLayout(False)
        Me.tlpClinicListBox.ResumeLayout(False)
        Me.grpReportDestinationWithoutExcel.ResumeLayout(False)
        Me.grpReportDestinationWithoutExcel.PerformLayout()
        Me.tlpMonthYear.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateRange.ResumeLayout(False)
        Me.tlpApplicationDateRange.ResumeLayout(False)
        Me.tlpApplicationDateRange.PerformLayout()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportType.ResumeLayout(False)
        Me.grpReportType.PerformLayout()
        Me.tlpFoodCenterListBox.ResumeLayout(False)
        Me.grpParticipationSelection1.ResumeLayout(False)
        Me.grpParticipationSelection1.PerformLayout()
        Me.grpGenericRadioButtons.ResumeLayout(False)
        Me.flpGenericRadioButtons.ResumeLayout(False)
        Me.flpGenericRadioButtons.PerformLayout()
        Me.grpReportDestinationWithExcel.ResumeLayout(False)
        Me.grpReportDestinationWithExcel.PerformLayout()
        Me.grpIncludeMidCertifications.ResumeLayout(False)
        Me.grpIncludeMidCertifications.PerformLayout()
        Me.grpMonthRange.ResumeLayout(False)
        Me.tlpMonthRange.ResumeLayout(False)
        Me.grpWicCategoryRadioButtons.ResumeLayout(False)
        Me.grpWicCategoryRadioButtons.PerformLayout()
        Me.grpSelectionCriteria.ResumeLayout(False)
        Me.grpSelectionCriteria.PerformLayout()
        Me.grpSummaryDetail.ResumeLayout(False)
        Me.grpSummaryDetail.PerformLayout()
        Me.TableLayoutPanelControl1.ResumeLayout(False)
        Me.TableLayoutPanelControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
