<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMARApproval
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.dgvMARApprovals = New System.Windows.Forms.DataGridView
        Me.peergroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ApproveDeny = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.PeerGroupName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Subcat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubcategoryDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UPCCD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UOM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UPCDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurrentMAR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewMAR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PctChange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CategoryMAR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AveragePrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPercentTolerance = New System.Windows.Forms.Label
        Me.grpMultipleUpdate = New System.Windows.Forms.GroupBox
        Me.btnApproveDeny = New System.Windows.Forms.Button
        Me.cboApproveDeny = New System.Windows.Forms.ComboBox
        Me.lblApproveDeny = New System.Windows.Forms.Label
        Me.lblPeerGroup = New System.Windows.Forms.Label
        Me.cboPeerGroup = New System.Windows.Forms.ComboBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblSubCategory = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.cboSubCategory = New System.Windows.Forms.ComboBox
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnExcelExport = New System.Windows.Forms.Button
        CType(Me.dgvMARApprovals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMultipleUpdate.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        '
        'dgvMARApprovals
        '
        Me.dgvMARApprovals.AllowUserToAddRows = False
        Me.dgvMARApprovals.AllowUserToDeleteRows = False
        Me.dgvMARApprovals.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMARApprovals.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMARApprovals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMARApprovals.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.peergroup, Me.Selected, Me.ApproveDeny, Me.PeerGroupName, Me.Cat, Me.Subcat, Me.SubcategoryDesc, Me.UPCCD, Me.Quantity, Me.UOM, Me.UPCDescription, Me.CurrentMAR, Me.NewMAR, Me.PctChange, Me.CategoryMAR, Me.AveragePrice})
        Me.dgvMARApprovals.Location = New System.Drawing.Point(5, 112)
        Me.dgvMARApprovals.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvMARApprovals.Name = "dgvMARApprovals"
        Me.dgvMARApprovals.RowHeadersVisible = False
        Me.dgvMARApprovals.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvMARApprovals.Size = New System.Drawing.Size(980, 283)
        Me.dgvMARApprovals.StandardTab = True
        Me.dgvMARApprovals.TabIndex = 3
        '
        'peergroup
        '
        Me.peergroup.DataPropertyName = "peergroup"
        Me.peergroup.HeaderText = "Peer Group CD"
        Me.peergroup.MinimumWidth = 2
        Me.peergroup.Name = "peergroup"
        Me.peergroup.ReadOnly = True
        Me.peergroup.Visible = False
        Me.peergroup.Width = 2
        '
        'Selected
        '
        Me.Selected.DataPropertyName = "Selected"
        Me.Selected.FalseValue = "False"
        Me.Selected.HeaderText = ""
        Me.Selected.IndeterminateValue = ""
        Me.Selected.Name = "Selected"
        Me.Selected.TrueValue = "True"
        Me.Selected.Width = 25
        '
        'ApproveDeny
        '
        Me.ApproveDeny.DataPropertyName = "Approved"
        Me.ApproveDeny.HeaderText = "Approve/ Deny"
        Me.ApproveDeny.Items.AddRange(New Object() {"", "Approve", "Deny"})
        Me.ApproveDeny.Name = "ApproveDeny"
        Me.ApproveDeny.Width = 70
        '
        'PeerGroupName
        '
        Me.PeerGroupName.DataPropertyName = "PeerGroupName"
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Gainsboro
        Me.PeerGroupName.DefaultCellStyle = DataGridViewCellStyle12
        Me.PeerGroupName.HeaderText = "Peer Group"
        Me.PeerGroupName.Name = "PeerGroupName"
        Me.PeerGroupName.ReadOnly = True
        Me.PeerGroupName.Width = 90
        '
        'Cat
        '
        Me.Cat.DataPropertyName = "Cat"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        Me.Cat.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cat.HeaderText = "Cat"
        Me.Cat.MinimumWidth = 2
        Me.Cat.Name = "Cat"
        Me.Cat.ReadOnly = True
        Me.Cat.Visible = False
        Me.Cat.Width = 2
        '
        'Subcat
        '
        Me.Subcat.DataPropertyName = "Subcat"
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Gainsboro
        Me.Subcat.DefaultCellStyle = DataGridViewCellStyle13
        Me.Subcat.HeaderText = "Subcat"
        Me.Subcat.MinimumWidth = 2
        Me.Subcat.Name = "Subcat"
        Me.Subcat.ReadOnly = True
        Me.Subcat.Visible = False
        Me.Subcat.Width = 2
        '
        'SubcategoryDesc
        '
        Me.SubcategoryDesc.DataPropertyName = "SubcategoryDesc"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Gainsboro
        Me.SubcategoryDesc.DefaultCellStyle = DataGridViewCellStyle14
        Me.SubcategoryDesc.HeaderText = "Subcategory"
        Me.SubcategoryDesc.Name = "SubcategoryDesc"
        Me.SubcategoryDesc.ReadOnly = True
        Me.SubcategoryDesc.Width = 180
        '
        'UPCCD
        '
        Me.UPCCD.DataPropertyName = "UPCCD"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        Me.UPCCD.DefaultCellStyle = DataGridViewCellStyle3
        Me.UPCCD.HeaderText = "UPC"
        Me.UPCCD.Name = "UPCCD"
        Me.UPCCD.ReadOnly = True
        Me.UPCCD.Width = 90
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle15
        Me.Quantity.HeaderText = "Qty"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.Width = 35
        '
        'UOM
        '
        Me.UOM.DataPropertyName = "UOM"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gainsboro
        Me.UOM.DefaultCellStyle = DataGridViewCellStyle4
        Me.UOM.HeaderText = "UOM"
        Me.UOM.Name = "UOM"
        Me.UOM.ReadOnly = True
        Me.UOM.Width = 40
        '
        'UPCDescription
        '
        Me.UPCDescription.DataPropertyName = "UPCDescription"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        Me.UPCDescription.DefaultCellStyle = DataGridViewCellStyle5
        Me.UPCDescription.HeaderText = "Description"
        Me.UPCDescription.Name = "UPCDescription"
        Me.UPCDescription.ReadOnly = True
        Me.UPCDescription.Width = 180
        '
        'CurrentMAR
        '
        Me.CurrentMAR.DataPropertyName = "CurrentMAR"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle16.Format = "C2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.CurrentMAR.DefaultCellStyle = DataGridViewCellStyle16
        Me.CurrentMAR.HeaderText = "Current MAR"
        Me.CurrentMAR.Name = "CurrentMAR"
        Me.CurrentMAR.ReadOnly = True
        Me.CurrentMAR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CurrentMAR.Width = 50
        '
        'NewMAR
        '
        Me.NewMAR.DataPropertyName = "NewMAR"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.NewMAR.DefaultCellStyle = DataGridViewCellStyle6
        Me.NewMAR.HeaderText = "New MAR"
        Me.NewMAR.Name = "NewMAR"
        Me.NewMAR.ReadOnly = True
        Me.NewMAR.Width = 50
        '
        'PctChange
        '
        Me.PctChange.DataPropertyName = "PctChange"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Gainsboro
        Me.PctChange.DefaultCellStyle = DataGridViewCellStyle17
        Me.PctChange.HeaderText = "+/-"
        Me.PctChange.Name = "PctChange"
        Me.PctChange.ReadOnly = True
        Me.PctChange.Width = 35
        '
        'CategoryMAR
        '
        Me.CategoryMAR.DataPropertyName = "CategoryMAR"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle18.Format = "C2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.CategoryMAR.DefaultCellStyle = DataGridViewCellStyle18
        Me.CategoryMAR.HeaderText = "Category MAR"
        Me.CategoryMAR.Name = "CategoryMAR"
        Me.CategoryMAR.ReadOnly = True
        Me.CategoryMAR.Width = 55
        '
        'AveragePrice
        '
        Me.AveragePrice.DataPropertyName = "AveragePrice"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle19.Format = "C2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.AveragePrice.DefaultCellStyle = DataGridViewCellStyle19
        Me.AveragePrice.HeaderText = "Average Price"
        Me.AveragePrice.Name = "AveragePrice"
        Me.AveragePrice.ReadOnly = True
        Me.AveragePrice.Width = 55
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(779, 420)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(878, 420)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(598, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "The UPC maximum prices below were flagged because the newly calculated MAR varied " & _
            "too much from the current definition."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(270, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Make the approval determination and save your choice."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(645, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Percentage Tolerance"
        '
        'lblPercentTolerance
        '
        Me.lblPercentTolerance.AutoSize = True
        Me.lblPercentTolerance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPercentTolerance.Location = New System.Drawing.Point(762, 29)
        Me.lblPercentTolerance.Name = "lblPercentTolerance"
        Me.lblPercentTolerance.Size = New System.Drawing.Size(21, 13)
        Me.lblPercentTolerance.TabIndex = 6
        Me.lblPercentTolerance.Text = "?%"
        '
        'grpMultipleUpdate
        '
        Me.grpMultipleUpdate.Controls.Add(Me.btnApproveDeny)
        Me.grpMultipleUpdate.Controls.Add(Me.cboApproveDeny)
        Me.grpMultipleUpdate.Controls.Add(Me.lblApproveDeny)
        Me.grpMultipleUpdate.Location = New System.Drawing.Point(5, 402)
        Me.grpMultipleUpdate.Name = "grpMultipleUpdate"
        Me.grpMultipleUpdate.Size = New System.Drawing.Size(395, 50)
        Me.grpMultipleUpdate.TabIndex = 4
        Me.grpMultipleUpdate.TabStop = False
        Me.grpMultipleUpdate.Text = "Multiple Update"
        '
        'btnApproveDeny
        '
        Me.btnApproveDeny.Location = New System.Drawing.Point(236, 17)
        Me.btnApproveDeny.Name = "btnApproveDeny"
        Me.btnApproveDeny.Size = New System.Drawing.Size(133, 23)
        Me.btnApproveDeny.TabIndex = 2
        Me.btnApproveDeny.Text = "&Update Selected Rows"
        Me.btnApproveDeny.UseVisualStyleBackColor = True
        '
        'cboApproveDeny
        '
        Me.cboApproveDeny.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboApproveDeny.FormattingEnabled = True
        Me.cboApproveDeny.Items.AddRange(New Object() {"", "Approve", "Deny"})
        Me.cboApproveDeny.Location = New System.Drawing.Point(104, 18)
        Me.cboApproveDeny.Name = "cboApproveDeny"
        Me.cboApproveDeny.Size = New System.Drawing.Size(121, 21)
        Me.cboApproveDeny.TabIndex = 1
        '
        'lblApproveDeny
        '
        Me.lblApproveDeny.AutoSize = True
        Me.lblApproveDeny.Location = New System.Drawing.Point(16, 22)
        Me.lblApproveDeny.Name = "lblApproveDeny"
        Me.lblApproveDeny.Size = New System.Drawing.Size(77, 13)
        Me.lblApproveDeny.TabIndex = 0
        Me.lblApproveDeny.Text = "Approve/Deny"
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.AutoSize = True
        Me.lblPeerGroup.Location = New System.Drawing.Point(5, 58)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(61, 13)
        Me.lblPeerGroup.TabIndex = 8
        Me.lblPeerGroup.Text = "Peer Group"
        '
        'cboPeerGroup
        '
        Me.cboPeerGroup.FormattingEnabled = True
        Me.cboPeerGroup.Location = New System.Drawing.Point(5, 76)
        Me.cboPeerGroup.Name = "cboPeerGroup"
        Me.cboPeerGroup.Size = New System.Drawing.Size(138, 21)
        Me.cboPeerGroup.TabIndex = 0
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(201, 58)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 10
        Me.lblCategory.Text = "Category"
        '
        'lblSubCategory
        '
        Me.lblSubCategory.AutoSize = True
        Me.lblSubCategory.Location = New System.Drawing.Point(502, 58)
        Me.lblSubCategory.Name = "lblSubCategory"
        Me.lblSubCategory.Size = New System.Drawing.Size(67, 13)
        Me.lblSubCategory.TabIndex = 11
        Me.lblSubCategory.Text = "Subcategory"
        '
        'cboCategory
        '
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(201, 76)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(243, 21)
        Me.cboCategory.TabIndex = 1
        '
        'cboSubCategory
        '
        Me.cboSubCategory.FormattingEnabled = True
        Me.cboSubCategory.Location = New System.Drawing.Point(502, 76)
        Me.cboSubCategory.Name = "cboSubCategory"
        Me.cboSubCategory.Size = New System.Drawing.Size(359, 21)
        Me.cboSubCategory.TabIndex = 2
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "peergroup"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Peer Group CD"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Approved"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "N"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "A"
        Me.DataGridViewCheckBoxColumn1.IndeterminateValue = "N"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.TrueValue = "Y"
        Me.DataGridViewCheckBoxColumn1.Width = 25
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.HeaderText = "Approve/ Deny"
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"", "Approve", "Deny"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "PeerGroupName"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Peer Group"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Cat"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cat"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Subcat"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Subcat"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "SubcategoryDesc"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Subcategory"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 225
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "UPCCD"
        Me.DataGridViewTextBoxColumn6.HeaderText = "UPC"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 90
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Quantity"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn7.HeaderText = "Qty"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 55
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "UOM"
        Me.DataGridViewTextBoxColumn8.HeaderText = "UOM"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "UPCDescription"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 210
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "CurrentMAR"
        DataGridViewCellStyle21.Format = "C2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn10.HeaderText = "Current MAR"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "NewMAR"
        DataGridViewCellStyle22.Format = "C2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn11.HeaderText = "New MAR"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "PctChange"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "C2"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn12.HeaderText = "+/-"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 40
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "CategoryMAR"
        DataGridViewCellStyle24.Format = "C2"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn13.HeaderText = "Category MAR"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 55
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "AveragePrice"
        DataGridViewCellStyle25.Format = "C2"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn14.HeaderText = "Average price"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'btnExcelExport
        '
        Me.btnExcelExport.Location = New System.Drawing.Point(410, 420)
        Me.btnExcelExport.Name = "btnExcelExport"
        Me.btnExcelExport.Size = New System.Drawing.Size(95, 23)
        Me.btnExcelExport.TabIndex = 5
        Me.btnExcelExport.Text = "&Export to Excel"
        Me.btnExcelExport.UseVisualStyleBackColor = True
        '
        'frmMARApproval
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(989, 470)
        Me.Controls.Add(Me.btnExcelExport)
        Me.Controls.Add(Me.cboSubCategory)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.lblSubCategory)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.cboPeerGroup)
        Me.Controls.Add(Me.lblPeerGroup)
        Me.Controls.Add(Me.grpMultipleUpdate)
        Me.Controls.Add(Me.lblPercentTolerance)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dgvMARApprovals)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMARApproval"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Approve New MAR Prices"
        CType(Me.dgvMARApprovals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMultipleUpdate.ResumeLayout(False)
        Me.grpMultipleUpdate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvMARApprovals As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPercentTolerance As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpMultipleUpdate As System.Windows.Forms.GroupBox
    Friend WithEvents btnApproveDeny As System.Windows.Forms.Button
    Friend WithEvents cboApproveDeny As System.Windows.Forms.ComboBox
    Friend WithEvents lblApproveDeny As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents cboPeerGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblSubCategory As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents peergroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ApproveDeny As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PeerGroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subcat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubcategoryDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UPCCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UPCDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentMAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewMAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PctChange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CategoryMAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AveragePrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnExcelExport As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
