<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNonWicWomanList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuMainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemOutputs As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemTools As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miReports As System.Windows.Forms.MenuItem
    Friend WithEvents miChangePassword As System.Windows.Forms.MenuItem
    Friend WithEvents miSetDefaultPrinter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNonWicWomanList As System.Windows.Forms.MenuItem
    Friend WithEvents miAddNonWicWoman As System.Windows.Forms.MenuItem
    Friend WithEvents mnuActivities As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents ilToolbar As System.Windows.Forms.ImageList
    Friend WithEvents miEditNonWicWoman As System.Windows.Forms.MenuItem
    Friend WithEvents miDeleteNonWicWoman As System.Windows.Forms.MenuItem
    Friend WithEvents miIssueBreatfeedingItems As System.Windows.Forms.MenuItem
    Friend WithEvents miBreastpumpIssuanceHistory As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miOtherBreastpumpIssuanceHelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents miAbout As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSystemOutputs As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSystemTools As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents cmSystemTools As System.Windows.Forms.ContextMenu
    Friend WithEvents cmSystemOutputs As System.Windows.Forms.ContextMenu
    Friend WithEvents tlbNonWomanList As System.Windows.Forms.ToolBar
    Friend WithEvents umeNonWicId As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents grpNonWicId As System.Windows.Forms.GroupBox
    Friend WithEvents grpInfantDOB As System.Windows.Forms.GroupBox
    Friend WithEvents grpDemographics As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents uccInfantDOB As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtMiddleInitial As System.Windows.Forms.TextBox
    Friend WithEvents umeZipCode As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents radDemographics As System.Windows.Forms.RadioButton
    Friend WithEvents radNonWicId As System.Windows.Forms.RadioButton
    Friend WithEvents lvNonWicWomanList As System.Windows.Forms.ListView
    Friend WithEvents butSearch As System.Windows.Forms.Button
    Friend WithEvents grpSearchFields As System.Windows.Forms.GroupBox
    Friend WithEvents radInfantDOB As System.Windows.Forms.RadioButton
    Friend WithEvents miReportsSubMenu As System.Windows.Forms.MenuItem
    Friend WithEvents miChangePasswordSubMenu As System.Windows.Forms.MenuItem
    Friend WithEvents miSetDefaultPrintersSubMenu As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectClinicSubMenu As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectClinic As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSeparator As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbCreateNewNonWicMember As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbOpenNonWicWomanFolder As System.Windows.Forms.ToolBarButton
    Friend WithEvents hpNonWicWomanList As System.Windows.Forms.HelpProvider


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNonWicWomanList))
        Appearance1 = New Infragistics.Win.Appearance
        Appearance2 = New Infragistics.Win.Appearance
        Me.mnuMainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.miSystemOutputs = New System.Windows.Forms.MenuItem
        Me.miReports = New System.Windows.Forms.MenuItem
        Me.miSystemTools = New System.Windows.Forms.MenuItem
        Me.miChangePassword = New System.Windows.Forms.MenuItem
        Me.miSelectClinic = New System.Windows.Forms.MenuItem
        Me.miSetDefaultPrinter = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.mnuNonWicWomanList = New System.Windows.Forms.MenuItem
        Me.miAddNonWicWoman = New System.Windows.Forms.MenuItem
        Me.miEditNonWicWoman = New System.Windows.Forms.MenuItem
        Me.miDeleteNonWicWoman = New System.Windows.Forms.MenuItem
        Me.mnuActivities = New System.Windows.Forms.MenuItem
        Me.miIssueBreatfeedingItems = New System.Windows.Forms.MenuItem
        Me.miBreastpumpIssuanceHistory = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem
        Me.miOtherBreastpumpIssuanceHelpTopics = New System.Windows.Forms.MenuItem
        Me.miAbout = New System.Windows.Forms.MenuItem
        Me.tlbNonWomanList = New System.Windows.Forms.ToolBar
        Me.tbbSystemOutputs = New System.Windows.Forms.ToolBarButton
        Me.cmSystemOutputs = New System.Windows.Forms.ContextMenu
        Me.miReportsSubMenu = New System.Windows.Forms.MenuItem
        Me.tbbSystemTools = New System.Windows.Forms.ToolBarButton
        Me.cmSystemTools = New System.Windows.Forms.ContextMenu
        Me.miChangePasswordSubMenu = New System.Windows.Forms.MenuItem
        Me.miSelectClinicSubMenu = New System.Windows.Forms.MenuItem
        Me.miSetDefaultPrintersSubMenu = New System.Windows.Forms.MenuItem
        Me.tbbExit = New System.Windows.Forms.ToolBarButton
        Me.tbbSeparator = New System.Windows.Forms.ToolBarButton
        Me.tbbCreateNewNonWicMember = New System.Windows.Forms.ToolBarButton
        Me.tbbOpenNonWicWomanFolder = New System.Windows.Forms.ToolBarButton
        Me.ilToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.grpNonWicId = New System.Windows.Forms.GroupBox
        Me.umeNonWicId = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.grpSearchFields = New System.Windows.Forms.GroupBox
        Me.radInfantDOB = New System.Windows.Forms.RadioButton
        Me.radNonWicId = New System.Windows.Forms.RadioButton
        Me.radDemographics = New System.Windows.Forms.RadioButton
        Me.grpInfantDOB = New System.Windows.Forms.GroupBox
        Me.uccInfantDOB = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.grpDemographics = New System.Windows.Forms.GroupBox
        Me.umeZipCode = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMiddleInitial = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.butSearch = New System.Windows.Forms.Button
        Me.butClear = New System.Windows.Forms.Button
        Me.lvNonWicWomanList = New System.Windows.Forms.ListView
        Me.hpNonWicWomanList = New System.Windows.Forms.HelpProvider
        Me.grpNonWicId.SuspendLayout()
        Me.grpSearchFields.SuspendLayout()
        Me.grpInfantDOB.SuspendLayout()
        CType(Me.uccInfantDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDemographics.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMainMenu
        '
        Me.mnuMainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuNonWicWomanList, Me.mnuActivities, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miSystemOutputs, Me.miSystemTools, Me.miExit})
        Me.mnuFile.Text = "&File"
        '
        'miSystemOutputs
        '
        Me.miSystemOutputs.Index = 0
        Me.miSystemOutputs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miReports})
        Me.miSystemOutputs.Text = "System &Outputs"
        '
        'miReports
        '
        Me.miReports.Index = 0
        Me.miReports.Text = "&Reports"
        '
        'miSystemTools
        '
        Me.miSystemTools.Index = 1
        Me.miSystemTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miChangePassword, Me.miSelectClinic, Me.miSetDefaultPrinter})
        Me.miSystemTools.Text = "&System Tools"
        '
        'miChangePassword
        '
        Me.miChangePassword.Index = 0
        Me.miChangePassword.Text = "Change &Password"
        '
        'miSelectClinic
        '
        Me.miSelectClinic.Index = 1
        Me.miSelectClinic.Text = "Select &Clinic"
        '
        'miSetDefaultPrinter
        '
        Me.miSetDefaultPrinter.Index = 2
        Me.miSetDefaultPrinter.Text = "Select &Default Printers"
        '
        'miExit
        '
        Me.miExit.Index = 2
        Me.miExit.Text = "E&xit"
        '
        'mnuNonWicWomanList
        '
        Me.mnuNonWicWomanList.Index = 1
        Me.mnuNonWicWomanList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miAddNonWicWoman, Me.miEditNonWicWoman, Me.miDeleteNonWicWoman})
        Me.mnuNonWicWomanList.Text = "&WIC Outreach Loaner Program Participant List"
        '
        'miAddNonWicWoman
        '
        Me.miAddNonWicWoman.Index = 0
        Me.miAddNonWicWoman.Text = "&Add WIC Outreach Woman"
        '
        'miEditNonWicWoman
        '
        Me.miEditNonWicWoman.Enabled = False
        Me.miEditNonWicWoman.Index = 1
        Me.miEditNonWicWoman.Text = "&Edit WIC Outreach Woman"
        '
        'miDeleteNonWicWoman
        '
        Me.miDeleteNonWicWoman.Enabled = False
        Me.miDeleteNonWicWoman.Index = 2
        Me.miDeleteNonWicWoman.Text = "&Delete WIC Outreach Woman"
        '
        'mnuActivities
        '
        Me.mnuActivities.Index = 2
        Me.mnuActivities.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miIssueBreatfeedingItems, Me.miBreastpumpIssuanceHistory})
        Me.mnuActivities.Text = "&Activities"
        '
        'miIssueBreatfeedingItems
        '
        Me.miIssueBreatfeedingItems.Enabled = False
        Me.miIssueBreatfeedingItems.Index = 0
        Me.miIssueBreatfeedingItems.Text = "&Issue Breastfeeding Items"
        '
        'miBreastpumpIssuanceHistory
        '
        Me.miBreastpumpIssuanceHistory.Enabled = False
        Me.miBreastpumpIssuanceHistory.Index = 1
        Me.miBreastpumpIssuanceHistory.Text = "Breastpump Issuance &History"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miOtherBreastpumpIssuanceHelpTopics, Me.miAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miHelpOnScreen.Text = "Help on &Screen"
        '
        'miOtherBreastpumpIssuanceHelpTopics
        '
        Me.miOtherBreastpumpIssuanceHelpTopics.Index = 1
        Me.miOtherBreastpumpIssuanceHelpTopics.Text = "&Other Breastpump Issuance Help Topics"
        '
        'miAbout
        '
        Me.miAbout.Index = 2
        Me.miAbout.Text = "&About"
        '
        'tlbNonWomanList
        '
        Me.tlbNonWomanList.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlbNonWomanList.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbSystemOutputs, Me.tbbSystemTools, Me.tbbExit, Me.tbbSeparator, Me.tbbCreateNewNonWicMember, Me.tbbOpenNonWicWomanFolder})
        Me.tlbNonWomanList.DropDownArrows = True
        Me.tlbNonWomanList.ImageList = Me.ilToolbar
        Me.tlbNonWomanList.Location = New System.Drawing.Point(0, 0)
        Me.tlbNonWomanList.Name = "tlbNonWomanList"
        Me.tlbNonWomanList.ShowToolTips = True
        Me.tlbNonWomanList.Size = New System.Drawing.Size(882, 36)
        Me.tlbNonWomanList.TabIndex = 0
        '
        'tbbSystemOutputs
        '
        Me.tbbSystemOutputs.DropDownMenu = Me.cmSystemOutputs
        Me.tbbSystemOutputs.ImageIndex = 0
        Me.tbbSystemOutputs.Name = "tbbSystemOutputs"
        Me.tbbSystemOutputs.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbSystemOutputs.ToolTipText = "System Outputs"
        '
        'cmSystemOutputs
        '
        Me.cmSystemOutputs.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miReportsSubMenu})
        '
        'miReportsSubMenu
        '
        Me.miReportsSubMenu.Index = 0
        Me.miReportsSubMenu.Text = "&Reports"
        '
        'tbbSystemTools
        '
        Me.tbbSystemTools.DropDownMenu = Me.cmSystemTools
        Me.tbbSystemTools.ImageIndex = 1
        Me.tbbSystemTools.Name = "tbbSystemTools"
        Me.tbbSystemTools.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbSystemTools.ToolTipText = "System Tools"
        '
        'cmSystemTools
        '
        Me.cmSystemTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miChangePasswordSubMenu, Me.miSelectClinicSubMenu, Me.miSetDefaultPrintersSubMenu})
        '
        'miChangePasswordSubMenu
        '
        Me.miChangePasswordSubMenu.Index = 0
        Me.miChangePasswordSubMenu.Text = "Change &Password"
        '
        'miSelectClinicSubMenu
        '
        Me.miSelectClinicSubMenu.Index = 1
        Me.miSelectClinicSubMenu.Text = "Select &Clinic"
        '
        'miSetDefaultPrintersSubMenu
        '
        Me.miSetDefaultPrintersSubMenu.Index = 2
        Me.miSetDefaultPrintersSubMenu.Text = "Select &Default Printers"
        '
        'tbbExit
        '
        Me.tbbExit.ImageIndex = 2
        Me.tbbExit.Name = "tbbExit"
        Me.tbbExit.ToolTipText = "Exit Other Breastpump Issuance Application"
        '
        'tbbSeparator
        '
        Me.tbbSeparator.Name = "tbbSeparator"
        Me.tbbSeparator.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbCreateNewNonWicMember
        '
        Me.tbbCreateNewNonWicMember.ImageIndex = 3
        Me.tbbCreateNewNonWicMember.Name = "tbbCreateNewNonWicMember"
        Me.tbbCreateNewNonWicMember.ToolTipText = "Create New WIC Outreach Member"
        '
        'tbbOpenNonWicWomanFolder
        '
        Me.tbbOpenNonWicWomanFolder.Enabled = False
        Me.tbbOpenNonWicWomanFolder.ImageIndex = 4
        Me.tbbOpenNonWicWomanFolder.Name = "tbbOpenNonWicWomanFolder"
        Me.tbbOpenNonWicWomanFolder.ToolTipText = "Open WIC Outreach Member Folder"
        '
        'ilToolbar
        '
        Me.ilToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilToolbar.ImageSize = New System.Drawing.Size(24, 24)
        Me.ilToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'grpNonWicId
        '
        Me.grpNonWicId.Controls.Add(Me.umeNonWicId)
        Me.grpNonWicId.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNonWicId.Location = New System.Drawing.Point(16, 8)
        Me.grpNonWicId.Name = "grpNonWicId"
        Me.grpNonWicId.Size = New System.Drawing.Size(112, 56)
        Me.grpNonWicId.TabIndex = 1
        Me.grpNonWicId.TabStop = False
        '
        'umeNonWicId
        '
        Appearance14.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance14.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeNonWicId.Appearance = Appearance14
        Me.umeNonWicId.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeNonWicId.InputMask = "nnnnnnnn"
        Me.umeNonWicId.Location = New System.Drawing.Point(8, 24)
        Me.umeNonWicId.Name = "umeNonWicId"
        Me.umeNonWicId.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNonWicId.Size = New System.Drawing.Size(96, 20)
        Me.umeNonWicId.TabIndex = 2
        Me.umeNonWicId.Tag = "umeNonWicId"
        '
        'grpSearchFields
        '
        Me.grpSearchFields.Controls.Add(Me.radInfantDOB)
        Me.grpSearchFields.Controls.Add(Me.radNonWicId)
        Me.grpSearchFields.Controls.Add(Me.radDemographics)
        Me.grpSearchFields.Controls.Add(Me.grpInfantDOB)
        Me.grpSearchFields.Controls.Add(Me.grpNonWicId)
        Me.grpSearchFields.Controls.Add(Me.grpDemographics)
        Me.grpSearchFields.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSearchFields.Location = New System.Drawing.Point(8, 32)
        Me.grpSearchFields.Name = "grpSearchFields"
        Me.grpSearchFields.Size = New System.Drawing.Size(776, 152)
        Me.grpSearchFields.TabIndex = 2
        Me.grpSearchFields.TabStop = False
        '
        'radInfantDOB
        '
        Me.radInfantDOB.Location = New System.Drawing.Point(24, 87)
        Me.radInfantDOB.Name = "radInfantDOB"
        Me.radInfantDOB.Size = New System.Drawing.Size(80, 19)
        Me.radInfantDOB.TabIndex = 3
        Me.radInfantDOB.Text = "Infant DOB"
        '
        'radNonWicId
        '
        Me.radNonWicId.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radNonWicId.Location = New System.Drawing.Point(24, 8)
        Me.radNonWicId.Name = "radNonWicId"
        Me.radNonWicId.Size = New System.Drawing.Size(104, 16)
        Me.radNonWicId.TabIndex = 1
        Me.radNonWicId.Tag = "radNonWicId"
        Me.radNonWicId.Text = "WIC Outreach ID"
        '
        'radDemographics
        '
        Me.radDemographics.Checked = True
        Me.radDemographics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDemographics.Location = New System.Drawing.Point(160, 8)
        Me.radDemographics.Name = "radDemographics"
        Me.radDemographics.Size = New System.Drawing.Size(88, 16)
        Me.radDemographics.TabIndex = 5
        Me.radDemographics.TabStop = True
        Me.radDemographics.Tag = "radDemographics"
        Me.radDemographics.Text = "Demographics"
        '
        'grpInfantDOB
        '
        Me.grpInfantDOB.Controls.Add(Me.uccInfantDOB)
        Me.grpInfantDOB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpInfantDOB.Location = New System.Drawing.Point(16, 88)
        Me.grpInfantDOB.Name = "grpInfantDOB"
        Me.grpInfantDOB.Size = New System.Drawing.Size(112, 56)
        Me.grpInfantDOB.TabIndex = 5
        Me.grpInfantDOB.TabStop = False
        '
        'uccInfantDOB
        '
        Me.uccInfantDOB.BackColor = System.Drawing.SystemColors.Window
        Me.uccInfantDOB.DateButtons.Add(DateButton1)
        Me.uccInfantDOB.Location = New System.Drawing.Point(8, 24)
        Me.uccInfantDOB.Name = "uccInfantDOB"
        Me.uccInfantDOB.NonAutoSizeHeight = 64
        Me.uccInfantDOB.NullDateLabel = ""
        Me.uccInfantDOB.Size = New System.Drawing.Size(95, 21)
        Me.uccInfantDOB.TabIndex = 4
        Me.uccInfantDOB.Tag = "uccInfantDOB"
        Me.uccInfantDOB.Value = CType(resources.GetObject("uccInfantDOB.Value"), Object)
        '
        'grpDemographics
        '
        Me.grpDemographics.Controls.Add(Me.umeZipCode)
        Me.grpDemographics.Controls.Add(Me.cboState)
        Me.grpDemographics.Controls.Add(Me.Label7)
        Me.grpDemographics.Controls.Add(Me.txtCity)
        Me.grpDemographics.Controls.Add(Me.txtAddress)
        Me.grpDemographics.Controls.Add(Me.umeTelephone)
        Me.grpDemographics.Controls.Add(Me.Label6)
        Me.grpDemographics.Controls.Add(Me.lblCity)
        Me.grpDemographics.Controls.Add(Me.Label5)
        Me.grpDemographics.Controls.Add(Me.Label4)
        Me.grpDemographics.Controls.Add(Me.txtMiddleInitial)
        Me.grpDemographics.Controls.Add(Me.Label3)
        Me.grpDemographics.Controls.Add(Me.txtFirstName)
        Me.grpDemographics.Controls.Add(Me.txtLastName)
        Me.grpDemographics.Controls.Add(Me.Label2)
        Me.grpDemographics.Controls.Add(Me.Label1)
        Me.grpDemographics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDemographics.Location = New System.Drawing.Point(152, 8)
        Me.grpDemographics.Name = "grpDemographics"
        Me.grpDemographics.Size = New System.Drawing.Size(616, 136)
        Me.grpDemographics.TabIndex = 3
        Me.grpDemographics.TabStop = False
        Me.grpDemographics.Tag = "grpDemographics"
        '
        'umeZipCode
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeZipCode.Appearance = Appearance1
        Me.umeZipCode.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeZipCode.InputMask = "99999-9999"
        Me.umeZipCode.Location = New System.Drawing.Point(464, 104)
        Me.umeZipCode.Name = "umeZipCode"
        Me.umeZipCode.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZipCode.Size = New System.Drawing.Size(80, 20)
        Me.umeZipCode.TabIndex = 13
        Me.umeZipCode.Tag = "umeZipCode"
        Me.umeZipCode.Text = "--"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Location = New System.Drawing.Point(368, 104)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(48, 21)
        Me.cboState.TabIndex = 12
        Me.cboState.Tag = "cboState"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(440, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "ZIP"
        '
        'txtCity
        '
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.Location = New System.Drawing.Point(72, 103)
        Me.txtCity.MaxLength = 20
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(248, 20)
        Me.txtCity.TabIndex = 11
        Me.txtCity.Tag = "txtCity"
        '
        'txtAddress
        '
        Me.txtAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress.Location = New System.Drawing.Point(72, 79)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(472, 20)
        Me.txtAddress.TabIndex = 10
        Me.txtAddress.Tag = "txtAddress"
        '
        'umeTelephone
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeTelephone.Appearance = Appearance2
        Me.umeTelephone.BorderStyle = CType(6, Infragistics.Win.UIElementBorderStyle)
        Me.umeTelephone.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeTelephone.InputMask = "999-999-9999"
        Me.umeTelephone.Location = New System.Drawing.Point(72, 54)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone.Size = New System.Drawing.Size(88, 20)
        Me.umeTelephone.TabIndex = 9
        Me.umeTelephone.Tag = "umeTelephone"
        Me.umeTelephone.Text = "--"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(336, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "State"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(43, 105)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 13)
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Telephone"
        '
        'txtMiddleInitial
        '
        Me.txtMiddleInitial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleInitial.Location = New System.Drawing.Point(569, 29)
        Me.txtMiddleInitial.MaxLength = 1
        Me.txtMiddleInitial.Name = "txtMiddleInitial"
        Me.txtMiddleInitial.Size = New System.Drawing.Size(24, 20)
        Me.txtMiddleInitial.TabIndex = 8
        Me.txtMiddleInitial.Tag = "txtMiddleInitial"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(552, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "MI"
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Location = New System.Drawing.Point(392, 29)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(152, 20)
        Me.txtFirstName.TabIndex = 7
        Me.txtFirstName.Tag = "txtFirstName"
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Location = New System.Drawing.Point(72, 29)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(248, 20)
        Me.txtLastName.TabIndex = 6
        Me.txtLastName.Tag = "txtLastName"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(336, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "First Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Last Name"
        '
        'butSearch
        '
        Me.butSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSearch.Location = New System.Drawing.Point(800, 120)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(75, 23)
        Me.butSearch.TabIndex = 14
        Me.butSearch.Text = "&Search"
        '
        'butClear
        '
        Me.butClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butClear.Location = New System.Drawing.Point(800, 152)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(75, 23)
        Me.butClear.TabIndex = 15
        Me.butClear.Text = "&Clear"
        '
        'lvNonWicWomanList
        '
        Me.lvNonWicWomanList.AutoArrange = False
        Me.lvNonWicWomanList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvNonWicWomanList.FullRowSelect = True
        Me.lvNonWicWomanList.GridLines = True
        Me.lvNonWicWomanList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvNonWicWomanList.HideSelection = False
        Me.lvNonWicWomanList.LabelWrap = False
        Me.lvNonWicWomanList.Location = New System.Drawing.Point(8, 192)
        Me.lvNonWicWomanList.MultiSelect = False
        Me.lvNonWicWomanList.Name = "lvNonWicWomanList"
        Me.lvNonWicWomanList.Size = New System.Drawing.Size(864, 416)
        Me.lvNonWicWomanList.TabIndex = 16
        Me.lvNonWicWomanList.UseCompatibleStateImageBehavior = False
        Me.lvNonWicWomanList.View = System.Windows.Forms.View.Details
        '
        'frmNonWicWomanList
        '
        Me.AcceptButton = Me.butSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(882, 619)
        Me.Controls.Add(Me.lvNonWicWomanList)
        Me.Controls.Add(Me.butClear)
        Me.Controls.Add(Me.butSearch)
        Me.Controls.Add(Me.grpSearchFields)
        Me.Controls.Add(Me.tlbNonWomanList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.hpNonWicWomanList.SetHelpKeyword(Me, "otherbpi\wic_outreach_woman_list_screen.htm")
        Me.hpNonWicWomanList.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMainMenu
        Me.Name = "frmNonWicWomanList"
        Me.hpNonWicWomanList.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WIC Outreach Loaner Program Participant List"
        Me.grpNonWicId.ResumeLayout(False)
        Me.grpNonWicId.PerformLayout()
        Me.grpSearchFields.ResumeLayout(False)
        Me.grpInfantDOB.ResumeLayout(False)
        Me.grpInfantDOB.PerformLayout()
        CType(Me.uccInfantDOB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDemographics.ResumeLayout(False)
        Me.grpDemographics.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
