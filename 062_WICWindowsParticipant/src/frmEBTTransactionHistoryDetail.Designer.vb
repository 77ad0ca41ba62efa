<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTTransactionHistoryDetail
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCardHolder = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblHouseHoldID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblTransaction = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dgvTransactions = New System.Windows.Forms.DataGridView
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSubCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlDGV = New System.Windows.Forms.GroupBox
        Me.dgvRedemptions = New System.Windows.Forms.DataGridView
        Me.colUPC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUpcDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblParticipant = New System.Windows.Forms.Label
        Me.lblWicId = New System.Windows.Forms.Label
        Me.lblParticipantName = New System.Windows.Forms.Label
        Me.lblStateWicId = New System.Windows.Forms.Label
        Me.lblStaff = New System.Windows.Forms.Label
        Me.lblStaffMember = New System.Windows.Forms.Label
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDGV.SuspendLayout()
        CType(Me.dgvRedemptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCardHolder
        '
        Me.lblCardHolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardHolder.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardHolder.Location = New System.Drawing.Point(134, 32)
        Me.lblCardHolder.Name = "lblCardHolder"
        Me.lblCardHolder.Size = New System.Drawing.Size(411, 23)
        Me.lblCardHolder.TabIndex = 19
        Me.lblCardHolder.Text = "EBT Cardholder"
        Me.lblCardHolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 23)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Primary Cardholder"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHouseHoldID
        '
        Me.lblHouseHoldID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHouseHoldID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseHoldID.Location = New System.Drawing.Point(134, 9)
        Me.lblHouseHoldID.Name = "lblHouseHoldID"
        Me.lblHouseHoldID.Size = New System.Drawing.Size(411, 23)
        Me.lblHouseHoldID.TabIndex = 17
        Me.lblHouseHoldID.Text = "EBT Household ID"
        Me.lblHouseHoldID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 23)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Household ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTransaction
        '
        Me.lblTransaction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransaction.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTransaction.Location = New System.Drawing.Point(134, 55)
        Me.lblTransaction.Name = "lblTransaction"
        Me.lblTransaction.Size = New System.Drawing.Size(411, 23)
        Me.lblTransaction.TabIndex = 21
        Me.lblTransaction.Text = "Transaction"
        Me.lblTransaction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 23)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Transaction"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvTransactions
        '
        Me.dgvTransactions.AllowUserToAddRows = False
        Me.dgvTransactions.AllowUserToDeleteRows = False
        Me.dgvTransactions.AllowUserToResizeRows = False
        Me.dgvTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTransactions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCategory, Me.colSubCategory, Me.colQuantity})
        Me.dgvTransactions.Location = New System.Drawing.Point(36, 13)
        Me.dgvTransactions.Name = "dgvTransactions"
        Me.dgvTransactions.ReadOnly = True
        Me.dgvTransactions.RowHeadersVisible = False
        Me.dgvTransactions.RowTemplate.ReadOnly = True
        Me.dgvTransactions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTransactions.Size = New System.Drawing.Size(572, 100)
        Me.dgvTransactions.StandardTab = True
        Me.dgvTransactions.TabIndex = 0
        '
        'colCategory
        '
        Me.colCategory.DataPropertyName = "CategoryDescription"
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.MinimumWidth = 100
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        Me.colCategory.Width = 140
        '
        'colSubCategory
        '
        Me.colSubCategory.DataPropertyName = "SubCategoryDescription"
        Me.colSubCategory.HeaderText = "Subcategory"
        Me.colSubCategory.MinimumWidth = 300
        Me.colSubCategory.Name = "colSubCategory"
        Me.colSubCategory.ReadOnly = True
        Me.colSubCategory.Width = 300
        '
        'colQuantity
        '
        Me.colQuantity.DataPropertyName = "QuantityDescription"
        Me.colQuantity.HeaderText = "Quantity"
        Me.colQuantity.MinimumWidth = 100
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.ReadOnly = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(735, 567)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'pnlDGV
        '
        Me.pnlDGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDGV.Controls.Add(Me.dgvRedemptions)
        Me.pnlDGV.Controls.Add(Me.dgvTransactions)
        Me.pnlDGV.Location = New System.Drawing.Point(15, 188)
        Me.pnlDGV.Margin = New System.Windows.Forms.Padding(13, 3, 3, 3)
        Me.pnlDGV.Name = "pnlDGV"
        Me.pnlDGV.Size = New System.Drawing.Size(795, 329)
        Me.pnlDGV.TabIndex = 0
        Me.pnlDGV.TabStop = False
        Me.pnlDGV.Text = "Transaction Details"
        '
        'dgvRedemptions
        '
        Me.dgvRedemptions.AllowUserToAddRows = False
        Me.dgvRedemptions.AllowUserToDeleteRows = False
        Me.dgvRedemptions.AllowUserToResizeRows = False
        Me.dgvRedemptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRedemptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUPC, Me.colUpcDesc, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dgvRedemptions.Location = New System.Drawing.Point(3, 215)
        Me.dgvRedemptions.Name = "dgvRedemptions"
        Me.dgvRedemptions.ReadOnly = True
        Me.dgvRedemptions.RowHeadersVisible = False
        Me.dgvRedemptions.RowTemplate.ReadOnly = True
        Me.dgvRedemptions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRedemptions.Size = New System.Drawing.Size(789, 81)
        Me.dgvRedemptions.StandardTab = True
        Me.dgvRedemptions.TabIndex = 1
        '
        'colUPC
        '
        Me.colUPC.DataPropertyName = "UpcCd"
        Me.colUPC.HeaderText = "UPC"
        Me.colUPC.MinimumWidth = 100
        Me.colUPC.Name = "colUPC"
        Me.colUPC.ReadOnly = True
        '
        'colUpcDesc
        '
        Me.colUpcDesc.DataPropertyName = "UpcDesc"
        Me.colUpcDesc.HeaderText = "UPC Description"
        Me.colUpcDesc.MinimumWidth = 100
        Me.colUpcDesc.Name = "colUpcDesc"
        Me.colUpcDesc.ReadOnly = True
        Me.colUpcDesc.Width = 300
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "QuantityDescription"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CategoryDescription"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Category"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 140
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "SubCategoryDescription"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Subcategory"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 300
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'lblParticipant
        '
        Me.lblParticipant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParticipant.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipant.Location = New System.Drawing.Point(134, 78)
        Me.lblParticipant.Name = "lblParticipant"
        Me.lblParticipant.Size = New System.Drawing.Size(411, 23)
        Me.lblParticipant.TabIndex = 23
        Me.lblParticipant.Text = "Participant"
        Me.lblParticipant.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWicId
        '
        Me.lblWicId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWicId.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWicId.Location = New System.Drawing.Point(134, 101)
        Me.lblWicId.Name = "lblWicId"
        Me.lblWicId.Size = New System.Drawing.Size(411, 23)
        Me.lblWicId.TabIndex = 25
        Me.lblWicId.Text = "State WIC ID"
        Me.lblWicId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParticipantName
        '
        Me.lblParticipantName.Location = New System.Drawing.Point(12, 78)
        Me.lblParticipantName.Name = "lblParticipantName"
        Me.lblParticipantName.Size = New System.Drawing.Size(116, 23)
        Me.lblParticipantName.TabIndex = 26
        Me.lblParticipantName.Text = "Participant Name"
        Me.lblParticipantName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateWicId
        '
        Me.lblStateWicId.Location = New System.Drawing.Point(12, 101)
        Me.lblStateWicId.Name = "lblStateWicId"
        Me.lblStateWicId.Size = New System.Drawing.Size(116, 23)
        Me.lblStateWicId.TabIndex = 27
        Me.lblStateWicId.Text = "State WIC ID"
        Me.lblStateWicId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStaff
        '
        Me.lblStaff.Location = New System.Drawing.Point(12, 124)
        Me.lblStaff.Name = "lblStaff"
        Me.lblStaff.Size = New System.Drawing.Size(116, 23)
        Me.lblStaff.TabIndex = 28
        Me.lblStaff.Text = "Staff Member"
        Me.lblStaff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStaffMember
        '
        Me.lblStaffMember.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaffMember.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStaffMember.Location = New System.Drawing.Point(134, 124)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(411, 23)
        Me.lblStaffMember.TabIndex = 29
        Me.lblStaffMember.Text = "Staff Member"
        Me.lblStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmEBTTransactionHistoryDetail
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(822, 602)
        Me.Controls.Add(Me.lblStaffMember)
        Me.Controls.Add(Me.lblStaff)
        Me.Controls.Add(Me.lblStateWicId)
        Me.Controls.Add(Me.lblParticipantName)
        Me.Controls.Add(Me.lblWicId)
        Me.Controls.Add(Me.lblParticipant)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblTransaction)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCardHolder)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHouseHoldID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlDGV)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 400)
        Me.Name = "frmEBTTransactionHistoryDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EBT Transaction History Detail"
        CType(Me.dgvTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDGV.ResumeLayout(False)
        CType(Me.dgvRedemptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCardHolder As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHouseHoldID As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblTransaction As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvTransactions As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlDGV As System.Windows.Forms.GroupBox
    Friend WithEvents dgvRedemptions As System.Windows.Forms.DataGridView
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUPC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUpcDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblParticipant As System.Windows.Forms.Label
    Friend WithEvents lblWicId As System.Windows.Forms.Label
    Friend WithEvents lblParticipantName As System.Windows.Forms.Label
    Friend WithEvents lblStateWicId As System.Windows.Forms.Label
    Friend WithEvents lblStaff As System.Windows.Forms.Label
    Friend WithEvents lblStaffMember As System.Windows.Forms.Label
End Class
