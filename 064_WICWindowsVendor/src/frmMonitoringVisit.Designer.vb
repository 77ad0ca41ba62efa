<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonitoringVisit
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpAreasForMonitoringTraining As System.Windows.Forms.GroupBox
    Friend WithEvents chkPhysicallyOnsite As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecommendComplianceBuy As System.Windows.Forms.CheckBox
    Friend WithEvents lstDenialReasons As System.Windows.Forms.ListBox
    Friend WithEvents lblReasonsForVisit As System.Windows.Forms.Label
    Friend WithEvents lblDateOfVisit As System.Windows.Forms.Label
    Friend WithEvents grpComments As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As WIC.Windows.Common.TextBoxControl
    Friend WithEvents grpRepresentativesInterviewed As System.Windows.Forms.GroupBox
    Friend WithEvents cboVisitingStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents lblVisitingStaffMember As System.Windows.Forms.Label
    Friend WithEvents uccDateOfVisit As WIC.Windows.Common.CalendarControl
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents dgAreasForMonitoringTraining As System.Windows.Forms.DataGridView
    Friend WithEvents dgRepresentativesInterviewed As WIC.Windows.Common.DataGrid
    Friend WithEvents chkAssignHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents cboHighRiskReasons As System.Windows.Forms.ComboBox
    Friend WithEvents lstDenialReasonsReadonly As System.Windows.Forms.ListBox

    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim appearance1 As Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        appearance1 = New Infragistics.Win.Appearance
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonitoringVisit))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpAreasForMonitoringTraining = New System.Windows.Forms.GroupBox
        Me.dgAreasForMonitoringTraining = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OK = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.AbuseNoted = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TechAsstGiven = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.NotAudited = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CommentsBelow = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ViolationFound = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.SanctionPoints = New WIC.Windows.Common.DataGridViewNumericUpDown
        Me.Active = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ViolationTypeID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SortValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chkPhysicallyOnsite = New System.Windows.Forms.CheckBox
        Me.chkRecommendComplianceBuy = New System.Windows.Forms.CheckBox
        Me.lstDenialReasons = New System.Windows.Forms.ListBox
        Me.lblReasonsForVisit = New System.Windows.Forms.Label
        Me.cboVisitingStaffMember = New System.Windows.Forms.ComboBox
        Me.lblVisitingStaffMember = New System.Windows.Forms.Label
        Me.lblDateOfVisit = New System.Windows.Forms.Label
        Me.grpComments = New System.Windows.Forms.GroupBox
        Me.txtComments = New WIC.Windows.Common.TextBoxControl
        Me.grpRepresentativesInterviewed = New System.Windows.Forms.GroupBox
        Me.dgRepresentativesInterviewed = New WIC.Windows.Common.DataGrid
        Me.uccDateOfVisit = New WIC.Windows.Common.CalendarControl
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chkAssignHighRisk = New System.Windows.Forms.CheckBox
        Me.cboHighRiskReasons = New System.Windows.Forms.ComboBox
        Me.lstDenialReasonsReadonly = New System.Windows.Forms.ListBox
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.chkSendLetter = New System.Windows.Forms.CheckBox
        Me.grpAreasForMonitoringTraining.SuspendLayout()
        CType(Me.dgAreasForMonitoringTraining, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpComments.SuspendLayout()
        Me.grpRepresentativesInterviewed.SuspendLayout()
        CType(Me.dgRepresentativesInterviewed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateOfVisit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpLayout.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(809, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Tag = "Cancel"
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(729, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Tag = "OK"
        Me.btnOK.Text = "OK"
        '
        'grpAreasForMonitoringTraining
        '
        Me.grpAreasForMonitoringTraining.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAreasForMonitoringTraining.Controls.Add(Me.dgAreasForMonitoringTraining)
        Me.grpAreasForMonitoringTraining.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAreasForMonitoringTraining.Location = New System.Drawing.Point(3, 123)
        Me.grpAreasForMonitoringTraining.Name = "grpAreasForMonitoringTraining"
        Me.grpAreasForMonitoringTraining.Size = New System.Drawing.Size(880, 245)
        Me.grpAreasForMonitoringTraining.TabIndex = 1
        Me.grpAreasForMonitoringTraining.TabStop = False
        Me.grpAreasForMonitoringTraining.Text = "Monitoring Areas"
        '
        'dgAreasForMonitoringTraining
        '
        Me.dgAreasForMonitoringTraining.AllowUserToAddRows = False
        Me.dgAreasForMonitoringTraining.AllowUserToDeleteRows = False
        Me.dgAreasForMonitoringTraining.AllowUserToResizeRows = False
        Me.dgAreasForMonitoringTraining.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAreasForMonitoringTraining.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAreasForMonitoringTraining.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Description, Me.OK, Me.AbuseNoted, Me.TechAsstGiven, Me.NotAudited, Me.CommentsBelow, Me.ViolationFound, Me.SanctionPoints, Me.Active, Me.ViolationTypeID, Me.DescriptionCode, Me.SortValue})
        Me.dgAreasForMonitoringTraining.Location = New System.Drawing.Point(7, 16)
        Me.dgAreasForMonitoringTraining.Name = "dgAreasForMonitoringTraining"
        Me.dgAreasForMonitoringTraining.RowHeadersVisible = False
        Me.dgAreasForMonitoringTraining.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgAreasForMonitoringTraining.Size = New System.Drawing.Size(866, 223)
        Me.dgAreasForMonitoringTraining.StandardTab = True
        Me.dgAreasForMonitoringTraining.TabIndex = 1
        Me.dgAreasForMonitoringTraining.Tag = "AreasForMonitoring"
        '
        'ID
        '
        Me.ID.DataPropertyName = "MonitoringVisitId"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'Description
        '
        Me.Description.DataPropertyName = "Description"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Description.DefaultCellStyle = DataGridViewCellStyle1
        Me.Description.HeaderText = "Description"
        Me.Description.MinimumWidth = 100
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 236
        '
        'OK
        '
        Me.OK.DataPropertyName = "IsResultsOk"
        Me.OK.HeaderText = "OK"
        Me.OK.Name = "OK"
        Me.OK.Width = 50
        '
        'AbuseNoted
        '
        Me.AbuseNoted.DataPropertyName = "IsAbuseNoted"
        Me.AbuseNoted.HeaderText = "Abuse Noted"
        Me.AbuseNoted.MinimumWidth = 80
        Me.AbuseNoted.Name = "AbuseNoted"
        Me.AbuseNoted.Width = 80
        '
        'TechAsstGiven
        '
        Me.TechAsstGiven.DataPropertyName = "IsTechinicalAssistanceGiven"
        Me.TechAsstGiven.HeaderText = "Tech. Asst. Given"
        Me.TechAsstGiven.MinimumWidth = 80
        Me.TechAsstGiven.Name = "TechAsstGiven"
        '
        'NotAudited
        '
        Me.NotAudited.DataPropertyName = "IsNotAudited"
        Me.NotAudited.HeaderText = "Not Audited"
        Me.NotAudited.MinimumWidth = 80
        Me.NotAudited.Name = "NotAudited"
        Me.NotAudited.Width = 80
        '
        'CommentsBelow
        '
        Me.CommentsBelow.DataPropertyName = "IsCommentsGiven"
        Me.CommentsBelow.HeaderText = "Comments Below"
        Me.CommentsBelow.MinimumWidth = 80
        Me.CommentsBelow.Name = "CommentsBelow"
        '
        'ViolationFound
        '
        Me.ViolationFound.DataPropertyName = "ViolationFound"
        Me.ViolationFound.HeaderText = "Violation Found"
        Me.ViolationFound.MinimumWidth = 80
        Me.ViolationFound.Name = "ViolationFound"
        '
        'SanctionPoints
        '
        Me.SanctionPoints.DataPropertyName = "SanctionPoints"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SanctionPoints.DefaultCellStyle = DataGridViewCellStyle2
        Me.SanctionPoints.HeaderText = "Sanction Points"
        Me.SanctionPoints.MinimumWidth = 80
        Me.SanctionPoints.Name = "SanctionPoints"
        Me.SanctionPoints.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SanctionPoints.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Active
        '
        Me.Active.DataPropertyName = "IsActive"
        Me.Active.HeaderText = "Active"
        Me.Active.Name = "Active"
        Me.Active.Width = 50
        '
        'ViolationTypeID
        '
        Me.ViolationTypeID.DataPropertyName = "ViolationTypeID"
        Me.ViolationTypeID.HeaderText = "ViolationTypeID"
        Me.ViolationTypeID.Name = "ViolationTypeID"
        Me.ViolationTypeID.Width = 60
        '
        'DescriptionCode
        '
        Me.DescriptionCode.DataPropertyName = "DescriptionCode"
        Me.DescriptionCode.HeaderText = "DescriptionCode"
        Me.DescriptionCode.Name = "DescriptionCode"
        '
        'SortValue
        '
        Me.SortValue.DataPropertyName = "SortValue"
        Me.SortValue.HeaderText = "SortValue"
        Me.SortValue.Name = "SortValue"
        Me.SortValue.ReadOnly = True
        '
        'chkPhysicallyOnsite
        '
        Me.chkPhysicallyOnsite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPhysicallyOnsite.Location = New System.Drawing.Point(440, 67)
        Me.chkPhysicallyOnsite.Name = "chkPhysicallyOnsite"
        Me.chkPhysicallyOnsite.Size = New System.Drawing.Size(116, 24)
        Me.chkPhysicallyOnsite.TabIndex = 5
        Me.chkPhysicallyOnsite.Tag = "PhysicallyOnsite"
        Me.chkPhysicallyOnsite.Text = "Physically On-site"
        '
        'chkRecommendComplianceBuy
        '
        Me.chkRecommendComplianceBuy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRecommendComplianceBuy.Location = New System.Drawing.Point(129, 67)
        Me.chkRecommendComplianceBuy.Name = "chkRecommendComplianceBuy"
        Me.chkRecommendComplianceBuy.Size = New System.Drawing.Size(241, 24)
        Me.chkRecommendComplianceBuy.TabIndex = 4
        Me.chkRecommendComplianceBuy.Tag = "RecommendComplianceBuy"
        Me.chkRecommendComplianceBuy.Text = "Recommend Compliance Investigation"
        '
        'lstDenialReasons
        '
        Me.lstDenialReasons.Location = New System.Drawing.Point(440, 8)
        Me.lstDenialReasons.Name = "lstDenialReasons"
        Me.lstDenialReasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstDenialReasons.Size = New System.Drawing.Size(440, 56)
        Me.lstDenialReasons.TabIndex = 2
        Me.lstDenialReasons.Tag = "Reason(s)ForVisit"
        '
        'lblReasonsForVisit
        '
        Me.lblReasonsForVisit.Location = New System.Drawing.Point(336, 7)
        Me.lblReasonsForVisit.Name = "lblReasonsForVisit"
        Me.lblReasonsForVisit.Size = New System.Drawing.Size(100, 23)
        Me.lblReasonsForVisit.TabIndex = 0
        Me.lblReasonsForVisit.Text = "Reason(s) for Visit"
        Me.lblReasonsForVisit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboVisitingStaffMember
        '
        Me.cboVisitingStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVisitingStaffMember.Location = New System.Drawing.Point(129, 37)
        Me.cboVisitingStaffMember.Name = "cboVisitingStaffMember"
        Me.cboVisitingStaffMember.Size = New System.Drawing.Size(208, 21)
        Me.cboVisitingStaffMember.TabIndex = 3
        Me.cboVisitingStaffMember.Tag = "VisitingStaffMember"
        '
        'lblVisitingStaffMember
        '
        Me.lblVisitingStaffMember.Location = New System.Drawing.Point(12, 35)
        Me.lblVisitingStaffMember.Name = "lblVisitingStaffMember"
        Me.lblVisitingStaffMember.Size = New System.Drawing.Size(113, 23)
        Me.lblVisitingStaffMember.TabIndex = 0
        Me.lblVisitingStaffMember.Text = "Monitoring Resource"
        Me.lblVisitingStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfVisit
        '
        Me.lblDateOfVisit.Location = New System.Drawing.Point(8, 7)
        Me.lblDateOfVisit.Name = "lblDateOfVisit"
        Me.lblDateOfVisit.Size = New System.Drawing.Size(117, 23)
        Me.lblDateOfVisit.TabIndex = 0
        Me.lblDateOfVisit.Text = "Date of Visit"
        Me.lblDateOfVisit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpComments
        '
        Me.grpComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpComments.Controls.Add(Me.txtComments)
        Me.grpComments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpComments.Location = New System.Drawing.Point(3, 499)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Size = New System.Drawing.Size(880, 119)
        Me.grpComments.TabIndex = 3
        Me.grpComments.TabStop = False
        Me.grpComments.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComments.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments.Location = New System.Drawing.Point(7, 14)
        Me.txtComments.MaxLength = 4000
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(866, 99)
        Me.txtComments.TabIndex = 10
        Me.txtComments.Tag = "Comments"
        Me.txtComments.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtComments.WordWrap = True
        '
        'grpRepresentativesInterviewed
        '
        Me.grpRepresentativesInterviewed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRepresentativesInterviewed.Controls.Add(Me.dgRepresentativesInterviewed)
        Me.grpRepresentativesInterviewed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRepresentativesInterviewed.Location = New System.Drawing.Point(3, 374)
        Me.grpRepresentativesInterviewed.Name = "grpRepresentativesInterviewed"
        Me.grpRepresentativesInterviewed.Size = New System.Drawing.Size(880, 119)
        Me.grpRepresentativesInterviewed.TabIndex = 2
        Me.grpRepresentativesInterviewed.TabStop = False
        Me.grpRepresentativesInterviewed.Text = "Representatives Interviewed"
        '
        'dgRepresentativesInterviewed
        '
        Me.dgRepresentativesInterviewed.AllowNavigation = False
        Me.dgRepresentativesInterviewed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRepresentativesInterviewed.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgRepresentativesInterviewed.CaptionVisible = False
        Me.dgRepresentativesInterviewed.DataMember = ""
        Me.dgRepresentativesInterviewed.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgRepresentativesInterviewed.Location = New System.Drawing.Point(7, 16)
        Me.dgRepresentativesInterviewed.Mode = WIC.Windows.Common.SelectionMode.Block
        Me.dgRepresentativesInterviewed.Name = "dgRepresentativesInterviewed"
        Me.dgRepresentativesInterviewed.RowHeadersVisible = False
        Me.dgRepresentativesInterviewed.Size = New System.Drawing.Size(866, 97)
        Me.dgRepresentativesInterviewed.TabIndex = 21
        Me.dgRepresentativesInterviewed.Tag = "RepresentativesInterviewed"
        '
        'uccDateOfVisit
        '
        appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccDateOfVisit.Appearance = appearance1
        Me.uccDateOfVisit.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfVisit.DateButtons.Add(DateButton3)
        Me.uccDateOfVisit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateOfVisit.Location = New System.Drawing.Point(129, 7)
        Me.uccDateOfVisit.MonthScrollChange = 1
        Me.uccDateOfVisit.Name = "uccDateOfVisit"
        Me.uccDateOfVisit.NonAutoSizeHeight = 23
        Me.uccDateOfVisit.NullDateLabel = ""
        Me.uccDateOfVisit.Size = New System.Drawing.Size(96, 21)
        Me.uccDateOfVisit.TabIndex = 1
        Me.uccDateOfVisit.Tag = "Date of Visit"
        Me.uccDateOfVisit.Value = resources.GetObject("uccDateOfVisit.Value")
        Me.uccDateOfVisit.YearScrollChange = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(649, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Tag = "Close"
        Me.btnClose.Text = "Close"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(569, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Tag = "Print"
        Me.btnPrint.Text = "&Print"
        '
        'chkAssignHighRisk
        '
        Me.chkAssignHighRisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAssignHighRisk.Location = New System.Drawing.Point(129, 91)
        Me.chkAssignHighRisk.Name = "chkAssignHighRisk"
        Me.chkAssignHighRisk.Size = New System.Drawing.Size(100, 24)
        Me.chkAssignHighRisk.TabIndex = 6
        Me.chkAssignHighRisk.Tag = "AssignHighRisk"
        Me.chkAssignHighRisk.Text = "Assign High Risk"
        '
        'cboHighRiskReasons
        '
        Me.cboHighRiskReasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHighRiskReasons.Items.AddRange(New Object() {"Need risks from CO-19", "Large WIC to Total Sales ratio"})
        Me.cboHighRiskReasons.Location = New System.Drawing.Point(233, 92)
        Me.cboHighRiskReasons.Name = "cboHighRiskReasons"
        Me.cboHighRiskReasons.Size = New System.Drawing.Size(331, 21)
        Me.cboHighRiskReasons.TabIndex = 7
        Me.cboHighRiskReasons.Tag = "High Risk"
        '
        'lstDenialReasonsReadonly
        '
        Me.lstDenialReasonsReadonly.Location = New System.Drawing.Point(440, 7)
        Me.lstDenialReasonsReadonly.Name = "lstDenialReasonsReadonly"
        Me.lstDenialReasonsReadonly.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstDenialReasonsReadonly.Size = New System.Drawing.Size(440, 56)
        Me.lstDenialReasonsReadonly.TabIndex = 12
        Me.lstDenialReasonsReadonly.Tag = "Reason(s)ForVisitREADONLY"
        Me.lstDenialReasonsReadonly.Visible = False
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.grpRepresentativesInterviewed, 0, 2)
        Me.tlpLayout.Controls.Add(Me.grpComments, 0, 3)
        Me.tlpLayout.Controls.Add(Me.grpAreasForMonitoringTraining, 0, 1)
        Me.tlpLayout.Controls.Add(Me.pnlTop, 0, 0)
        Me.tlpLayout.Controls.Add(Me.pnlBottom, 0, 4)
        Me.tlpLayout.Location = New System.Drawing.Point(2, 2)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 5
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(886, 652)
        Me.tlpLayout.TabIndex = 35
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.Controls.Add(Me.cboHighRiskReasons)
        Me.pnlTop.Controls.Add(Me.lblDateOfVisit)
        Me.pnlTop.Controls.Add(Me.lblReasonsForVisit)
        Me.pnlTop.Controls.Add(Me.lstDenialReasonsReadonly)
        Me.pnlTop.Controls.Add(Me.chkAssignHighRisk)
        Me.pnlTop.Controls.Add(Me.chkPhysicallyOnsite)
        Me.pnlTop.Controls.Add(Me.chkRecommendComplianceBuy)
        Me.pnlTop.Controls.Add(Me.lstDenialReasons)
        Me.pnlTop.Controls.Add(Me.lblVisitingStaffMember)
        Me.pnlTop.Controls.Add(Me.uccDateOfVisit)
        Me.pnlTop.Controls.Add(Me.cboVisitingStaffMember)
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(886, 120)
        Me.pnlTop.TabIndex = 0
        '
        'pnlBottom
        '
        Me.pnlBottom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.Controls.Add(Me.chkSendLetter)
        Me.pnlBottom.Controls.Add(Me.btnClose)
        Me.pnlBottom.Controls.Add(Me.btnPrint)
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Location = New System.Drawing.Point(0, 621)
        Me.pnlBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(886, 31)
        Me.pnlBottom.TabIndex = 4
        '
        'chkSendLetter
        '
        Me.chkSendLetter.AutoSize = True
        Me.chkSendLetter.Location = New System.Drawing.Point(461, 7)
        Me.chkSendLetter.Name = "chkSendLetter"
        Me.chkSendLetter.Size = New System.Drawing.Size(81, 17)
        Me.chkSendLetter.TabIndex = 0
        Me.chkSendLetter.Text = "Send Letter"
        Me.chkSendLetter.UseVisualStyleBackColor = True
        '
        'frmMonitoringVisit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(902, 673)
        Me.Controls.Add(Me.tlpLayout)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(910, 700)
        Me.Name = "frmMonitoringVisit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpAreasForMonitoringTraining.ResumeLayout(False)
        CType(Me.dgAreasForMonitoringTraining, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpComments.ResumeLayout(False)
        Me.grpComments.PerformLayout()
        Me.grpRepresentativesInterviewed.ResumeLayout(False)
        CType(Me.dgRepresentativesInterviewed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateOfVisit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpLayout.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkSendLetter As System.Windows.Forms.CheckBox
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AbuseNoted As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TechAsstGiven As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NotAudited As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CommentsBelow As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ViolationFound As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SanctionPoints As WIC.Windows.Common.DataGridViewNumericUpDown
    Friend WithEvents Active As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ViolationTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
