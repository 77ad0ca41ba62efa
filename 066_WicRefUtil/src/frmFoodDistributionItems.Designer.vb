Option Strict On
Option Explicit On

Partial Class frmFoodDistributionItems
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
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents btnEditFoodDistributionItem As System.Windows.Forms.Button
  Friend WithEvents btnAddFoodDistributionItem As System.Windows.Forms.Button
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  Friend WithEvents grpFoodDistributionItems As System.Windows.Forms.GroupBox
  Friend WithEvents dgFoodDistributionItems As WIC.Windows.Common.DataGrid

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.btnClose = New System.Windows.Forms.Button
    Me.btnEditFoodDistributionItem = New System.Windows.Forms.Button
    Me.btnAddFoodDistributionItem = New System.Windows.Forms.Button
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    Me.grpFoodDistributionItems = New System.Windows.Forms.GroupBox
    Me.dgFoodDistributionItems = New WIC.Windows.Common.DataGrid
    Me.grpFoodDistributionItems.SuspendLayout()
    CType(Me.dgFoodDistributionItems, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnClose
    '
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnClose.Location = New System.Drawing.Point(644, 392)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(75, 23)
    Me.btnClose.TabIndex = 5
    Me.btnClose.Text = "Close"
    '
    'btnEditFoodDistributionItem
    '
    Me.btnEditFoodDistributionItem.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnEditFoodDistributionItem.Location = New System.Drawing.Point(104, 392)
    Me.btnEditFoodDistributionItem.Name = "btnEditFoodDistributionItem"
    Me.btnEditFoodDistributionItem.Size = New System.Drawing.Size(75, 23)
    Me.btnEditFoodDistributionItem.TabIndex = 3
    Me.btnEditFoodDistributionItem.Text = "&Edit..."
    '
    'btnAddFoodDistributionItem
    '
    Me.btnAddFoodDistributionItem.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnAddFoodDistributionItem.Location = New System.Drawing.Point(24, 392)
    Me.btnAddFoodDistributionItem.Name = "btnAddFoodDistributionItem"
    Me.btnAddFoodDistributionItem.Size = New System.Drawing.Size(75, 23)
    Me.btnAddFoodDistributionItem.TabIndex = 2
    Me.btnAddFoodDistributionItem.Text = "&Add..."
    '
    'grpFoodDistributionItems
    '
    Me.grpFoodDistributionItems.Controls.Add(Me.dgFoodDistributionItems)
    Me.grpFoodDistributionItems.Location = New System.Drawing.Point(8, 8)
    Me.grpFoodDistributionItems.Name = "grpFoodDistributionItems"
    Me.grpFoodDistributionItems.Size = New System.Drawing.Size(722, 376)
    Me.grpFoodDistributionItems.TabIndex = 0
    Me.grpFoodDistributionItems.TabStop = False
    Me.grpFoodDistributionItems.Text = "Food Distribution Items"
    '
    'dgFoodDistributionItems
    '
    Me.dgFoodDistributionItems.AllowNavigation = False
    Me.dgFoodDistributionItems.AllowSorting = False
    Me.dgFoodDistributionItems.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
    Me.dgFoodDistributionItems.CaptionVisible = False
    Me.dgFoodDistributionItems.DataMember = ""
    Me.dgFoodDistributionItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
    Me.dgFoodDistributionItems.Location = New System.Drawing.Point(8, 16)
    Me.dgFoodDistributionItems.Mode = WIC.Windows.Common.SelectionMode.SingleRow
    Me.dgFoodDistributionItems.Name = "dgFoodDistributionItems"
    Me.dgFoodDistributionItems.RowHeadersVisible = False
    Me.dgFoodDistributionItems.Size = New System.Drawing.Size(703, 352)
    Me.dgFoodDistributionItems.TabIndex = 1
    '
    'frmFoodDistributionItems
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(732, 440)
    Me.Controls.Add(Me.grpFoodDistributionItems)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.btnEditFoodDistributionItem)
    Me.Controls.Add(Me.btnAddFoodDistributionItem)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmFoodDistributionItems"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "frmFoodDistributionItems"
    Me.grpFoodDistributionItems.ResumeLayout(False)
    CType(Me.dgFoodDistributionItems, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
