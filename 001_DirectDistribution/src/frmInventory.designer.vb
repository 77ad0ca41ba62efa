<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventory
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

    Friend WithEvents mnuDirectDistInventory As System.Windows.Forms.MainMenu
    Friend WithEvents miReports As System.Windows.Forms.MenuItem
    Friend WithEvents miCurrentInventory As System.Windows.Forms.MenuItem
    Friend WithEvents miInventoryBalances As System.Windows.Forms.MenuItem
    Friend WithEvents miInventoryAdjustments As System.Windows.Forms.MenuItem
    Friend WithEvents miPriceList As System.Windows.Forms.MenuItem
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents gbxInventory As System.Windows.Forms.GroupBox
    Friend WithEvents dgInventory As WIC.Windows.Common.DataGrid
    Friend WithEvents miActivites As System.Windows.Forms.MenuItem
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents miReceiveInventory As System.Windows.Forms.MenuItem
    Friend WithEvents miAdjustInventory As System.Windows.Forms.MenuItem
    Friend WithEvents miEditReceivable As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mnuDirectDistInventory = New System.Windows.Forms.MainMenu(Me.components)
        Me.miActivites = New System.Windows.Forms.MenuItem
        Me.miReceiveInventory = New System.Windows.Forms.MenuItem
        Me.miAdjustInventory = New System.Windows.Forms.MenuItem
        Me.miEditReceivable = New System.Windows.Forms.MenuItem
        Me.miReports = New System.Windows.Forms.MenuItem
        Me.miCurrentInventory = New System.Windows.Forms.MenuItem
        Me.miInventoryBalances = New System.Windows.Forms.MenuItem
        Me.miInventoryAdjustments = New System.Windows.Forms.MenuItem
        Me.miPriceList = New System.Windows.Forms.MenuItem
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.gbxInventory = New System.Windows.Forms.GroupBox
        Me.dgInventory = New WIC.Windows.Common.DataGrid
        Me.pnlBottom.SuspendLayout()
        Me.gbxInventory.SuspendLayout()
        CType(Me.dgInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuDirectDistInventory
        '
        Me.mnuDirectDistInventory.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miActivites, Me.miReports})
        '
        'miActivites
        '
        Me.miActivites.Index = 0
        Me.miActivites.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miReceiveInventory, Me.miAdjustInventory, Me.miEditReceivable})
        Me.miActivites.Text = "&Activities"
        '
        'miReceiveInventory
        '
        Me.miReceiveInventory.Index = 0
        Me.miReceiveInventory.Text = "&Receive Inventory"
        '
        'miAdjustInventory
        '
        Me.miAdjustInventory.Index = 1
        Me.miAdjustInventory.Text = "A&djust Inventory"
        '
        'miEditReceivable
        '
        Me.miEditReceivable.Index = 2
        Me.miEditReceivable.Text = "&Edit Receivable"
        '
        'miReports
        '
        Me.miReports.Index = 1
        Me.miReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miCurrentInventory, Me.miInventoryBalances, Me.miInventoryAdjustments, Me.miPriceList})
        Me.miReports.Text = "&Reports"
        '
        'miCurrentInventory
        '
        Me.miCurrentInventory.Index = 0
        Me.miCurrentInventory.Text = "&Current Inventory"
        '
        'miInventoryBalances
        '
        Me.miInventoryBalances.Index = 1
        Me.miInventoryBalances.Text = "Inventory &Balances"
        '
        'miInventoryAdjustments
        '
        Me.miInventoryAdjustments.Index = 2
        Me.miInventoryAdjustments.Text = "Inventory &Adjustments"
        '
        'miPriceList
        '
        Me.miPriceList.Index = 3
        Me.miPriceList.Text = "&Price List"
        '
        'pnlTop
        '
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(858, 8)
        Me.pnlTop.TabIndex = 23
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnClose)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 417)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(858, 56)
        Me.pnlBottom.TabIndex = 24
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(754, 16)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Close"
        '
        'pnlLeft
        '
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 8)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(24, 409)
        Me.pnlLeft.TabIndex = 25
        '
        'pnlRight
        '
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(834, 8)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(24, 409)
        Me.pnlRight.TabIndex = 26
        '
        'gbxInventory
        '
        Me.gbxInventory.Controls.Add(Me.dgInventory)
        Me.gbxInventory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxInventory.Location = New System.Drawing.Point(24, 8)
        Me.gbxInventory.Name = "gbxInventory"
        Me.gbxInventory.Size = New System.Drawing.Size(810, 409)
        Me.gbxInventory.TabIndex = 27
        Me.gbxInventory.TabStop = False
        Me.gbxInventory.Text = "Active Inventory"
        '
        'dgInventory
        '
        Me.dgInventory.AllowNavigation = False
        Me.dgInventory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgInventory.CaptionVisible = False
        Me.dgInventory.DataMember = ""
        Me.dgInventory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgInventory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgInventory.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dgInventory.Location = New System.Drawing.Point(3, 16)
        Me.dgInventory.Mode = WIC.Windows.Common.SelectionMode.[Default]
        Me.dgInventory.Name = "dgInventory"
        Me.dgInventory.ParentRowsVisible = False
        Me.dgInventory.RowHeadersVisible = False
        Me.dgInventory.Size = New System.Drawing.Size(804, 390)
        Me.dgInventory.TabIndex = 65
        '
        'frmInventory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(858, 473)
        Me.Controls.Add(Me.gbxInventory)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuDirectDistInventory
        Me.Name = "frmInventory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDirectDistributionInventory"
        Me.pnlBottom.ResumeLayout(False)
        Me.gbxInventory.ResumeLayout(False)
        CType(Me.dgInventory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
