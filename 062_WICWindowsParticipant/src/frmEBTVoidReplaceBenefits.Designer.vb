<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTVoidReplaceBenefits
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBTVoidReplaceBenefits))
        Me.btnSendEbtData = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblHouseholdId = New System.Windows.Forms.Label()
        Me.lblPrimaryCardholder = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.dgvRemainingBenefits = New System.Windows.Forms.DataGridView()
        Me.PK_Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PK_SubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Food = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Issued = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remaining = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Returned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumParticipants = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DistributionItemId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InitialQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvVoidBenefits = New System.Windows.Forms.DataGridView()
        Me.PK_VoidCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PK_VoidSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VoidUOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VoidDistributionItemId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EbtIssuanceNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FoodInstrumentId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvHouseholdMembers = New System.Windows.Forms.DataGridView()
        Me.StateWicId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MbrName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DOB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhoneNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProxySeqNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProxyTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cardholder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MbrFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MbrLastName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MbrMiddleInitial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DOBChanged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbReissueBenefits = New System.Windows.Forms.CheckBox()
        Me.gbPackageSize = New System.Windows.Forms.GroupBox()
        Me.rbQuarter = New System.Windows.Forms.RadioButton()
        Me.rbHalf = New System.Windows.Forms.RadioButton()
        Me.rbThreeQuarters = New System.Windows.Forms.RadioButton()
        Me.rbFull = New System.Windows.Forms.RadioButton()
        CType(Me.dgvRemainingBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVoidBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvHouseholdMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPackageSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSendEbtData
        '
        Me.btnSendEbtData.Location = New System.Drawing.Point(665, 456)
        Me.btnSendEbtData.Name = "btnSendEbtData"
        Me.btnSendEbtData.Size = New System.Drawing.Size(106, 23)
        Me.btnSendEbtData.TabIndex = 5
        Me.btnSendEbtData.Text = "Send EBT Data"
        Me.btnSendEbtData.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(782, 456)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(325, 226)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(106, 23)
        Me.btnReset.TabIndex = 1
        Me.btnReset.Text = "&Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(167, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Household ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(449, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Primary Cardholder:"
        '
        'lblHouseholdId
        '
        Me.lblHouseholdId.AutoSize = True
        Me.lblHouseholdId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHouseholdId.Location = New System.Drawing.Point(239, 13)
        Me.lblHouseholdId.Name = "lblHouseholdId"
        Me.lblHouseholdId.Size = New System.Drawing.Size(77, 13)
        Me.lblHouseholdId.TabIndex = 0
        Me.lblHouseholdId.Text = "lblHouseholdId"
        '
        'lblPrimaryCardholder
        '
        Me.lblPrimaryCardholder.AutoSize = True
        Me.lblPrimaryCardholder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimaryCardholder.Location = New System.Drawing.Point(553, 13)
        Me.lblPrimaryCardholder.Name = "lblPrimaryCardholder"
        Me.lblPrimaryCardholder.Size = New System.Drawing.Size(102, 13)
        Me.lblPrimaryCardholder.TabIndex = 0
        Me.lblPrimaryCardholder.Text = "lblPrimaryCardholder"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 461)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(50, 461)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(97, 13)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Awaiting Command"
        '
        'dgvRemainingBenefits
        '
        Me.dgvRemainingBenefits.AllowUserToAddRows = False
        Me.dgvRemainingBenefits.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRemainingBenefits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRemainingBenefits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRemainingBenefits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PK_Category, Me.PK_SubCategory, Me.Food, Me.Issued, Me.Remaining, Me.Returned, Me.UOM, Me.NumParticipants, Me.DistributionItemId, Me.InitialQuantity})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRemainingBenefits.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRemainingBenefits.Location = New System.Drawing.Point(6, 18)
        Me.dgvRemainingBenefits.MultiSelect = False
        Me.dgvRemainingBenefits.Name = "dgvRemainingBenefits"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRemainingBenefits.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvRemainingBenefits.RowHeadersVisible = False
        Me.dgvRemainingBenefits.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.dgvRemainingBenefits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRemainingBenefits.Size = New System.Drawing.Size(425, 200)
        Me.dgvRemainingBenefits.StandardTab = True
        Me.dgvRemainingBenefits.TabIndex = 0
        Me.dgvRemainingBenefits.Tag = "VoidReplaceBenefits"
        '
        'PK_Category
        '
        Me.PK_Category.DataPropertyName = "PK_Category"
        Me.PK_Category.HeaderText = "PK_Category"
        Me.PK_Category.Name = "PK_Category"
        Me.PK_Category.ReadOnly = True
        Me.PK_Category.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PK_Category.Visible = False
        '
        'PK_SubCategory
        '
        Me.PK_SubCategory.DataPropertyName = "PK_SubCategory"
        Me.PK_SubCategory.HeaderText = "PK_SubCategory"
        Me.PK_SubCategory.Name = "PK_SubCategory"
        Me.PK_SubCategory.ReadOnly = True
        Me.PK_SubCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PK_SubCategory.Visible = False
        '
        'Food
        '
        Me.Food.DataPropertyName = "Food"
        Me.Food.HeaderText = "Food"
        Me.Food.Name = "Food"
        Me.Food.ReadOnly = True
        Me.Food.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Food.Width = 150
        '
        'Issued
        '
        Me.Issued.DataPropertyName = "Issued"
        Me.Issued.HeaderText = "Issued"
        Me.Issued.Name = "Issued"
        Me.Issued.ReadOnly = True
        Me.Issued.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Issued.Width = 60
        '
        'Remaining
        '
        Me.Remaining.DataPropertyName = "Remaining"
        Me.Remaining.HeaderText = "Remaining"
        Me.Remaining.Name = "Remaining"
        Me.Remaining.ReadOnly = True
        Me.Remaining.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Remaining.Width = 60
        '
        'Returned
        '
        Me.Returned.DataPropertyName = "Returned"
        Me.Returned.HeaderText = "Returned"
        Me.Returned.Name = "Returned"
        Me.Returned.ReadOnly = True
        Me.Returned.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Returned.Width = 60
        '
        'UOM
        '
        Me.UOM.DataPropertyName = "UOM"
        Me.UOM.HeaderText = "UOM"
        Me.UOM.Name = "UOM"
        Me.UOM.ReadOnly = True
        Me.UOM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UOM.Width = 75
        '
        'NumParticipants
        '
        Me.NumParticipants.DataPropertyName = "NumParticipants"
        Me.NumParticipants.HeaderText = "NumParticipants"
        Me.NumParticipants.Name = "NumParticipants"
        Me.NumParticipants.ReadOnly = True
        Me.NumParticipants.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NumParticipants.Visible = False
        '
        'DistributionItemId
        '
        Me.DistributionItemId.DataPropertyName = "DistributionItemId"
        Me.DistributionItemId.HeaderText = "DistributionItemId"
        Me.DistributionItemId.Name = "DistributionItemId"
        Me.DistributionItemId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DistributionItemId.Visible = False
        '
        'InitialQuantity
        '
        Me.InitialQuantity.DataPropertyName = "InitialQuantity"
        Me.InitialQuantity.HeaderText = "InitialQuantity"
        Me.InitialQuantity.Name = "InitialQuantity"
        Me.InitialQuantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InitialQuantity.Visible = False
        '
        'dgvVoidBenefits
        '
        Me.dgvVoidBenefits.AllowUserToAddRows = False
        Me.dgvVoidBenefits.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVoidBenefits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvVoidBenefits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVoidBenefits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PK_VoidCategory, Me.PK_VoidSubCategory, Me.Category, Me.SubCategory, Me.Quantity, Me.VoidUOM, Me.VoidDistributionItemId, Me.EbtIssuanceNumber, Me.FoodInstrumentId})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvVoidBenefits.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvVoidBenefits.Location = New System.Drawing.Point(6, 18)
        Me.dgvVoidBenefits.MultiSelect = False
        Me.dgvVoidBenefits.Name = "dgvVoidBenefits"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVoidBenefits.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvVoidBenefits.RowHeadersVisible = False
        Me.dgvVoidBenefits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvVoidBenefits.Size = New System.Drawing.Size(425, 200)
        Me.dgvVoidBenefits.StandardTab = True
        Me.dgvVoidBenefits.TabIndex = 0
        '
        'PK_VoidCategory
        '
        Me.PK_VoidCategory.DataPropertyName = "PK_VoidCategory"
        Me.PK_VoidCategory.HeaderText = "PK_VoidCategory"
        Me.PK_VoidCategory.Name = "PK_VoidCategory"
        Me.PK_VoidCategory.ReadOnly = True
        Me.PK_VoidCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PK_VoidCategory.Visible = False
        Me.PK_VoidCategory.Width = 120
        '
        'PK_VoidSubCategory
        '
        Me.PK_VoidSubCategory.DataPropertyName = "PK_VoidSubCategory"
        Me.PK_VoidSubCategory.HeaderText = "PK_VoidSubCategory"
        Me.PK_VoidSubCategory.Name = "PK_VoidSubCategory"
        Me.PK_VoidSubCategory.ReadOnly = True
        Me.PK_VoidSubCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PK_VoidSubCategory.Visible = False
        '
        'Category
        '
        Me.Category.DataPropertyName = "Category"
        Me.Category.HeaderText = "Category"
        Me.Category.Name = "Category"
        Me.Category.ReadOnly = True
        Me.Category.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Category.Width = 135
        '
        'SubCategory
        '
        Me.SubCategory.DataPropertyName = "SubCategory"
        Me.SubCategory.HeaderText = "Subcategory"
        Me.SubCategory.Name = "SubCategory"
        Me.SubCategory.ReadOnly = True
        Me.SubCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SubCategory.Width = 135
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle1
        Me.Quantity.HeaderText = "Quantity"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Quantity.Width = 60
        '
        'VoidUOM
        '
        Me.VoidUOM.DataPropertyName = "VoidUOM"
        Me.VoidUOM.HeaderText = "UOM"
        Me.VoidUOM.Name = "VoidUOM"
        Me.VoidUOM.ReadOnly = True
        Me.VoidUOM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VoidUOM.Width = 75
        '
        'VoidDistributionItemId
        '
        Me.VoidDistributionItemId.DataPropertyName = "VoidDistributionItemId"
        Me.VoidDistributionItemId.HeaderText = "VoidDistributionItemId"
        Me.VoidDistributionItemId.Name = "VoidDistributionItemId"
        Me.VoidDistributionItemId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VoidDistributionItemId.Visible = False
        '
        'EbtIssuanceNumber
        '
        Me.EbtIssuanceNumber.DataPropertyName = "EbtIssuanceNbr"
        Me.EbtIssuanceNumber.HeaderText = "EbtIssuanceNumber"
        Me.EbtIssuanceNumber.Name = "EbtIssuanceNumber"
        Me.EbtIssuanceNumber.Visible = False
        '
        'FoodInstrumentId
        '
        Me.FoodInstrumentId.DataPropertyName = "FoodInstrumentId"
        Me.FoodInstrumentId.HeaderText = "FoodInstrumentId"
        Me.FoodInstrumentId.Name = "FoodInstrumentId"
        Me.FoodInstrumentId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvRemainingBenefits)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 179)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(437, 256)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Benefits for Current Month"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvVoidBenefits)
        Me.GroupBox2.Controls.Add(Me.btnReset)
        Me.GroupBox2.Location = New System.Drawing.Point(457, 179)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(437, 256)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Benefits to Remove for Current Month"
        '
        'dgvHouseholdMembers
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHouseholdMembers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvHouseholdMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHouseholdMembers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StateWicId, Me.MbrName, Me.DOB, Me.PhoneNumber, Me.CardNumber, Me.ProxySeqNumber, Me.ProxyTo, Me.Cardholder, Me.MbrFirstName, Me.MbrLastName, Me.MbrMiddleInitial, Me.DOBChanged})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHouseholdMembers.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvHouseholdMembers.Location = New System.Drawing.Point(170, 32)
        Me.dgvHouseholdMembers.MultiSelect = False
        Me.dgvHouseholdMembers.Name = "dgvHouseholdMembers"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHouseholdMembers.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvHouseholdMembers.RowHeadersVisible = False
        Me.dgvHouseholdMembers.RowHeadersWidth = 25
        Me.dgvHouseholdMembers.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.dgvHouseholdMembers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvHouseholdMembers.Size = New System.Drawing.Size(559, 132)
        Me.dgvHouseholdMembers.StandardTab = True
        Me.dgvHouseholdMembers.TabIndex = 0
        Me.dgvHouseholdMembers.Tag = "VoidReplaceBenefits"
        '
        'StateWicId
        '
        Me.StateWicId.HeaderText = "State WIC ID"
        Me.StateWicId.Name = "StateWicId"
        Me.StateWicId.Width = 110
        '
        'MbrName
        '
        Me.MbrName.HeaderText = "Name"
        Me.MbrName.Name = "MbrName"
        Me.MbrName.Width = 300
        '
        'DOB
        '
        Me.DOB.HeaderText = "Date Of Birth"
        Me.DOB.Name = "DOB"
        Me.DOB.Visible = False
        '
        'PhoneNumber
        '
        Me.PhoneNumber.HeaderText = "Phone #"
        Me.PhoneNumber.Name = "PhoneNumber"
        Me.PhoneNumber.Visible = False
        '
        'CardNumber
        '
        Me.CardNumber.HeaderText = "Card Number"
        Me.CardNumber.Name = "CardNumber"
        Me.CardNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CardNumber.Width = 125
        '
        'ProxySeqNumber
        '
        Me.ProxySeqNumber.HeaderText = "ProxySeqNumber"
        Me.ProxySeqNumber.Name = "ProxySeqNumber"
        Me.ProxySeqNumber.Visible = False
        '
        'ProxyTo
        '
        Me.ProxyTo.HeaderText = "Proxy To"
        Me.ProxyTo.Name = "ProxyTo"
        Me.ProxyTo.Visible = False
        '
        'Cardholder
        '
        Me.Cardholder.HeaderText = "Cardholder"
        Me.Cardholder.Name = "Cardholder"
        Me.Cardholder.Visible = False
        '
        'MbrFirstName
        '
        Me.MbrFirstName.HeaderText = "MbrFirstName"
        Me.MbrFirstName.Name = "MbrFirstName"
        Me.MbrFirstName.Visible = False
        '
        'MbrLastName
        '
        Me.MbrLastName.HeaderText = "MbrLastName"
        Me.MbrLastName.Name = "MbrLastName"
        Me.MbrLastName.Visible = False
        '
        'MbrMiddleInitial
        '
        Me.MbrMiddleInitial.HeaderText = "MbrMiddleInitial"
        Me.MbrMiddleInitial.Name = "MbrMiddleInitial"
        Me.MbrMiddleInitial.Visible = False
        '
        'DOBChanged
        '
        Me.DOBChanged.HeaderText = "DOBChanged"
        Me.DOBChanged.Name = "DOBChanged"
        Me.DOBChanged.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "StateWicId"
        Me.DataGridViewTextBoxColumn1.HeaderText = "State Wic ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 110
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "LastName"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Card Number"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "PK_Category"
        Me.DataGridViewTextBoxColumn4.HeaderText = "PK_Category"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "PK_SubCategory"
        Me.DataGridViewTextBoxColumn5.HeaderText = "PK_SubCategory"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 125
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Food"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Food"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 150
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Issued"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Issued"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Remaining"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Remaining"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Returned"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Returned"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "UOM"
        Me.DataGridViewTextBoxColumn10.HeaderText = "UOM"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 75
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "NumParticipants"
        Me.DataGridViewTextBoxColumn11.HeaderText = "NumParticipants"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "DistributionItemId"
        Me.DataGridViewTextBoxColumn12.HeaderText = "DistributionItemId"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "PK_VoidCategory"
        Me.DataGridViewTextBoxColumn13.Frozen = True
        Me.DataGridViewTextBoxColumn13.HeaderText = "PK_VoidCategory"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 120
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "PK_VoidSubCategory"
        Me.DataGridViewTextBoxColumn14.Frozen = True
        Me.DataGridViewTextBoxColumn14.HeaderText = "PK_VoidSubCategory"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 120
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Category"
        Me.DataGridViewTextBoxColumn15.Frozen = True
        Me.DataGridViewTextBoxColumn15.HeaderText = "Category"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Visible = False
        Me.DataGridViewTextBoxColumn15.Width = 135
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "SubCategory"
        Me.DataGridViewTextBoxColumn16.Frozen = True
        Me.DataGridViewTextBoxColumn16.HeaderText = "SubCategory"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 135
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Quantity"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn17.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 60
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "VoidUOM"
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn18.HeaderText = "UOM"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 75
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "VoidDistributionItemId"
        Me.DataGridViewTextBoxColumn19.HeaderText = "VoidDistributionItemId"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 75
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "VoidDistributionItemId"
        Me.DataGridViewTextBoxColumn20.HeaderText = "VoidDistributionItemId"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "DistributionItemId"
        Me.DataGridViewTextBoxColumn21.HeaderText = "DistributionItemId"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "InitialQuantity"
        Me.DataGridViewTextBoxColumn22.HeaderText = "InitialQuantity"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Visible = False
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "PK_VoidCategory"
        Me.DataGridViewTextBoxColumn23.Frozen = True
        Me.DataGridViewTextBoxColumn23.HeaderText = "PK_VoidCategory"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Visible = False
        Me.DataGridViewTextBoxColumn23.Width = 120
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "PK_VoidSubCategory"
        Me.DataGridViewTextBoxColumn24.Frozen = True
        Me.DataGridViewTextBoxColumn24.HeaderText = "PK_VoidSubCategory"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "Category"
        Me.DataGridViewTextBoxColumn25.Frozen = True
        Me.DataGridViewTextBoxColumn25.HeaderText = "Category"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn25.Width = 135
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "SubCategory"
        Me.DataGridViewTextBoxColumn26.Frozen = True
        Me.DataGridViewTextBoxColumn26.HeaderText = "SubCategory"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn26.Width = 135
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "Quantity"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn27.Frozen = True
        Me.DataGridViewTextBoxColumn27.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn27.Width = 60
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "VoidUOM"
        Me.DataGridViewTextBoxColumn28.Frozen = True
        Me.DataGridViewTextBoxColumn28.HeaderText = "UOM"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn28.Width = 75
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "VoidDistributionItemId"
        Me.DataGridViewTextBoxColumn29.Frozen = True
        Me.DataGridViewTextBoxColumn29.HeaderText = "VoidDistributionItemId"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "EbtIssuanceNumber"
        Me.DataGridViewTextBoxColumn30.Frozen = True
        Me.DataGridViewTextBoxColumn30.HeaderText = "EbtIssuanceNumber"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "FoodInstrumentId"
        Me.DataGridViewTextBoxColumn31.Frozen = True
        Me.DataGridViewTextBoxColumn31.HeaderText = "FoodInstrumentId"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'cbReissueBenefits
        '
        Me.cbReissueBenefits.AutoSize = True
        Me.cbReissueBenefits.Location = New System.Drawing.Point(277, 460)
        Me.cbReissueBenefits.Name = "cbReissueBenefits"
        Me.cbReissueBenefits.Size = New System.Drawing.Size(167, 17)
        Me.cbReissueBenefits.TabIndex = 3
        Me.cbReissueBenefits.Text = "Reissue a Full Set of Benefits."
        Me.cbReissueBenefits.UseVisualStyleBackColor = True
        '
        'gbPackageSize
        '
        Me.gbPackageSize.Controls.Add(Me.rbQuarter)
        Me.gbPackageSize.Controls.Add(Me.rbHalf)
        Me.gbPackageSize.Controls.Add(Me.rbThreeQuarters)
        Me.gbPackageSize.Controls.Add(Me.rbFull)
        Me.gbPackageSize.Location = New System.Drawing.Point(457, 441)
        Me.gbPackageSize.Name = "gbPackageSize"
        Me.gbPackageSize.Size = New System.Drawing.Size(195, 50)
        Me.gbPackageSize.TabIndex = 4
        Me.gbPackageSize.TabStop = False
        Me.gbPackageSize.Text = "Package Size"
        '
        'rbQuarter
        '
        Me.rbQuarter.AutoSize = True
        Me.rbQuarter.Location = New System.Drawing.Point(149, 19)
        Me.rbQuarter.Name = "rbQuarter"
        Me.rbQuarter.Size = New System.Drawing.Size(42, 17)
        Me.rbQuarter.TabIndex = 3
        Me.rbQuarter.Text = "1/4"
        Me.rbQuarter.UseVisualStyleBackColor = True
        '
        'rbHalf
        '
        Me.rbHalf.AutoSize = True
        Me.rbHalf.Location = New System.Drawing.Point(101, 19)
        Me.rbHalf.Name = "rbHalf"
        Me.rbHalf.Size = New System.Drawing.Size(42, 17)
        Me.rbHalf.TabIndex = 2
        Me.rbHalf.Text = "1/2"
        Me.rbHalf.UseVisualStyleBackColor = True
        '
        'rbThreeQuarters
        '
        Me.rbThreeQuarters.AutoSize = True
        Me.rbThreeQuarters.Location = New System.Drawing.Point(53, 19)
        Me.rbThreeQuarters.Name = "rbThreeQuarters"
        Me.rbThreeQuarters.Size = New System.Drawing.Size(42, 17)
        Me.rbThreeQuarters.TabIndex = 1
        Me.rbThreeQuarters.Text = "3/4"
        Me.rbThreeQuarters.UseVisualStyleBackColor = True
        '
        'rbFull
        '
        Me.rbFull.AutoSize = True
        Me.rbFull.Checked = True
        Me.rbFull.Location = New System.Drawing.Point(6, 19)
        Me.rbFull.Name = "rbFull"
        Me.rbFull.Size = New System.Drawing.Size(41, 17)
        Me.rbFull.TabIndex = 0
        Me.rbFull.TabStop = True
        Me.rbFull.Text = "Full"
        Me.rbFull.UseVisualStyleBackColor = True
        '
        'frmEBTVoidReplaceBenefits
        '
        Me.AcceptButton = Me.btnSendEbtData
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(909, 494)
        Me.Controls.Add(Me.gbPackageSize)
        Me.Controls.Add(Me.cbReissueBenefits)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgvHouseholdMembers)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblPrimaryCardholder)
        Me.Controls.Add(Me.lblHouseholdId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSendEbtData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmEBTVoidReplaceBenefits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Void/Replace Benefits for EBT Account"
        CType(Me.dgvRemainingBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvVoidBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvHouseholdMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPackageSize.ResumeLayout(False)
        Me.gbPackageSize.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSendEbtData As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdId As System.Windows.Forms.Label
    Friend WithEvents lblPrimaryCardholder As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents dgvRemainingBenefits As System.Windows.Forms.DataGridView
    Friend WithEvents dgvVoidBenefits As System.Windows.Forms.DataGridView
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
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
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PK_Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PK_SubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Food As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Issued As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remaining As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Returned As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumParticipants As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DistributionItemId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InitialQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvHouseholdMembers As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StateWicId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhoneNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProxySeqNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProxyTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cardholder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MbrMiddleInitial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOBChanged As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PK_VoidCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PK_VoidSubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoidUOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoidDistributionItemId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EbtIssuanceNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FoodInstrumentId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbReissueBenefits As System.Windows.Forms.CheckBox
    Friend WithEvents gbPackageSize As System.Windows.Forms.GroupBox
    Friend WithEvents rbThreeQuarters As System.Windows.Forms.RadioButton
    Friend WithEvents rbFull As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuarter As System.Windows.Forms.RadioButton
    Friend WithEvents rbHalf As System.Windows.Forms.RadioButton
End Class
