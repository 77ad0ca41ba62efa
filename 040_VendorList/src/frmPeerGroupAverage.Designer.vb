<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupAverage
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblPeerGroupDescriptionValue = New System.Windows.Forms.Label()
        Me.lblPeerGroupDescriptionText = New System.Windows.Forms.Label()
        Me.lblPercentOverText = New System.Windows.Forms.Label()
        Me.lblPercentOverValue = New System.Windows.Forms.Label()
        Me.grpFoodItem = New System.Windows.Forms.GroupBox()
        Me.dgdFoodItem = New System.Windows.Forms.DataGridView()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnRecalculatePrices = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpFoodItem.SuspendLayout()
        CType(Me.dgdFoodItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPeerGroupDescriptionValue
        '
        Me.lblPeerGroupDescriptionValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPeerGroupDescriptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeerGroupDescriptionValue.Location = New System.Drawing.Point(136, 12)
        Me.lblPeerGroupDescriptionValue.Name = "lblPeerGroupDescriptionValue"
        Me.lblPeerGroupDescriptionValue.Size = New System.Drawing.Size(602, 23)
        Me.lblPeerGroupDescriptionValue.TabIndex = 1
        Me.lblPeerGroupDescriptionValue.Text = "GROCERY SMALL"
        Me.lblPeerGroupDescriptionValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPeerGroupDescriptionText
        '
        Me.lblPeerGroupDescriptionText.Location = New System.Drawing.Point(8, 12)
        Me.lblPeerGroupDescriptionText.Name = "lblPeerGroupDescriptionText"
        Me.lblPeerGroupDescriptionText.Size = New System.Drawing.Size(124, 23)
        Me.lblPeerGroupDescriptionText.TabIndex = 0
        Me.lblPeerGroupDescriptionText.Text = "Peer Group"
        Me.lblPeerGroupDescriptionText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercentOverText
        '
        Me.lblPercentOverText.Location = New System.Drawing.Point(8, 36)
        Me.lblPercentOverText.Name = "lblPercentOverText"
        Me.lblPercentOverText.Size = New System.Drawing.Size(124, 23)
        Me.lblPercentOverText.TabIndex = 2
        Me.lblPercentOverText.Text = "Percent Over"
        Me.lblPercentOverText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercentOverValue
        '
        Me.lblPercentOverValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPercentOverValue.Location = New System.Drawing.Point(136, 36)
        Me.lblPercentOverValue.Name = "lblPercentOverValue"
        Me.lblPercentOverValue.Size = New System.Drawing.Size(64, 23)
        Me.lblPercentOverValue.TabIndex = 3
        Me.lblPercentOverValue.Text = "10%"
        Me.lblPercentOverValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpFoodItem
        '
        Me.grpFoodItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFoodItem.Controls.Add(Me.dgdFoodItem)
        Me.grpFoodItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodItem.Location = New System.Drawing.Point(8, 64)
        Me.grpFoodItem.Name = "grpFoodItem"
        Me.grpFoodItem.Size = New System.Drawing.Size(736, 409)
        Me.grpFoodItem.TabIndex = 4
        Me.grpFoodItem.TabStop = False
        Me.grpFoodItem.Text = "Distribution Items"
        '
        'dgdFoodItem
        '
        Me.dgdFoodItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgdFoodItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgdFoodItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgdFoodItem.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgdFoodItem.Location = New System.Drawing.Point(4, 14)
        Me.dgdFoodItem.Name = "dgdFoodItem"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgdFoodItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgdFoodItem.Size = New System.Drawing.Size(728, 385)
        Me.dgdFoodItem.StandardTab = True
        Me.dgdFoodItem.TabIndex = 2
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(8, 485)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "&Print"
        '
        'btnRecalculatePrices
        '
        Me.btnRecalculatePrices.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRecalculatePrices.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRecalculatePrices.Location = New System.Drawing.Point(88, 485)
        Me.btnRecalculatePrices.Name = "btnRecalculatePrices"
        Me.btnRecalculatePrices.Size = New System.Drawing.Size(104, 23)
        Me.btnRecalculatePrices.TabIndex = 6
        Me.btnRecalculatePrices.Text = "&Recalculate Prices"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(668, 485)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(587, 485)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'frmPeerGroupAverage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(750, 515)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRecalculatePrices)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.grpFoodItem)
        Me.Controls.Add(Me.lblPercentOverValue)
        Me.Controls.Add(Me.lblPercentOverText)
        Me.Controls.Add(Me.lblPeerGroupDescriptionValue)
        Me.Controls.Add(Me.lblPeerGroupDescriptionText)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Peer_Group_Average_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(758, 552)
        Me.Name = "frmPeerGroupAverage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peer Group Average"
        Me.grpFoodItem.ResumeLayout(False)
        CType(Me.dgdFoodItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFoodItem As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnRecalculatePrices As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPeerGroupDescriptionValue As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroupDescriptionText As System.Windows.Forms.Label
    Friend WithEvents lblPercentOverText As System.Windows.Forms.Label
    Friend WithEvents lblPercentOverValue As System.Windows.Forms.Label
    Friend WithEvents dgdFoodItem As System.Windows.Forms.DataGridView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
