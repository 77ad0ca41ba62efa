Partial Class frmReferenceUtilities
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblNameVal As System.Windows.Forms.Label
    Friend WithEvents lblNametxt As System.Windows.Forms.Label
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents dgReferenceDBSections As WIC.Windows.Common.DataGrid
    Friend WithEvents grpReferenceDataBase As System.Windows.Forms.GroupBox
    Friend WithEvents miHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuHelpOnScreen As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReferenceUtilities))
        Me.lblNameVal = New System.Windows.Forms.Label
        Me.lblNametxt = New System.Windows.Forms.Label
        Me.mnuMain = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.miHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpOnScreen = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.grpReferenceDataBase = New System.Windows.Forms.GroupBox
        Me.dgReferenceDBSections = New WIC.Windows.Common.DataGrid
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpReferenceDataBase.SuspendLayout()
        CType(Me.dgReferenceDBSections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNameVal
        '
        Me.lblNameVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblNameVal.Location = New System.Drawing.Point(22, -43)
        Me.lblNameVal.Name = "lblNameVal"
        Me.lblNameVal.Size = New System.Drawing.Size(112, 43)
        Me.lblNameVal.TabIndex = 24
        Me.lblNameVal.Text = "Main Office"
        Me.lblNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNametxt
        '
        Me.lblNametxt.Location = New System.Drawing.Point(-46, -43)
        Me.lblNametxt.Name = "lblNametxt"
        Me.lblNametxt.Size = New System.Drawing.Size(60, 43)
        Me.lblNametxt.TabIndex = 23
        Me.lblNametxt.Text = "Name"
        Me.lblNametxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.miHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "E&xit"
        '
        'miHelp
        '
        Me.miHelp.Index = 1
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpOnScreen, Me.mnuAbout})
        Me.miHelp.Text = "&Help"
        '
        'mnuHelpOnScreen
        '
        Me.mnuHelpOnScreen.Index = 0
        Me.mnuHelpOnScreen.Text = "Help On &Screen"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 1
        Me.mnuAbout.Text = "&About..."
        '
        'grpReferenceDataBase
        '
        Me.grpReferenceDataBase.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grpReferenceDataBase.Controls.Add(Me.dgReferenceDBSections)
        Me.grpReferenceDataBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReferenceDataBase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReferenceDataBase.Location = New System.Drawing.Point(12, 5)
        Me.grpReferenceDataBase.Name = "grpReferenceDataBase"
        Me.grpReferenceDataBase.Padding = New System.Windows.Forms.Padding(12, 5, 12, 12)
        Me.grpReferenceDataBase.Size = New System.Drawing.Size(670, 684)
        Me.grpReferenceDataBase.TabIndex = 25
        Me.grpReferenceDataBase.TabStop = False
        Me.grpReferenceDataBase.Text = "Functions"
        '
        'dgReferenceDBSections
        '
        Me.dgReferenceDBSections.AllowNavigation = False
        Me.dgReferenceDBSections.AllowSorting = False
        Me.dgReferenceDBSections.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgReferenceDBSections.CaptionVisible = False
        Me.dgReferenceDBSections.DataMember = ""
        Me.dgReferenceDBSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgReferenceDBSections.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgReferenceDBSections.Location = New System.Drawing.Point(12, 18)
        Me.dgReferenceDBSections.Mode = WIC.Windows.Common.SelectionMode.MakeSelection
        Me.dgReferenceDBSections.Name = "dgReferenceDBSections"
        Me.dgReferenceDBSections.ReadOnly = True
        Me.dgReferenceDBSections.Size = New System.Drawing.Size(646, 654)
        Me.dgReferenceDBSections.TabIndex = 1
        '
        'HelpProvider1
        '
        '
        'frmReferenceUtilities
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(725, 725)
        Me.Controls.Add(Me.grpReferenceDataBase)
        Me.Controls.Add(Me.lblNameVal)
        Me.Controls.Add(Me.lblNametxt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Reference_Utility_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmReferenceUtilities"
        Me.Padding = New System.Windows.Forms.Padding(12, 5, 12, 12)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reference Utility"
        Me.grpReferenceDataBase.ResumeLayout(False)
        CType(Me.dgReferenceDBSections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
