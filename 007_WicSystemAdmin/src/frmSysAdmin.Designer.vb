Partial Class frmSysAdmin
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents grpSystemAdminFunctions As System.Windows.Forms.GroupBox
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miOpen As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miView As System.Windows.Forms.MenuItem
    Friend WithEvents miLargeIcons As System.Windows.Forms.MenuItem
    Friend WithEvents miSmallIcons As System.Windows.Forms.MenuItem
    Friend WithEvents miList As System.Windows.Forms.MenuItem
    Friend WithEvents miDetails As System.Windows.Forms.MenuItem
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miAboutSysAdminApp As System.Windows.Forms.MenuItem
    Friend WithEvents ilSystemAdminFunction As System.Windows.Forms.ImageList
    Friend WithEvents lvwAdminFunctions As System.Windows.Forms.ListView
    Friend WithEvents LargeIcons As System.Windows.Forms.ImageList
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSysAdmin))
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.miFile = New System.Windows.Forms.MenuItem
        Me.miOpen = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.miView = New System.Windows.Forms.MenuItem
        Me.miLargeIcons = New System.Windows.Forms.MenuItem
        Me.miSmallIcons = New System.Windows.Forms.MenuItem
        Me.miList = New System.Windows.Forms.MenuItem
        Me.miDetails = New System.Windows.Forms.MenuItem
        Me.miHelp = New System.Windows.Forms.MenuItem
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem
        Me.miAboutSysAdminApp = New System.Windows.Forms.MenuItem
        Me.lvwAdminFunctions = New System.Windows.Forms.ListView
        Me.ilSystemAdminFunction = New System.Windows.Forms.ImageList(Me.components)
        Me.grpSystemAdminFunctions = New System.Windows.Forms.GroupBox
        Me.LargeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSystemAdminFunctions.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miView, Me.miHelp})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miOpen, Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miOpen
        '
        Me.miOpen.Index = 0
        Me.miOpen.Text = "&Open"
        '
        'miExit
        '
        Me.miExit.Index = 1
        Me.miExit.Text = "E&xit"
        '
        'miView
        '
        Me.miView.Index = 1
        Me.miView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miLargeIcons, Me.miSmallIcons, Me.miList, Me.miDetails})
        Me.miView.Text = "&View"
        '
        'miLargeIcons
        '
        Me.miLargeIcons.Index = 0
        Me.miLargeIcons.Text = "Lar&ge Icons"
        '
        'miSmallIcons
        '
        Me.miSmallIcons.Index = 1
        Me.miSmallIcons.Text = "S&mall Icons"
        '
        'miList
        '
        Me.miList.Index = 2
        Me.miList.Text = "&List"
        '
        'miDetails
        '
        Me.miDetails.Checked = True
        Me.miDetails.Index = 3
        Me.miDetails.Text = "&Details"
        '
        'miHelp
        '
        Me.miHelp.Index = 2
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miAboutSysAdminApp})
        Me.miHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.miHelpOnScreen.Text = "Help on &Screen..."
        '
        'miAboutSysAdminApp
        '
        Me.miAboutSysAdminApp.Index = 1
        Me.miAboutSysAdminApp.Text = "&About System Administration Application "
        '
        'lvwAdminFunctions
        '
        Me.lvwAdminFunctions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwAdminFunctions.FullRowSelect = True
        Me.lvwAdminFunctions.HideSelection = False
        Me.lvwAdminFunctions.Location = New System.Drawing.Point(12, 18)
        Me.lvwAdminFunctions.MultiSelect = False
        Me.lvwAdminFunctions.Name = "lvwAdminFunctions"
        Me.lvwAdminFunctions.Size = New System.Drawing.Size(646, 354)
        Me.lvwAdminFunctions.TabIndex = 1
        Me.lvwAdminFunctions.UseCompatibleStateImageBehavior = False
        Me.lvwAdminFunctions.View = System.Windows.Forms.View.Details
        '
        'ilSystemAdminFunction
        '
        Me.ilSystemAdminFunction.ImageStream = CType(resources.GetObject("ilSystemAdminFunction.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSystemAdminFunction.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSystemAdminFunction.Images.SetKeyName(0, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(1, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(2, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(3, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(4, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(5, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(6, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(7, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(8, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(9, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(10, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(11, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(12, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(13, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(14, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(15, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(16, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(17, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(18, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(19, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(20, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(21, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(22, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(23, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(24, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(25, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(26, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(27, "")
        Me.ilSystemAdminFunction.Images.SetKeyName(28, "")
        '
        'grpSystemAdminFunctions
        '
        Me.grpSystemAdminFunctions.Controls.Add(Me.lvwAdminFunctions)
        Me.grpSystemAdminFunctions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpSystemAdminFunctions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSystemAdminFunctions.Location = New System.Drawing.Point(12, 5)
        Me.grpSystemAdminFunctions.Name = "grpSystemAdminFunctions"
        Me.grpSystemAdminFunctions.Padding = New System.Windows.Forms.Padding(12, 5, 12, 12)
        Me.grpSystemAdminFunctions.Size = New System.Drawing.Size(670, 384)
        Me.grpSystemAdminFunctions.TabIndex = 2
        Me.grpSystemAdminFunctions.TabStop = False
        Me.grpSystemAdminFunctions.Text = "Functions"
        '
        'LargeIcons
        '
        Me.LargeIcons.ImageStream = CType(resources.GetObject("LargeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeIcons.Images.SetKeyName(0, "")
        Me.LargeIcons.Images.SetKeyName(1, "")
        Me.LargeIcons.Images.SetKeyName(2, "")
        Me.LargeIcons.Images.SetKeyName(3, "")
        Me.LargeIcons.Images.SetKeyName(4, "")
        Me.LargeIcons.Images.SetKeyName(5, "")
        Me.LargeIcons.Images.SetKeyName(6, "")
        Me.LargeIcons.Images.SetKeyName(7, "")
        Me.LargeIcons.Images.SetKeyName(8, "")
        Me.LargeIcons.Images.SetKeyName(9, "")
        Me.LargeIcons.Images.SetKeyName(10, "")
        Me.LargeIcons.Images.SetKeyName(11, "108.bmp")
        Me.LargeIcons.Images.SetKeyName(12, "108.bmp")
        Me.LargeIcons.Images.SetKeyName(13, "108.bmp")
        Me.LargeIcons.Images.SetKeyName(14, "108.bmp")
        '
        'frmSysAdmin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(694, 401)
        Me.Controls.Add(Me.grpSystemAdminFunctions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\System_Administration_Functions_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmSysAdmin"
        Me.Padding = New System.Windows.Forms.Padding(12, 5, 12, 12)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpSystemAdminFunctions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
