<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodBasketItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents chkIncludeInFoodBasket As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFoodItemIDValue As System.Windows.Forms.Label
    Friend WithEvents lblFoodItemIDText As System.Windows.Forms.Label
    Friend WithEvents lblDescriptionValue As System.Windows.Forms.Label
    Friend WithEvents lblDescriptionText As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFoodItemIDValue = New System.Windows.Forms.Label
        Me.lblFoodItemIDText = New System.Windows.Forms.Label
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.lblDescriptionValue = New System.Windows.Forms.Label
        Me.lblDescriptionText = New System.Windows.Forms.Label
        Me.chkIncludeInFoodBasket = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblFoodItemIDValue
        '
        Me.lblFoodItemIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFoodItemIDValue.Location = New System.Drawing.Point(124, 10)
        Me.lblFoodItemIDValue.Name = "lblFoodItemIDValue"
        Me.lblFoodItemIDValue.Size = New System.Drawing.Size(73, 22)
        Me.lblFoodItemIDValue.TabIndex = 1
        Me.lblFoodItemIDValue.Text = "405"
        Me.lblFoodItemIDValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFoodItemIDText
        '
        Me.lblFoodItemIDText.Location = New System.Drawing.Point(8, 10)
        Me.lblFoodItemIDText.Name = "lblFoodItemIDText"
        Me.lblFoodItemIDText.Size = New System.Drawing.Size(110, 23)
        Me.lblFoodItemIDText.TabIndex = 0
        Me.lblFoodItemIDText.Text = "Distribution Item ID"
        Me.lblFoodItemIDText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(124, 36)
        Me.txtQuantity.MaxLength = 3
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(32, 20)
        Me.txtQuantity.TabIndex = 3
        Me.txtQuantity.Tag = "Quantity"
        '
        'lblQuantity
        '
        Me.lblQuantity.Location = New System.Drawing.Point(8, 36)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(110, 23)
        Me.lblQuantity.TabIndex = 2
        Me.lblQuantity.Text = "Quantity"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescriptionValue
        '
        Me.lblDescriptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDescriptionValue.Location = New System.Drawing.Point(124, 60)
        Me.lblDescriptionValue.Name = "lblDescriptionValue"
        Me.lblDescriptionValue.Size = New System.Drawing.Size(444, 24)
        Me.lblDescriptionValue.TabIndex = 5
        Me.lblDescriptionValue.Text = "6 PACK (6 OZ) CANS WIC JUICE"
        Me.lblDescriptionValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescriptionText
        '
        Me.lblDescriptionText.Location = New System.Drawing.Point(8, 60)
        Me.lblDescriptionText.Name = "lblDescriptionText"
        Me.lblDescriptionText.Size = New System.Drawing.Size(110, 23)
        Me.lblDescriptionText.TabIndex = 4
        Me.lblDescriptionText.Text = "Description"
        Me.lblDescriptionText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIncludeInFoodBasket
        '
        Me.chkIncludeInFoodBasket.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIncludeInFoodBasket.Location = New System.Drawing.Point(124, 88)
        Me.chkIncludeInFoodBasket.Name = "chkIncludeInFoodBasket"
        Me.chkIncludeInFoodBasket.Size = New System.Drawing.Size(140, 20)
        Me.chkIncludeInFoodBasket.TabIndex = 6
        Me.chkIncludeInFoodBasket.Tag = "IncludeFoodBasket"
        Me.chkIncludeInFoodBasket.Text = "Include in Food Basket"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(496, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(416, 120)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'frmFoodBasketItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(580, 149)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkIncludeInFoodBasket)
        Me.Controls.Add(Me.lblDescriptionValue)
        Me.Controls.Add(Me.lblDescriptionText)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.lblFoodItemIDValue)
        Me.Controls.Add(Me.lblFoodItemIDText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Edit_Food_Basket_Item_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodBasketItem"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Food Basket"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
