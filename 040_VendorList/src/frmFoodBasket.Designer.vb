Partial Class frmFoodBasket
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents grpFoodBasket As System.Windows.Forms.GroupBox
    Friend WithEvents dgdFoodBasket As WIC.Windows.Common.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.grpFoodBasket = New System.Windows.Forms.GroupBox
        Me.dgdFoodBasket = New WIC.Windows.Common.DataGrid
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPeerGroup = New System.Windows.Forms.Label
        Me.grpFoodBasket.SuspendLayout()
        CType(Me.dgdFoodBasket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(660, 512)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(640, 432)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit..."
        '
        'grpFoodBasket
        '
        Me.grpFoodBasket.Controls.Add(Me.dgdFoodBasket)
        Me.grpFoodBasket.Controls.Add(Me.btnEdit)
        Me.grpFoodBasket.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodBasket.Location = New System.Drawing.Point(8, 32)
        Me.grpFoodBasket.Name = "grpFoodBasket"
        Me.grpFoodBasket.Size = New System.Drawing.Size(728, 468)
        Me.grpFoodBasket.TabIndex = 0
        Me.grpFoodBasket.TabStop = False
        Me.grpFoodBasket.Text = "Food Basket"
        '
        'dgdFoodBasket
        '
        Me.dgdFoodBasket.AllowNavigation = False
        Me.dgdFoodBasket.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgdFoodBasket.CaptionVisible = False
        Me.dgdFoodBasket.DataMember = ""
        Me.dgdFoodBasket.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgdFoodBasket.Location = New System.Drawing.Point(4, 14)
        Me.dgdFoodBasket.Mode = WIC.Windows.Common.SelectionMode.Row
        Me.dgdFoodBasket.Name = "dgdFoodBasket"
        Me.dgdFoodBasket.RowHeadersVisible = False
        Me.dgdFoodBasket.Size = New System.Drawing.Size(720, 410)
        Me.dgdFoodBasket.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Peer Group"
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeerGroup.Location = New System.Drawing.Point(88, 9)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(359, 20)
        Me.lblPeerGroup.TabIndex = 3
        '
        'frmFoodBasket
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(742, 541)
        Me.Controls.Add(Me.lblPeerGroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpFoodBasket)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Food_Basket_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodBasket"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peer Group Food Basket"
        Me.grpFoodBasket.ResumeLayout(False)
        CType(Me.dgdFoodBasket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
