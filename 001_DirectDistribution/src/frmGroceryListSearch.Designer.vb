Partial Class frmGroceryListSearch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radParticipantName As System.Windows.Forms.RadioButton
    Friend WithEvents umeHouseholdId As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents radHouseholdID As System.Windows.Forms.RadioButton
    Friend WithEvents radGroceryListID As System.Windows.Forms.RadioButton
    Friend WithEvents radStateWicID As System.Windows.Forms.RadioButton
    Friend WithEvents umeGroceryListID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeStateWicID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents dgGroceryLists As WIC.Windows.Common.DataGrid
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents miSetDefaultPrinter As System.Windows.Forms.MenuItem
    Friend WithEvents miReports As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miWicHelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents miAbout As System.Windows.Forms.MenuItem
    Friend WithEvents tbGroceryListSearch As System.Windows.Forms.ToolBar
    Friend WithEvents tbbSetDefaultPrinter As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbReports As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbRedeemFoodPackage As System.Windows.Forms.ToolBarButton
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider
    Friend WithEvents miInventory As System.Windows.Forms.MenuItem
    Friend WithEvents miSetInventoryLoc As System.Windows.Forms.MenuItem
    Friend WithEvents miCVBInventory As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.components = New System.ComponentModel.Container()
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.umeHouseholdId = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.umeStateWicID = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeGroceryListID = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.radParticipantName = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMI = New System.Windows.Forms.TextBox()
        Me.radStateWicID = New System.Windows.Forms.RadioButton()
        Me.radGroceryListID = New System.Windows.Forms.RadioButton()
        Me.radHouseholdID = New System.Windows.Forms.RadioButton()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.miReports = New System.Windows.Forms.MenuItem()
        Me.miSetDefaultPrinter = New System.Windows.Forms.MenuItem()
        Me.miExit = New System.Windows.Forms.MenuItem()
        Me.miInventory = New System.Windows.Forms.MenuItem()
        Me.miSetInventoryLoc = New System.Windows.Forms.MenuItem()
        Me.miCVBInventory = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem()
        Me.miWicHelpTopics = New System.Windows.Forms.MenuItem()
        Me.miAbout = New System.Windows.Forms.MenuItem()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.dgGroceryLists = New WIC.Windows.Common.DataGrid()
        Me.tbGroceryListSearch = New System.Windows.Forms.ToolBar()
        Me.tbbReports = New System.Windows.Forms.ToolBarButton()
        Me.tbbSetDefaultPrinter = New System.Windows.Forms.ToolBarButton()
        Me.tbbExit = New System.Windows.Forms.ToolBarButton()
        Me.tbbRedeemFoodPackage = New System.Windows.Forms.ToolBarButton()
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgGroceryLists, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'umeHouseholdId
        '
        appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeHouseholdId.Appearance = appearance1
        Me.umeHouseholdId.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeHouseholdId.InputMask = ">aaaaaaaa"
        Me.umeHouseholdId.Location = New System.Drawing.Point(150, 30)
        Me.umeHouseholdId.Name = "umeHouseholdId"
        Me.umeHouseholdId.PromptChar = " "c
        Me.umeHouseholdId.Size = New System.Drawing.Size(100, 20)
        Me.umeHouseholdId.TabIndex = 1
        Me.umeHouseholdId.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeHouseholdId.Tag = "HouseholdID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.umeStateWicID)
        Me.GroupBox1.Controls.Add(Me.umeGroceryListID)
        Me.GroupBox1.Controls.Add(Me.radParticipantName)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.radStateWicID)
        Me.GroupBox1.Controls.Add(Me.radGroceryListID)
        Me.GroupBox1.Controls.Add(Me.radHouseholdID)
        Me.GroupBox1.Controls.Add(Me.umeHouseholdId)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(32, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(592, 120)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search By"
        '
        'umeStateWicID
        '
        appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeStateWicID.Appearance = appearance2
        Me.umeStateWicID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeStateWicID.InputMask = ">aaaaaaaa"
        Me.umeStateWicID.Location = New System.Drawing.Point(150, 78)
        Me.umeStateWicID.Name = "umeStateWicID"
        Me.umeStateWicID.PromptChar = " "c
        Me.umeStateWicID.Size = New System.Drawing.Size(100, 20)
        Me.umeStateWicID.TabIndex = 3
        '
        'umeGroceryListID
        '
        appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeGroceryListID.Appearance = appearance3
        Me.umeGroceryListID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeGroceryListID.InputMask = ">aaaaaaaa"
        Me.umeGroceryListID.Location = New System.Drawing.Point(150, 54)
        Me.umeGroceryListID.Name = "umeGroceryListID"
        Me.umeGroceryListID.PromptChar = " "c
        Me.umeGroceryListID.Size = New System.Drawing.Size(100, 20)
        Me.umeGroceryListID.TabIndex = 2
        '
        'radParticipantName
        '
        Me.radParticipantName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radParticipantName.Location = New System.Drawing.Point(280, 17)
        Me.radParticipantName.Name = "radParticipantName"
        Me.radParticipantName.Size = New System.Drawing.Size(112, 24)
        Me.radParticipantName.TabIndex = 4
        Me.radParticipantName.TabStop = True
        Me.radParticipantName.Text = "Participant Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtFirstName)
        Me.GroupBox2.Controls.Add(Me.txtLastName)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtMI)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(272, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 88)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Location = New System.Drawing.Point(80, 52)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(136, 20)
        Me.txtFirstName.TabIndex = 2
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Location = New System.Drawing.Point(80, 28)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(200, 20)
        Me.txtLastName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(228, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "MI"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "First Name"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Last Name"
        '
        'txtMI
        '
        Me.txtMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMI.Location = New System.Drawing.Point(248, 52)
        Me.txtMI.MaxLength = 1
        Me.txtMI.Name = "txtMI"
        Me.txtMI.Size = New System.Drawing.Size(24, 20)
        Me.txtMI.TabIndex = 3
        '
        'radStateWicID
        '
        Me.radStateWicID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radStateWicID.Location = New System.Drawing.Point(21, 78)
        Me.radStateWicID.Name = "radStateWicID"
        Me.radStateWicID.Size = New System.Drawing.Size(104, 24)
        Me.radStateWicID.TabIndex = 0
        Me.radStateWicID.TabStop = True
        Me.radStateWicID.Text = "State WIC ID"
        '
        'radGroceryListID
        '
        Me.radGroceryListID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radGroceryListID.Location = New System.Drawing.Point(20, 52)
        Me.radGroceryListID.Name = "radGroceryListID"
        Me.radGroceryListID.Size = New System.Drawing.Size(132, 24)
        Me.radGroceryListID.TabIndex = 0
        Me.radGroceryListID.TabStop = True
        Me.radGroceryListID.Text = "Food Package List ID"
        '
        'radHouseholdID
        '
        Me.radHouseholdID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radHouseholdID.Location = New System.Drawing.Point(20, 27)
        Me.radHouseholdID.Name = "radHouseholdID"
        Me.radHouseholdID.Size = New System.Drawing.Size(104, 24)
        Me.radHouseholdID.TabIndex = 0
        Me.radHouseholdID.TabStop = True
        Me.radHouseholdID.Text = "Household ID"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.miInventory, Me.MenuItem2, Me.MenuItem6})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miReports, Me.miSetDefaultPrinter, Me.miExit})
        Me.MenuItem1.Text = "&File"
        '
        'miReports
        '
        Me.miReports.Index = 0
        Me.miReports.Text = "&Reports"
        '
        'miSetDefaultPrinter
        '
        Me.miSetDefaultPrinter.Index = 1
        Me.miSetDefaultPrinter.Text = "Select &Default Printers"
        '
        'miExit
        '
        Me.miExit.Index = 2
        Me.miExit.Text = "E&xit"
        '
        'miInventory
        '
        Me.miInventory.Index = 1
        Me.miInventory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miSetInventoryLoc, Me.miCVBInventory})
        Me.miInventory.Text = "&Inventory"
        '
        'miSetInventoryLoc
        '
        Me.miSetInventoryLoc.Enabled = False
        Me.miSetInventoryLoc.Index = 0
        Me.miSetInventoryLoc.Text = "&Set Inventory Location"
        '
        'miCVBInventory
        '
        Me.miCVBInventory.Index = 1
        Me.miCVBInventory.Text = "Manage Inventory"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3})
        Me.MenuItem2.Text = "&Options"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "&Configure Direct Distribution"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miWicHelpTopics, Me.miAbout})
        Me.MenuItem6.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Text = "Help on Screen"
        '
        'miWicHelpTopics
        '
        Me.miWicHelpTopics.Index = 1
        Me.miWicHelpTopics.Text = "WIC Help Topics"
        '
        'miAbout
        '
        Me.miAbout.Index = 2
        Me.miAbout.Text = "About"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(648, 72)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "&Search"
        '
        'btnClear
        '
        Me.btnClear.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(648, 120)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "&Clear"
        '
        'dgGroceryLists
        '
        Me.dgGroceryLists.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgGroceryLists.CaptionVisible = False
        Me.dgGroceryLists.DataMember = ""
        Me.dgGroceryLists.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgGroceryLists.Location = New System.Drawing.Point(8, 179)
        Me.dgGroceryLists.Mode = WIC.Windows.Common.SelectionMode.Standard
        Me.dgGroceryLists.Name = "dgGroceryLists"
        Me.dgGroceryLists.ReadOnly = True
        Me.dgGroceryLists.Size = New System.Drawing.Size(736, 280)
        Me.dgGroceryLists.TabIndex = 4
        '
        'tbGroceryListSearch
        '
        Me.tbGroceryListSearch.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbReports, Me.tbbSetDefaultPrinter, Me.tbbExit, Me.tbbRedeemFoodPackage})
        Me.tbGroceryListSearch.DropDownArrows = True
        Me.tbGroceryListSearch.Location = New System.Drawing.Point(0, 0)
        Me.tbGroceryListSearch.Name = "tbGroceryListSearch"
        Me.tbGroceryListSearch.ShowToolTips = True
        Me.tbGroceryListSearch.Size = New System.Drawing.Size(752, 28)
        Me.tbGroceryListSearch.TabIndex = 0
        '
        'tbbReports
        '
        Me.tbbReports.Name = "tbbReports"
        Me.tbbReports.ToolTipText = "Reports"
        '
        'tbbSetDefaultPrinter
        '
        Me.tbbSetDefaultPrinter.Name = "tbbSetDefaultPrinter"
        Me.tbbSetDefaultPrinter.ToolTipText = "Select Default Printers"
        '
        'tbbExit
        '
        Me.tbbExit.Name = "tbbExit"
        Me.tbbExit.ToolTipText = "Exit Direct Distribution Application"
        '
        'tbbRedeemFoodPackage
        '
        Me.tbbRedeemFoodPackage.Name = "tbbRedeemFoodPackage"
        Me.tbbRedeemFoodPackage.ToolTipText = "Redeem Food Package List Dialog"
        '
        'frmGroceryListSearch
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClear
        Me.ClientSize = New System.Drawing.Size(752, 462)
        Me.Controls.Add(Me.tbGroceryListSearch)
        Me.Controls.Add(Me.dgGroceryLists)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.hpDirectDistribution.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmGroceryListSearch"
        Me.hpDirectDistribution.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Food Package List Search"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgGroceryLists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
