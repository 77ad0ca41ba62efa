<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Group1 As Infragistics.Win.UltraWinListBar.Group = New Infragistics.Win.UltraWinListBar.Group(True)
        Dim Group2 As Infragistics.Win.UltraWinListBar.Group
        Dim Group3 As Infragistics.Win.UltraWinListBar.Group
        Dim Group4 As Infragistics.Win.UltraWinListBar.Group
        Dim Item1 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Dim Item2 As Infragistics.Win.UltraWinListBar.Item
        Dim Item3 As Infragistics.Win.UltraWinListBar.Item
        Dim Item4 As Infragistics.Win.UltraWinListBar.Item
        Dim Item5 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Dim Item6 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Group2 = New Infragistics.Win.UltraWinListBar.Group
        Dim Item7 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Dim Item8 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Dim Item9 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Dim Item10 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Dim Item11 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Group3 = New Infragistics.Win.UltraWinListBar.Group
        Dim Item12 As Infragistics.Win.UltraWinListBar.Item = New Infragistics.Win.UltraWinListBar.Item
        Item2 = New Infragistics.Win.UltraWinListBar.Item
        Group4 = New Infragistics.Win.UltraWinListBar.Group
        Item3 = New Infragistics.Win.UltraWinListBar.Item
        Item4 = New Infragistics.Win.UltraWinListBar.Item
        Me.miWicMgmtConsole = New System.Windows.Forms.MainMenu(Me.components)
        Me.miFileMenu = New System.Windows.Forms.MenuItem
        Me.miMIMETOAdministrativeReports = New System.Windows.Forms.MenuItem
        Me.miMIMETOPrintGridRowSelected = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.miUsers = New System.Windows.Forms.MenuItem
        Me.miViewUsers = New System.Windows.Forms.MenuItem
        Me.miAddUsers = New System.Windows.Forms.MenuItem
        Me.miEditUsers = New System.Windows.Forms.MenuItem
        Me.miDeleteUsers = New System.Windows.Forms.MenuItem
        Me.miRoles = New System.Windows.Forms.MenuItem
        Me.miViewRoles = New System.Windows.Forms.MenuItem
        Me.miAddRoles = New System.Windows.Forms.MenuItem
        Me.miEditRoles = New System.Windows.Forms.MenuItem
        Me.miDeleteRoles = New System.Windows.Forms.MenuItem
        Me.miSecuritySettings = New System.Windows.Forms.MenuItem
        Me.miEditSecuritySettings = New System.Windows.Forms.MenuItem
        Me.miRemoteMachines = New System.Windows.Forms.MenuItem
        Me.miViewRemoteMachine = New System.Windows.Forms.MenuItem
        Me.miClinics = New System.Windows.Forms.MenuItem
        Me.miCancelCheckout = New System.Windows.Forms.MenuItem
        Me.miEmailSettings = New System.Windows.Forms.MenuItem
        Me.miEditEmailSettings = New System.Windows.Forms.MenuItem
        Me.miFaxSettings = New System.Windows.Forms.MenuItem
        Me.miEditFaxSettings = New System.Windows.Forms.MenuItem
        Me.miHelp = New System.Windows.Forms.MenuItem
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem
        Me.miAboutWICMgmtConsole = New System.Windows.Forms.MenuItem
        Me.miDevelopmentInfo = New System.Windows.Forms.MenuItem
        Me.miDevProc1 = New System.Windows.Forms.MenuItem
        Me.miDevProcTest1 = New System.Windows.Forms.MenuItem
        Me.miDevProcTest2 = New System.Windows.Forms.MenuItem
        Me.ulbWicMgmtConsole = New Infragistics.Win.UltraWinListBar.UltraListBar
        Me.ilIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.dgWicMgmtConsole = New WIC.Windows.Common.DataGrid
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgWicMgmtConsole, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'miWicMgmtConsole
        '
        Me.miWicMgmtConsole.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFileMenu, Me.miUsers, Me.miRoles, Me.miSecuritySettings, Me.miRemoteMachines, Me.miClinics, Me.miEmailSettings, Me.miFaxSettings, Me.miHelp})
        '
        'miFileMenu
        '
        Me.miFileMenu.Index = 0
        Me.miFileMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miMIMETOAdministrativeReports, Me.miMIMETOPrintGridRowSelected, Me.miExit})
        Me.miFileMenu.Text = "&File"
        '
        'miMIMETOAdministrativeReports
        '
        Me.miMIMETOAdministrativeReports.Index = 0
        Me.miMIMETOAdministrativeReports.Text = "&Reports"
        '
        'miMIMETOPrintGridRowSelected
        '
        Me.miMIMETOPrintGridRowSelected.Index = 1
        Me.miMIMETOPrintGridRowSelected.Text = "&Print MIMETO Checkout History Detail Report"
        '
        'miExit
        '
        Me.miExit.Index = 2
        Me.miExit.Text = "E&xit"
        '
        'miUsers
        '
        Me.miUsers.Index = 1
        Me.miUsers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miViewUsers, Me.miAddUsers, Me.miEditUsers, Me.miDeleteUsers})
        Me.miUsers.Text = "&Users"
        '
        'miViewUsers
        '
        Me.miViewUsers.Index = 0
        Me.miViewUsers.Text = "De&tails"
        '
        'miAddUsers
        '
        Me.miAddUsers.Index = 1
        Me.miAddUsers.Text = "&Add"
        '
        'miEditUsers
        '
        Me.miEditUsers.Index = 2
        Me.miEditUsers.Text = "&Edit"
        '
        'miDeleteUsers
        '
        Me.miDeleteUsers.Index = 3
        Me.miDeleteUsers.Text = "&Delete"
        '
        'miRoles
        '
        Me.miRoles.Index = 2
        Me.miRoles.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miViewRoles, Me.miAddRoles, Me.miEditRoles, Me.miDeleteRoles})
        Me.miRoles.Text = "&Roles"
        '
        'miViewRoles
        '
        Me.miViewRoles.Index = 0
        Me.miViewRoles.Text = "De&tails"
        '
        'miAddRoles
        '
        Me.miAddRoles.Index = 1
        Me.miAddRoles.Text = "&Add"
        '
        'miEditRoles
        '
        Me.miEditRoles.Index = 2
        Me.miEditRoles.Text = "&Edit"
        '
        'miDeleteRoles
        '
        Me.miDeleteRoles.Index = 3
        Me.miDeleteRoles.Text = "&Delete"
        '
        'miSecuritySettings
        '
        Me.miSecuritySettings.Index = 3
        Me.miSecuritySettings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miEditSecuritySettings})
        Me.miSecuritySettings.Text = "&Settings"
        '
        'miEditSecuritySettings
        '
        Me.miEditSecuritySettings.Index = 0
        Me.miEditSecuritySettings.Text = "&Edit"
        '
        'miRemoteMachines
        '
        Me.miRemoteMachines.Index = 4
        Me.miRemoteMachines.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miViewRemoteMachine})
        Me.miRemoteMachines.Text = "&Remote Machines"
        '
        'miViewRemoteMachine
        '
        Me.miViewRemoteMachine.Index = 0
        Me.miViewRemoteMachine.Text = "&Open"
        '
        'miClinics
        '
        Me.miClinics.Index = 5
        Me.miClinics.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miCancelCheckout})
        Me.miClinics.Text = "&Clinics"
        '
        'miCancelCheckout
        '
        Me.miCancelCheckout.Index = 0
        Me.miCancelCheckout.Text = "&Cancel Checkout"
        '
        'miEmailSettings
        '
        Me.miEmailSettings.Index = 6
        Me.miEmailSettings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miEditEmailSettings})
        Me.miEmailSettings.Text = "E-mail &Settings"
        Me.miEmailSettings.Visible = False
        '
        'miEditEmailSettings
        '
        Me.miEditEmailSettings.Index = 0
        Me.miEditEmailSettings.Text = "&Edit"
        '
        'miFaxSettings
        '
        Me.miFaxSettings.Index = 7
        Me.miFaxSettings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miEditFaxSettings})
        Me.miFaxSettings.Text = "Fax &Settings"
        Me.miFaxSettings.Visible = False
        '
        'miEditFaxSettings
        '
        Me.miEditFaxSettings.Index = 0
        Me.miEditFaxSettings.Text = "&Edit"
        '
        'miHelp
        '
        Me.miHelp.Index = 8
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miAboutWICMgmtConsole, Me.miDevelopmentInfo, Me.miDevProc1})
        Me.miHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miHelpOnScreen.Text = "Help On &Screen..."
        '
        'miAboutWICMgmtConsole
        '
        Me.miAboutWICMgmtConsole.Index = 1
        Me.miAboutWICMgmtConsole.Text = "&About WIC Management Console"
        '
        'miDevelopmentInfo
        '
        Me.miDevelopmentInfo.Index = 2
        Me.miDevelopmentInfo.Text = "Development Info"
        Me.miDevelopmentInfo.Visible = False
        '
        'miDevProc1
        '
        Me.miDevProc1.Index = 3
        Me.miDevProc1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miDevProcTest1, Me.miDevProcTest2})
        Me.miDevProc1.Text = "Development Procs"
        '
        'miDevProcTest1
        '
        Me.miDevProcTest1.Index = 0
        Me.miDevProcTest1.Text = "Dev Proc Test 1"
        '
        'miDevProcTest2
        '
        Me.miDevProcTest2.Index = 1
        Me.miDevProcTest2.Text = "Dev Proc Test 2"
        '
        'ulbWicMgmtConsole
        '
        Me.ulbWicMgmtConsole.Dock = System.Windows.Forms.DockStyle.Left
        Item1.LargeImageIndex = 2
        Item1.SmallImageIndex = 2
        Item1.Text = "Users"
        Item5.LargeImageIndex = 3
        Item5.SmallImageIndex = 3
        Item5.Text = "Roles"
        Item6.LargeImageIndex = 7
        Item6.SmallImageIndex = 7
        Item6.Text = "Settings"
        Group1.Items.Add(Item1)
        Group1.Items.Add(Item5)
        Group1.Items.Add(Item6)
        Group1.Key = "keySecurity"
        Group1.Text = "Security"
        Item7.Key = "keyOverallMetrics"
        Item7.LargeImageIndex = 8
        Item7.SmallImageIndex = 8
        Item7.Text = "Overall Metrics"
        Item8.Key = "keyEligibleClinics"
        Item8.LargeImageIndex = 9
        Item8.SmallImageIndex = 9
        Item8.Text = "Clinics Eligible for MIMETO"
        Item9.Key = "keyClinicDownloadOptions"
        Item9.LargeImageIndex = 10
        Item9.SmallImageIndex = 10
        Item9.Text = "Configure MIMETO Clinics"
        Item10.Key = "keyOtherClinicsToSync"
        Item10.LargeImageIndex = 11
        Item10.SmallImageIndex = 11
        Item10.Text = "Clinic to Download"
        Item11.Key = "keyRemoteMachines"
        Item11.LargeImageIndex = 0
        Item11.SmallImageIndex = 0
        Item11.Text = "Remote Machines"
        Group2.Items.Add(Item7)
        Group2.Items.Add(Item8)
        Group2.Items.Add(Item9)
        Group2.Items.Add(Item10)
        Group2.Items.Add(Item11)
        Group2.Key = "keyMIMETOAdministration"
        Group2.Text = "MIMETO Administration"
        Item12.LargeImageIndex = 0
        Item12.SmallImageIndex = 0
        Item12.Text = "Remote Machines"
        Item2.LargeImageIndex = 1
        Item2.SmallImageIndex = 1
        Item2.Text = "Clinics"
        Group3.Items.Add(Item12)
        Group3.Items.Add(Item2)
        Group3.Key = "keyDataSynchronization"
        Group3.Text = "Data Synchronization"
        Item3.LargeImageIndex = 5
        Item3.SmallImageIndex = 5
        Item3.Text = "E-mail Settings"
        Item4.LargeImageIndex = 6
        Item4.SmallImageIndex = 6
        Item4.Text = "Fax Settings"
        Group4.Items.Add(Item3)
        Group4.Items.Add(Item4)
        Group4.Key = "keyVendorSetup"
        Group4.Text = "Vendor Setup"
        Me.ulbWicMgmtConsole.Groups.Add(Group1)
        Me.ulbWicMgmtConsole.Groups.Add(Group2)
        Me.ulbWicMgmtConsole.Groups.Add(Group3)
        Me.ulbWicMgmtConsole.Groups.Add(Group4)
        Me.ulbWicMgmtConsole.LargeImageList = Me.ilIcons
        Me.ulbWicMgmtConsole.Location = New System.Drawing.Point(0, 0)
        Me.ulbWicMgmtConsole.Name = "ulbWicMgmtConsole"
        Me.ulbWicMgmtConsole.ShowContextMenus = False
        Me.ulbWicMgmtConsole.Size = New System.Drawing.Size(129, 634)
        Me.ulbWicMgmtConsole.SmallImageList = Me.ilIcons
        '
        'ilIcons
        '
        Me.ilIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ilIcons.ImageSize = New System.Drawing.Size(32, 32)
        Me.ilIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'dgWicMgmtConsole
        '
        Me.dgWicMgmtConsole.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgWicMgmtConsole.CaptionVisible = False
        Me.dgWicMgmtConsole.DataMember = ""
        Me.dgWicMgmtConsole.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgWicMgmtConsole.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgWicMgmtConsole.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgWicMgmtConsole.Location = New System.Drawing.Point(129, 0)
        Me.dgWicMgmtConsole.Mode = WIC.Windows.Common.SelectionMode.SingleRowMode
        Me.dgWicMgmtConsole.Name = "dgWicMgmtConsole"
        Me.dgWicMgmtConsole.ReadOnly = True
        Me.dgWicMgmtConsole.Size = New System.Drawing.Size(891, 634)
        Me.dgWicMgmtConsole.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1020, 634)
        Me.Controls.Add(Me.dgWicMgmtConsole)
        Me.Controls.Add(Me.ulbWicMgmtConsole)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.miWicMgmtConsole
        Me.MinimumSize = New System.Drawing.Size(592, 555)
        Me.Name = "frmMain"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WIC Management Console"
        CType(Me.dgWicMgmtConsole, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents miDevelopmentInfo As System.Windows.Forms.MenuItem
    Friend WithEvents miDevProc1 As System.Windows.Forms.MenuItem
    Friend WithEvents miDevProcTest1 As System.Windows.Forms.MenuItem
    Friend WithEvents miDevProcTest2 As System.Windows.Forms.MenuItem
    Private components As System.ComponentModel.IContainer
    Friend WithEvents miWicMgmtConsole As System.Windows.Forms.MainMenu
    Friend WithEvents miFileMenu As System.Windows.Forms.MenuItem
    Friend WithEvents miUsers As System.Windows.Forms.MenuItem
    Friend WithEvents miRoles As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miViewUsers As System.Windows.Forms.MenuItem
    Friend WithEvents miAddUsers As System.Windows.Forms.MenuItem
    Friend WithEvents miDeleteUsers As System.Windows.Forms.MenuItem
    Friend WithEvents miViewRoles As System.Windows.Forms.MenuItem
    Friend WithEvents miAddRoles As System.Windows.Forms.MenuItem
    Friend WithEvents miDeleteRoles As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents ulbWicMgmtConsole As Infragistics.Win.UltraWinListBar.UltraListBar
    Friend WithEvents dgWicMgmtConsole As WIC.Windows.Common.DataGrid
    Friend WithEvents miRemoteMachines As System.Windows.Forms.MenuItem
    Friend WithEvents miClinics As System.Windows.Forms.MenuItem
    Friend WithEvents miViewRemoteMachine As System.Windows.Forms.MenuItem
    Friend WithEvents ilIcons As System.Windows.Forms.ImageList
    Friend WithEvents miCancelCheckout As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miEmailSettings As System.Windows.Forms.MenuItem
    Friend WithEvents miEditEmailSettings As System.Windows.Forms.MenuItem
    Friend WithEvents miFaxSettings As System.Windows.Forms.MenuItem
    Friend WithEvents miEditFaxSettings As System.Windows.Forms.MenuItem
    Friend WithEvents miEditUsers As System.Windows.Forms.MenuItem
    Friend WithEvents miEditRoles As System.Windows.Forms.MenuItem
    Friend WithEvents miSecuritySettings As System.Windows.Forms.MenuItem
    Friend WithEvents miEditSecuritySettings As System.Windows.Forms.MenuItem
    Friend WithEvents miMIMETOAdministrativeReports As System.Windows.Forms.MenuItem
    Friend WithEvents miMIMETOPrintGridRowSelected As System.Windows.Forms.MenuItem
    Friend WithEvents miAboutWICMgmtConsole As System.Windows.Forms.MenuItem
End Class
