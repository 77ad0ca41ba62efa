Partial Class frmFinancialManagement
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

    Friend WithEvents tbFinancialManagement As System.Windows.Forms.ToolBar
    Friend WithEvents tbbSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbTools As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbJournal As System.Windows.Forms.ToolBarButton
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miFilterJournalView As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemTools As System.Windows.Forms.MenuItem
    Friend WithEvents miReports As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miJournal As System.Windows.Forms.MenuItem
    Friend WithEvents miView As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents miViewJournal As System.Windows.Forms.MenuItem
    Friend WithEvents miRebateSuppliers As System.Windows.Forms.MenuItem
    Friend WithEvents miRefreshView As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miFinancialManagementHelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents miAboutFinancialManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miSeperator1 As System.Windows.Forms.MenuItem
    Friend WithEvents miSeperator2 As System.Windows.Forms.MenuItem
    Friend WithEvents miSeperator3 As System.Windows.Forms.MenuItem
    Friend WithEvents miSeperator4 As System.Windows.Forms.MenuItem
    Friend WithEvents miAdd As System.Windows.Forms.MenuItem
    Friend WithEvents miEdit As System.Windows.Forms.MenuItem
    Friend WithEvents miDetails As System.Windows.Forms.MenuItem
    Friend WithEvents miSeperator5 As System.Windows.Forms.MenuItem
    Friend WithEvents miFinancialAccountInquiry As System.Windows.Forms.MenuItem
    Friend WithEvents miSeperator6 As System.Windows.Forms.MenuItem
    Friend WithEvents miAccountingScheduleList As System.Windows.Forms.MenuItem
    Friend WithEvents miFundsList As System.Windows.Forms.MenuItem
    Friend WithEvents miFinancialAccountsList As System.Windows.Forms.MenuItem
    Friend WithEvents miNaturalAccountsList As System.Windows.Forms.MenuItem
    Friend WithEvents miFinancialStatementList As System.Windows.Forms.MenuItem
    Friend WithEvents grpGrid As System.Windows.Forms.GroupBox
    Friend WithEvents dgJournals As Wic.Windows.Common.DataGrid
    Friend WithEvents mnuFinancialManagement As System.Windows.Forms.MainMenu
    Friend WithEvents miRebSuppliers As System.Windows.Forms.MenuItem
    Friend WithEvents miRebSuppliersAccount As System.Windows.Forms.MenuItem
    Friend WithEvents miseparator1 As System.Windows.Forms.MenuItem
    Friend WithEvents miSeparator2 As System.Windows.Forms.MenuItem
    Friend WithEvents miSeparator3 As System.Windows.Forms.MenuItem
    Friend WithEvents miSeparator4 As System.Windows.Forms.MenuItem
    Friend WithEvents miRebSupplierAdd As System.Windows.Forms.MenuItem
    Friend WithEvents miRebSupplierEdit As System.Windows.Forms.MenuItem
    Friend WithEvents miRebSupplierDelete As System.Windows.Forms.MenuItem
    Friend WithEvents miRebSupplierDetails As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSeperator As System.Windows.Forms.ToolBarButton
    Friend WithEvents dgRebateSupplier As Wic.Windows.Common.DataGrid
    Friend WithEvents usbStatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents miChangePassword As System.Windows.Forms.MenuItem
    Friend WithEvents miSetDefaultPrinters As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents miBankExceptions As System.Windows.Forms.MenuItem

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        resources = New System.ComponentModel.ComponentResourceManager(GetType(frmFinancialManagement))
        Me.mnuFinancialManagement = New System.Windows.Forms.MainMenu(Me.components)
        Me.miFile = New System.Windows.Forms.MenuItem()
        Me.miFilterJournalView = New System.Windows.Forms.MenuItem()
        Me.miSystemTools = New System.Windows.Forms.MenuItem()
        Me.miChangePassword = New System.Windows.Forms.MenuItem()
        Me.miSetDefaultPrinters = New System.Windows.Forms.MenuItem()
        Me.miReports = New System.Windows.Forms.MenuItem()
        Me.miSeperator1 = New System.Windows.Forms.MenuItem()
        Me.miExit = New System.Windows.Forms.MenuItem()
        Me.miJournal = New System.Windows.Forms.MenuItem()
        Me.miAdd = New System.Windows.Forms.MenuItem()
        Me.miEdit = New System.Windows.Forms.MenuItem()
        Me.miDetails = New System.Windows.Forms.MenuItem()
        Me.miSeperator5 = New System.Windows.Forms.MenuItem()
        Me.miFinancialAccountInquiry = New System.Windows.Forms.MenuItem()
        Me.miSeperator6 = New System.Windows.Forms.MenuItem()
        Me.miAccountingScheduleList = New System.Windows.Forms.MenuItem()
        Me.miFundsList = New System.Windows.Forms.MenuItem()
        Me.miFinancialAccountsList = New System.Windows.Forms.MenuItem()
        Me.miNaturalAccountsList = New System.Windows.Forms.MenuItem()
        Me.miFinancialStatementList = New System.Windows.Forms.MenuItem()
        Me.miView = New System.Windows.Forms.MenuItem()
        Me.miViewJournal = New System.Windows.Forms.MenuItem()
        Me.miSeperator2 = New System.Windows.Forms.MenuItem()
        Me.miRebateSuppliers = New System.Windows.Forms.MenuItem()
        Me.miSeperator3 = New System.Windows.Forms.MenuItem()
        Me.miRefreshView = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.miBankExceptions = New System.Windows.Forms.MenuItem()
        Me.miHelp = New System.Windows.Forms.MenuItem()
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem()
        Me.miFinancialManagementHelpTopics = New System.Windows.Forms.MenuItem()
        Me.miSeperator4 = New System.Windows.Forms.MenuItem()
        Me.miAboutFinancialManagement = New System.Windows.Forms.MenuItem()
        Me.miRebSuppliers = New System.Windows.Forms.MenuItem()
        Me.miRebSupplierAdd = New System.Windows.Forms.MenuItem()
        Me.miseparator1 = New System.Windows.Forms.MenuItem()
        Me.miRebSupplierEdit = New System.Windows.Forms.MenuItem()
        Me.miSeparator2 = New System.Windows.Forms.MenuItem()
        Me.miRebSupplierDelete = New System.Windows.Forms.MenuItem()
        Me.miSeparator3 = New System.Windows.Forms.MenuItem()
        Me.miRebSupplierDetails = New System.Windows.Forms.MenuItem()
        Me.miSeparator4 = New System.Windows.Forms.MenuItem()
        Me.miRebSuppliersAccount = New System.Windows.Forms.MenuItem()
        Me.tbFinancialManagement = New System.Windows.Forms.ToolBar()
        Me.tbbSearch = New System.Windows.Forms.ToolBarButton()
        Me.tbbPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbbTools = New System.Windows.Forms.ToolBarButton()
        Me.tbbExit = New System.Windows.Forms.ToolBarButton()
        Me.tbbSeperator = New System.Windows.Forms.ToolBarButton()
        Me.tbbJournal = New System.Windows.Forms.ToolBarButton()
        Me.grpGrid = New System.Windows.Forms.GroupBox()
        Me.dgJournals = New Wic.Windows.Common.DataGrid()
        Me.dgRebateSupplier = New Wic.Windows.Common.DataGrid()
        Me.usbStatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpGrid.SuspendLayout()
        CType(Me.dgJournals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgRebateSupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuFinancialManagement
        '
        Me.mnuFinancialManagement.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miJournal, Me.miView, Me.MenuItem1, Me.miHelp, Me.miRebSuppliers})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFilterJournalView, Me.miSystemTools, Me.miReports, Me.miSeperator1, Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miFilterJournalView
        '
        Me.miFilterJournalView.Index = 0
        Me.miFilterJournalView.Text = "F&ilter Journal View..."
        '
        'miSystemTools
        '
        Me.miSystemTools.Index = 1
        Me.miSystemTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miChangePassword, Me.miSetDefaultPrinters})
        Me.miSystemTools.Text = "System &Tools"
        '
        'miChangePassword
        '
        Me.miChangePassword.Index = 0
        Me.miChangePassword.Text = "Change &Password"
        '
        'miSetDefaultPrinters
        '
        Me.miSetDefaultPrinters.Index = 1
        Me.miSetDefaultPrinters.Text = "Select &Default Printers"
        '
        'miReports
        '
        Me.miReports.Index = 2
        Me.miReports.Text = "&Reports..."
        '
        'miSeperator1
        '
        Me.miSeperator1.Index = 3
        Me.miSeperator1.Text = "-"
        '
        'miExit
        '
        Me.miExit.Index = 4
        Me.miExit.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.miExit.Text = "E&xit"
        '
        'miJournal
        '
        Me.miJournal.Index = 1
        Me.miJournal.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miAdd, Me.miEdit, Me.miDetails, Me.miSeperator5, Me.miFinancialAccountInquiry, Me.miSeperator6, Me.miAccountingScheduleList, Me.miFundsList, Me.miFinancialAccountsList, Me.miNaturalAccountsList, Me.miFinancialStatementList})
        Me.miJournal.Text = "&Journal"
        '
        'miAdd
        '
        Me.miAdd.Index = 0
        Me.miAdd.Text = "&Add..."
        '
        'miEdit
        '
        Me.miEdit.Enabled = False
        Me.miEdit.Index = 1
        Me.miEdit.Text = "&Edit..."
        '
        'miDetails
        '
        Me.miDetails.Enabled = False
        Me.miDetails.Index = 2
        Me.miDetails.Text = "De&tails"
        '
        'miSeperator5
        '
        Me.miSeperator5.Index = 3
        Me.miSeperator5.Text = "-"
        '
        'miFinancialAccountInquiry
        '
        Me.miFinancialAccountInquiry.Index = 4
        Me.miFinancialAccountInquiry.Text = "Financial Account &Inquiry"
        '
        'miSeperator6
        '
        Me.miSeperator6.Index = 5
        Me.miSeperator6.Text = "-"
        '
        'miAccountingScheduleList
        '
        Me.miAccountingScheduleList.Index = 6
        Me.miAccountingScheduleList.Text = "Accountin&g Schedule List"
        '
        'miFundsList
        '
        Me.miFundsList.Index = 7
        Me.miFundsList.Text = "F&unds List"
        '
        'miFinancialAccountsList
        '
        Me.miFinancialAccountsList.Index = 8
        Me.miFinancialAccountsList.Text = "&Financial Accounts List"
        '
        'miNaturalAccountsList
        '
        Me.miNaturalAccountsList.Index = 9
        Me.miNaturalAccountsList.Text = "&Natural Accounts List"
        '
        'miFinancialStatementList
        '
        Me.miFinancialStatementList.Index = 10
        Me.miFinancialStatementList.Text = "Financial &Statement List"
        '
        'miView
        '
        Me.miView.Index = 2
        Me.miView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miViewJournal, Me.miSeperator2, Me.miRebateSuppliers, Me.miSeperator3, Me.miRefreshView})
        Me.miView.Text = "&View"
        '
        'miViewJournal
        '
        Me.miViewJournal.Checked = True
        Me.miViewJournal.Index = 0
        Me.miViewJournal.Text = "&Journal"
        '
        'miSeperator2
        '
        Me.miSeperator2.Index = 1
        Me.miSeperator2.Text = "-"
        '
        'miRebateSuppliers
        '
        Me.miRebateSuppliers.Index = 2
        Me.miRebateSuppliers.Text = "&Rebate Suppliers"
        '
        'miSeperator3
        '
        Me.miSeperator3.Index = 3
        Me.miSeperator3.Text = "-"
        '
        'miRefreshView
        '
        Me.miRefreshView.Index = 4
        Me.miRefreshView.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.miRefreshView.Text = "Refresh &View "
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miBankExceptions})
        Me.MenuItem1.Text = "&Activities"
        '
        'miBankExceptions
        '
        Me.miBankExceptions.Index = 0
        Me.miBankExceptions.Text = "Bank &Exceptions"
        '
        'miHelp
        '
        Me.miHelp.Index = 4
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miFinancialManagementHelpTopics, Me.miSeperator4, Me.miAboutFinancialManagement})
        Me.miHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miHelpOnScreen.Text = "Help on &Screen"
        '
        'miFinancialManagementHelpTopics
        '
        Me.miFinancialManagementHelpTopics.Index = 1
        Me.miFinancialManagementHelpTopics.Text = "&Financial Management Help Topics"
        '
        'miSeperator4
        '
        Me.miSeperator4.Index = 2
        Me.miSeperator4.Text = "-"
        '
        'miAboutFinancialManagement
        '
        Me.miAboutFinancialManagement.Index = 3
        Me.miAboutFinancialManagement.Text = "&About Financial Management"
        '
        'miRebSuppliers
        '
        Me.miRebSuppliers.Index = 5
        Me.miRebSuppliers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miRebSupplierAdd, Me.miseparator1, Me.miRebSupplierEdit, Me.miSeparator2, Me.miRebSupplierDelete, Me.miSeparator3, Me.miRebSupplierDetails, Me.miSeparator4, Me.miRebSuppliersAccount})
        Me.miRebSuppliers.Text = "&Rebate Suppliers"
        '
        'miRebSupplierAdd
        '
        Me.miRebSupplierAdd.Index = 0
        Me.miRebSupplierAdd.Text = "&Add"
        '
        'miseparator1
        '
        Me.miseparator1.Index = 1
        Me.miseparator1.Text = "-"
        '
        'miRebSupplierEdit
        '
        Me.miRebSupplierEdit.Index = 2
        Me.miRebSupplierEdit.Text = "&Edit"
        '
        'miSeparator2
        '
        Me.miSeparator2.Index = 3
        Me.miSeparator2.Text = "-"
        '
        'miRebSupplierDelete
        '
        Me.miRebSupplierDelete.Index = 4
        Me.miRebSupplierDelete.Text = "&Delete"
        '
        'miSeparator3
        '
        Me.miSeparator3.Index = 5
        Me.miSeparator3.Text = "-"
        '
        'miRebSupplierDetails
        '
        Me.miRebSupplierDetails.Index = 6
        Me.miRebSupplierDetails.Text = "De&tails"
        '
        'miSeparator4
        '
        Me.miSeparator4.Index = 7
        Me.miSeparator4.Text = "-"
        '
        'miRebSuppliersAccount
        '
        Me.miRebSuppliersAccount.Index = 8
        Me.miRebSuppliersAccount.Text = "Rebate Supplier Account"
        '
        'tbFinancialManagement
        '
        Me.tbFinancialManagement.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbSearch, Me.tbbPrint, Me.tbbTools, Me.tbbExit, Me.tbbSeperator, Me.tbbJournal})
        Me.tbFinancialManagement.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbFinancialManagement.DropDownArrows = True
        Me.tbFinancialManagement.Location = New System.Drawing.Point(0, 0)
        Me.tbFinancialManagement.Name = "tbFinancialManagement"
        Me.tbFinancialManagement.ShowToolTips = True
        Me.tbFinancialManagement.Size = New System.Drawing.Size(742, 36)
        Me.tbFinancialManagement.TabIndex = 0
        '
        'tbbSearch
        '
        Me.tbbSearch.ImageIndex = 0
        Me.tbbSearch.Name = "tbbSearch"
        Me.tbbSearch.ToolTipText = "Filter Journal View"
        '
        'tbbPrint
        '
        Me.tbbPrint.ImageIndex = 1
        Me.tbbPrint.Name = "tbbPrint"
        Me.tbbPrint.ToolTipText = "Reports"
        '
        'tbbTools
        '
        Me.tbbTools.ImageIndex = 2
        Me.tbbTools.Name = "tbbTools"
        Me.tbbTools.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbTools.ToolTipText = "System Tools"
        '
        'tbbExit
        '
        Me.tbbExit.ImageIndex = 3
        Me.tbbExit.Name = "tbbExit"
        Me.tbbExit.ToolTipText = "Exit Financial Management"
        '
        'tbbSeperator
        '
        Me.tbbSeperator.Name = "tbbSeperator"
        Me.tbbSeperator.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbJournal
        '
        Me.tbbJournal.ImageIndex = 4
        Me.tbbJournal.Name = "tbbJournal"
        Me.tbbJournal.ToolTipText = "Add Journal"
        '
        'grpGrid
        '
        Me.grpGrid.Controls.Add(Me.dgJournals)
        Me.grpGrid.Controls.Add(Me.dgRebateSupplier)
        Me.grpGrid.Controls.Add(Me.usbStatusBar)
        Me.grpGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpGrid.Location = New System.Drawing.Point(0, 36)
        Me.grpGrid.Name = "grpGrid"
        Me.grpGrid.Size = New System.Drawing.Size(742, 381)
        Me.grpGrid.TabIndex = 0
        Me.grpGrid.TabStop = False
        '
        'dgJournals
        '
        Me.dgJournals.AllowNavigation = False
        Me.dgJournals.AllowSorting = False
        Me.dgJournals.BackgroundColor = System.Drawing.Color.White
        Me.dgJournals.CaptionVisible = False
        Me.dgJournals.DataMember = ""
        Me.dgJournals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgJournals.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgJournals.Location = New System.Drawing.Point(3, 16)
        Me.dgJournals.Mode = Wic.Windows.Common.SelectionMode.Row
        Me.dgJournals.Name = "dgJournals"
        Me.dgJournals.ReadOnly = True
        Me.dgJournals.RowHeadersVisible = False
        Me.dgJournals.Size = New System.Drawing.Size(736, 339)
        Me.dgJournals.TabIndex = 0
        '
        'dgRebateSupplier
        '
        Me.dgRebateSupplier.AllowNavigation = False
        Me.dgRebateSupplier.AllowSorting = False
        Me.dgRebateSupplier.BackgroundColor = System.Drawing.Color.White
        Me.dgRebateSupplier.CaptionVisible = False
        Me.dgRebateSupplier.DataMember = ""
        Me.dgRebateSupplier.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRebateSupplier.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgRebateSupplier.Location = New System.Drawing.Point(3, 16)
        Me.dgRebateSupplier.Mode = Wic.Windows.Common.SelectionMode.Row
        Me.dgRebateSupplier.Name = "dgRebateSupplier"
        Me.dgRebateSupplier.ReadOnly = True
        Me.dgRebateSupplier.RowHeadersVisible = False
        Me.dgRebateSupplier.Size = New System.Drawing.Size(736, 339)
        Me.dgRebateSupplier.TabIndex = 1
        '
        'usbStatusBar
        '
        Me.usbStatusBar.Location = New System.Drawing.Point(3, 355)
        Me.usbStatusBar.Name = "usbStatusBar"
        appearance3.TextHAlignAsString = "Right"
        Me.usbStatusBar.PanelAppearance = appearance3
        UltraStatusPanel1.KeyStateInfo.DisplayStyle = Infragistics.Win.UltraWinStatusBar.KeyStateDisplayStyle.CheckBox
        UltraStatusPanel1.KeyStateInfo.Key = Infragistics.Win.UltraWinStatusBar.KeyState.CapsLock
        UltraStatusPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.KeyState
        UltraStatusPanel1.Text = "CAPS"
        UltraStatusPanel2.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Date
        Me.usbStatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2})
        Me.usbStatusBar.Size = New System.Drawing.Size(736, 23)
        Me.usbStatusBar.TabIndex = 4
        '
        'frmFinancialManagement
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(742, 417)
        Me.Controls.Add(Me.grpGrid)
        Me.Controls.Add(Me.tbFinancialManagement)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Financial_Management__Journal_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuFinancialManagement
        Me.Name = "frmFinancialManagement"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Financial Management [Journal]"
        Me.grpGrid.ResumeLayout(False)
        CType(Me.dgJournals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgRebateSupplier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
