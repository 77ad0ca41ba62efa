<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostContainmentVerification
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblVendorID = New System.Windows.Forms.Label()
        Me.lblVendor = New System.Windows.Forms.Label()
        Me.cboPeerGroups = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblPercentOverAverage = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblOverAverageCount = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblPriceCount = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvFoodItems = New WIC.Windows.Common.EditableDataGridView()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAvgPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSurveyPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPlusMinus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnApprove = New System.Windows.Forms.Button()
        Me.btnDeny = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblPeerGroup = New System.Windows.Forms.Label()
        Me.chkSendLetter = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvFoodItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vendor ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Vendor"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Peer Group"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorID
        '
        Me.lblVendorID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorID.Location = New System.Drawing.Point(91, 28)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(106, 23)
        Me.lblVendorID.TabIndex = 3
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendor
        '
        Me.lblVendor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendor.Location = New System.Drawing.Point(91, 53)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(328, 23)
        Me.lblVendor.TabIndex = 4
        Me.lblVendor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPeerGroups
        '
        Me.cboPeerGroups.DisplayMember = "Description"
        Me.cboPeerGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeerGroups.FormattingEnabled = True
        Me.cboPeerGroups.Location = New System.Drawing.Point(397, 78)
        Me.cboPeerGroups.Name = "cboPeerGroups"
        Me.cboPeerGroups.Size = New System.Drawing.Size(39, 21)
        Me.cboPeerGroups.TabIndex = 5
        Me.cboPeerGroups.ValueMember = "PeerGroupCode"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.lblPriceCount)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(472, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 110)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Summary"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblPercentOverAverage)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.lblOverAverageCount)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(217, 64)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Over Peer Group Average"
        '
        'lblPercentOverAverage
        '
        Me.lblPercentOverAverage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPercentOverAverage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPercentOverAverage.Location = New System.Drawing.Point(170, 38)
        Me.lblPercentOverAverage.Name = "lblPercentOverAverage"
        Me.lblPercentOverAverage.Size = New System.Drawing.Size(41, 23)
        Me.lblPercentOverAverage.TabIndex = 20
        Me.lblPercentOverAverage.Text = "0.0 %"
        Me.lblPercentOverAverage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(97, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 20)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Percent"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOverAverageCount
        '
        Me.lblOverAverageCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOverAverageCount.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOverAverageCount.Location = New System.Drawing.Point(149, 16)
        Me.lblOverAverageCount.Name = "lblOverAverageCount"
        Me.lblOverAverageCount.Size = New System.Drawing.Size(41, 23)
        Me.lblOverAverageCount.TabIndex = 18
        Me.lblOverAverageCount.Text = "0"
        Me.lblOverAverageCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(97, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 23)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Number"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPriceCount
        '
        Me.lblPriceCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPriceCount.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPriceCount.Location = New System.Drawing.Point(179, 16)
        Me.lblPriceCount.Name = "lblPriceCount"
        Me.lblPriceCount.Size = New System.Drawing.Size(41, 23)
        Me.lblPriceCount.TabIndex = 13
        Me.lblPriceCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(178, 23)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Total Prices"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgvFoodItems)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(694, 225)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Food Items"
        '
        'dgvFoodItems
        '
        Me.dgvFoodItems.AllowUserToAddRows = False
        Me.dgvFoodItems.AllowUserToDeleteRows = False
        Me.dgvFoodItems.AllowUserToResizeColumns = True
        Me.dgvFoodItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFoodItems.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFoodItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFoodItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescription, Me.colAvgPrice, Me.colSurveyPrice, Me.colPlusMinus})
        Me.dgvFoodItems.Location = New System.Drawing.Point(12, 19)
        Me.dgvFoodItems.Name = "dgvFoodItems"
        Me.dgvFoodItems.NonEditColor = System.Drawing.Color.White
        Me.dgvFoodItems.ReadOnly = True
        Me.dgvFoodItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFoodItems.Size = New System.Drawing.Size(674, 192)
        Me.dgvFoodItems.SuppressDataErrors = False
        Me.dgvFoodItems.TabIndex = 0
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Description"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.colDescription.DefaultCellStyle = DataGridViewCellStyle2
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescription.Width = 400
        '
        'colAvgPrice
        '
        Me.colAvgPrice.DataPropertyName = "Average"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colAvgPrice.DefaultCellStyle = DataGridViewCellStyle3
        Me.colAvgPrice.HeaderText = "Average Price"
        Me.colAvgPrice.Name = "colAvgPrice"
        Me.colAvgPrice.ReadOnly = True
        Me.colAvgPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAvgPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAvgPrice.Width = 95
        '
        'colSurveyPrice
        '
        Me.colSurveyPrice.DataPropertyName = "SurveyPrice"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colSurveyPrice.DefaultCellStyle = DataGridViewCellStyle4
        Me.colSurveyPrice.HeaderText = "Survey Price"
        Me.colSurveyPrice.Name = "colSurveyPrice"
        Me.colSurveyPrice.ReadOnly = True
        Me.colSurveyPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSurveyPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSurveyPrice.Width = 90
        '
        'colPlusMinus
        '
        Me.colPlusMinus.DataPropertyName = "PercentDifference"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Format = "P1"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colPlusMinus.DefaultCellStyle = DataGridViewCellStyle5
        Me.colPlusMinus.HeaderText = "(+/-)%"
        Me.colPlusMinus.Name = "colPlusMinus"
        Me.colPlusMinus.ReadOnly = True
        Me.colPlusMinus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPlusMinus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPlusMinus.Width = 50
        '
        'btnApprove
        '
        Me.btnApprove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApprove.Location = New System.Drawing.Point(465, 359)
        Me.btnApprove.Name = "btnApprove"
        Me.btnApprove.Size = New System.Drawing.Size(75, 23)
        Me.btnApprove.TabIndex = 1
        Me.btnApprove.Text = "Approve"
        Me.btnApprove.UseVisualStyleBackColor = True
        '
        'btnDeny
        '
        Me.btnDeny.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeny.Location = New System.Drawing.Point(546, 359)
        Me.btnDeny.Name = "btnDeny"
        Me.btnDeny.Size = New System.Drawing.Size(75, 23)
        Me.btnDeny.TabIndex = 8
        Me.btnDeny.Text = "Deny"
        Me.btnDeny.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(627, 359)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeerGroup.Location = New System.Drawing.Point(91, 78)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(328, 23)
        Me.lblPeerGroup.TabIndex = 10
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSendLetter
        '
        Me.chkSendLetter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSendLetter.AutoSize = True
        Me.chkSendLetter.Location = New System.Drawing.Point(18, 365)
        Me.chkSendLetter.Name = "chkSendLetter"
        Me.chkSendLetter.Size = New System.Drawing.Size(81, 17)
        Me.chkSendLetter.TabIndex = 11
        Me.chkSendLetter.Text = "Send Letter"
        Me.chkSendLetter.UseVisualStyleBackColor = True
        '
        'frmCostContainmentVerification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(714, 401)
        Me.Controls.Add(Me.chkSendLetter)
        Me.Controls.Add(Me.lblPeerGroup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDeny)
        Me.Controls.Add(Me.btnApprove)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cboPeerGroups)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(687, 428)
        Me.Name = "frmCostContainmentVerification"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cost Containment Verification"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvFoodItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents cboPeerGroups As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPriceCount As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvFoodItems As Common.EditableDataGridView
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAvgPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSurveyPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPlusMinus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnApprove As System.Windows.Forms.Button
    Friend WithEvents btnDeny As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Public WithEvents chkSendLetter As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPercentOverAverage As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblOverAverageCount As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
