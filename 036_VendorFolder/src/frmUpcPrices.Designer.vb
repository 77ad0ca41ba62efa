<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpcPrices
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgUPC As WIC.Windows.Common.DataGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgUPC = New WIC.Windows.Common.DataGrid()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFoodItem = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.dgUPC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgUPC
        '
        Me.dgUPC.AllowNavigation = False
        Me.dgUPC.AllowSorting = False
        Me.dgUPC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgUPC.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgUPC.CaptionBackColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgUPC.CaptionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgUPC.CaptionVisible = False
        Me.dgUPC.DataMember = ""
        Me.dgUPC.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgUPC.Location = New System.Drawing.Point(16, 48)
        Me.dgUPC.Mode = WIC.Windows.Common.SelectionMode.None
        Me.dgUPC.Name = "dgUPC"
        Me.dgUPC.ReadOnly = True
        Me.dgUPC.Size = New System.Drawing.Size(616, 314)
        Me.dgUPC.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(560, 370)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Close"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Food Distribution Item :"
        '
        'lblFoodItem
        '
        Me.lblFoodItem.Location = New System.Drawing.Point(144, 8)
        Me.lblFoodItem.Name = "lblFoodItem"
        Me.lblFoodItem.Size = New System.Drawing.Size(352, 40)
        Me.lblFoodItem.TabIndex = 4
        Me.lblFoodItem.Text = "One Dozen Eggs"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(504, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Price :"
        '
        'lblPrice
        '
        Me.lblPrice.Location = New System.Drawing.Point(544, 8)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(100, 23)
        Me.lblPrice.TabIndex = 6
        Me.lblPrice.Text = "$1.76"
        '
        'frmUpcPrices
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(648, 400)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFoodItem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgUPC)
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(664, 438)
        Me.Name = "frmUpcPrices"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UPC Prices"
        CType(Me.dgUPC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblFoodItem As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label

End Class
