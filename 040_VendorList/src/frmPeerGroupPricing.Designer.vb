Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupPricing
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

    Friend WithEvents grpPeerGroupPricing As WIC.Windows.Common.GroupBox
    Friend WithEvents btnFoodBasket As System.Windows.Forms.Button
    Friend WithEvents btnPeerGroupAverage As System.Windows.Forms.Button
    Friend WithEvents btnRecalculation As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgdPeerGroupPricing As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpPeerGroupPricing = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgdPeerGroupPricing = New WIC.Windows.Common.DataGrid()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnFoodBasket = New System.Windows.Forms.Button()
        Me.btnPeerGroupAverage = New System.Windows.Forms.Button()
        Me.btnRecalculation = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpPeerGroupPricing.SuspendLayout()
        CType(Me.dgdPeerGroupPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpPeerGroupPricing
        '
        Me.grpPeerGroupPricing.Controls.Add(Me.dgdPeerGroupPricing)
        Me.grpPeerGroupPricing.Controls.Add(Me.btnAdd)
        Me.grpPeerGroupPricing.Controls.Add(Me.btnEdit)
        Me.grpPeerGroupPricing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPeerGroupPricing.Location = New System.Drawing.Point(4, 4)
        Me.grpPeerGroupPricing.Name = "grpPeerGroupPricing"
        Me.grpPeerGroupPricing.Size = New System.Drawing.Size(352, 350)
        Me.grpPeerGroupPricing.TabIndex = 0
        Me.grpPeerGroupPricing.TabStop = False
        Me.grpPeerGroupPricing.Text = Title
        '
        'dgdPeerGroupPricing
        '
        Me.dgdPeerGroupPricing.AllowNavigation = False
        Me.dgdPeerGroupPricing.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgdPeerGroupPricing.CaptionVisible = False
        Me.dgdPeerGroupPricing.DataMember = ""
        Me.dgdPeerGroupPricing.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgdPeerGroupPricing.Location = New System.Drawing.Point(6, 16)
        Me.dgdPeerGroupPricing.Mode = WIC.Windows.Common.SelectionMode.Single
        Me.dgdPeerGroupPricing.Name = "dgdPeerGroupPricing"
        Me.dgdPeerGroupPricing.RowHeadersVisible = False
        Me.dgdPeerGroupPricing.Size = New System.Drawing.Size(338, 287)
        Me.dgdPeerGroupPricing.TabIndex = 1
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(186, 312)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add..."
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(268, 312)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit..."
        '
        'btnFoodBasket
        '
        Me.btnFoodBasket.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFoodBasket.Location = New System.Drawing.Point(360, 12)
        Me.btnFoodBasket.Name = "btnFoodBasket"
        Me.btnFoodBasket.Size = New System.Drawing.Size(124, 23)
        Me.btnFoodBasket.TabIndex = 5
        Me.btnFoodBasket.Text = "&Food Basket..."
        '
        'btnPeerGroupAverage
        '
        Me.btnPeerGroupAverage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPeerGroupAverage.Location = New System.Drawing.Point(360, 40)
        Me.btnPeerGroupAverage.Name = "btnPeerGroupAverage"
        Me.btnPeerGroupAverage.Size = New System.Drawing.Size(124, 23)
        Me.btnPeerGroupAverage.TabIndex = 6
        Me.btnPeerGroupAverage.Text = "Peer &Group Average..."
        '
        'btnRecalculation
        '
        Me.btnRecalculation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRecalculation.Location = New System.Drawing.Point(360, 84)
        Me.btnRecalculation.Name = "btnRecalculation"
        Me.btnRecalculation.Size = New System.Drawing.Size(124, 23)
        Me.btnRecalculation.TabIndex = 7
        Me.btnRecalculation.Text = "&Recalculation"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(376, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'frmPeerGroupPricing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(492, 360)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRecalculation)
        Me.Controls.Add(Me.btnPeerGroupAverage)
        Me.Controls.Add(Me.btnFoodBasket)
        Me.Controls.Add(Me.grpPeerGroupPricing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Peer_Group_Pricing_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroupPricing"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.grpPeerGroupPricing.ResumeLayout(False)
        CType(Me.dgdPeerGroupPricing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
