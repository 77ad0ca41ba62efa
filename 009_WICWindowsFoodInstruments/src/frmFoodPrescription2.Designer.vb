<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodPrescription2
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

    Friend WithEvents btnUseDefault As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpFoodPrescription As WIC.Windows.Common.GroupBox
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents btnEditItem As System.Windows.Forms.Button
    Friend WithEvents btnDeleteItem As System.Windows.Forms.Button
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents grpMilkProducts As WIC.Windows.Common.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMaximumValue As System.Windows.Forms.Label
    Friend WithEvents lblAllocatedValue As System.Windows.Forms.Label
    Friend WithEvents lblAllocated As System.Windows.Forms.Label
    Friend WithEvents lblRemainingValue As System.Windows.Forms.Label
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents lblEnhancedBFPrescription As System.Windows.Forms.Label
    Friend WithEvents btnDistribution As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.lblEffectiveDate = New System.Windows.Forms.Label()
        Me.btnUseDefault = New System.Windows.Forms.Button()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.btnEditItem = New System.Windows.Forms.Button()
        Me.btnDeleteItem = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpFoodPrescription = New WIC.Windows.Common.GroupBox(Me.components)
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.grpMilkProducts = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblRemainingValue = New System.Windows.Forms.Label()
        Me.lblRemaining = New System.Windows.Forms.Label()
        Me.lblAllocatedValue = New System.Windows.Forms.Label()
        Me.lblAllocated = New System.Windows.Forms.Label()
        Me.lblMaximumValue = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblEnhancedBFPrescription = New System.Windows.Forms.Label()
        Me.btnDistribution = New System.Windows.Forms.Button()
        Me.lbCategoriesOver = New System.Windows.Forms.ListBox()
        Me.lblEffectiveDateDisabled = New System.Windows.Forms.Label()
        Me.btnAddGeneralNote = New System.Windows.Forms.Button()
        Me.uccEffectiveDate = New WIC.Windows.Common.CalendarControl()
        Me.grpFoodPrescription.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMilkProducts.SuspendLayout()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Location = New System.Drawing.Point(16, 24)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(184, 23)
        Me.lblEffectiveDate.TabIndex = 0
        Me.lblEffectiveDate.Text = "Effective Date of Food Prescription"
        '
        'btnUseDefault
        '
        Me.btnUseDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUseDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUseDefault.Location = New System.Drawing.Point(551, 188)
        Me.btnUseDefault.Name = "btnUseDefault"
        Me.btnUseDefault.Size = New System.Drawing.Size(124, 23)
        Me.btnUseDefault.TabIndex = 4
        Me.btnUseDefault.Text = "&Use Default"
        '
        'btnAddItem
        '
        Me.btnAddItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddItem.Enabled = False
        Me.btnAddItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddItem.Location = New System.Drawing.Point(551, 220)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(124, 23)
        Me.btnAddItem.TabIndex = 5
        Me.btnAddItem.Text = "&Add Food Item"
        '
        'btnEditItem
        '
        Me.btnEditItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditItem.Location = New System.Drawing.Point(551, 252)
        Me.btnEditItem.Name = "btnEditItem"
        Me.btnEditItem.Size = New System.Drawing.Size(124, 23)
        Me.btnEditItem.TabIndex = 6
        Me.btnEditItem.Text = "&Edit Food Item"
        '
        'btnDeleteItem
        '
        Me.btnDeleteItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteItem.Location = New System.Drawing.Point(551, 284)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Size = New System.Drawing.Size(124, 23)
        Me.btnDeleteItem.TabIndex = 7
        Me.btnDeleteItem.Text = "&Delete Food Item"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(415, 499)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(124, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(551, 499)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(124, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'grpFoodPrescription
        '
        Me.grpFoodPrescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFoodPrescription.Controls.Add(Me.DGV)
        Me.grpFoodPrescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodPrescription.Location = New System.Drawing.Point(8, 58)
        Me.grpFoodPrescription.Name = "grpFoodPrescription"
        Me.grpFoodPrescription.Padding = New System.Windows.Forms.Padding(8)
        Me.grpFoodPrescription.Size = New System.Drawing.Size(531, 427)
        Me.grpFoodPrescription.TabIndex = 3
        Me.grpFoodPrescription.TabStop = False
        '
        'DGV
        '
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(8, 21)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(515, 398)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 0
        Me.DGV.Tag = "DGVFoodRX"
        '
        'grpMilkProducts
        '
        Me.grpMilkProducts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMilkProducts.Controls.Add(Me.lblRemainingValue)
        Me.grpMilkProducts.Controls.Add(Me.lblRemaining)
        Me.grpMilkProducts.Controls.Add(Me.lblAllocatedValue)
        Me.grpMilkProducts.Controls.Add(Me.lblAllocated)
        Me.grpMilkProducts.Controls.Add(Me.lblMaximumValue)
        Me.grpMilkProducts.Controls.Add(Me.Label1)
        Me.grpMilkProducts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMilkProducts.Location = New System.Drawing.Point(545, 58)
        Me.grpMilkProducts.Name = "grpMilkProducts"
        Me.grpMilkProducts.Size = New System.Drawing.Size(136, 124)
        Me.grpMilkProducts.TabIndex = 13
        Me.grpMilkProducts.TabStop = False
        Me.grpMilkProducts.Text = "Milk Products [quarts]"
        '
        'lblRemainingValue
        '
        Me.lblRemainingValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRemainingValue.Location = New System.Drawing.Point(82, 92)
        Me.lblRemainingValue.Name = "lblRemainingValue"
        Me.lblRemainingValue.Size = New System.Drawing.Size(38, 17)
        Me.lblRemainingValue.TabIndex = 19
        Me.lblRemainingValue.Text = "0"
        Me.lblRemainingValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRemaining
        '
        Me.lblRemaining.Location = New System.Drawing.Point(8, 92)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(60, 23)
        Me.lblRemaining.TabIndex = 18
        Me.lblRemaining.Text = "Remaining"
        '
        'lblAllocatedValue
        '
        Me.lblAllocatedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAllocatedValue.Location = New System.Drawing.Point(78, 56)
        Me.lblAllocatedValue.Name = "lblAllocatedValue"
        Me.lblAllocatedValue.Size = New System.Drawing.Size(42, 16)
        Me.lblAllocatedValue.TabIndex = 17
        Me.lblAllocatedValue.Text = "0"
        Me.lblAllocatedValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAllocated
        '
        Me.lblAllocated.Location = New System.Drawing.Point(8, 56)
        Me.lblAllocated.Name = "lblAllocated"
        Me.lblAllocated.Size = New System.Drawing.Size(64, 23)
        Me.lblAllocated.TabIndex = 16
        Me.lblAllocated.Text = "Allocated"
        '
        'lblMaximumValue
        '
        Me.lblMaximumValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMaximumValue.Location = New System.Drawing.Point(80, 24)
        Me.lblMaximumValue.Name = "lblMaximumValue"
        Me.lblMaximumValue.Size = New System.Drawing.Size(40, 14)
        Me.lblMaximumValue.TabIndex = 15
        Me.lblMaximumValue.Text = "0"
        Me.lblMaximumValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Maximum"
        '
        'lblEnhancedBFPrescription
        '
        Me.lblEnhancedBFPrescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEnhancedBFPrescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnhancedBFPrescription.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEnhancedBFPrescription.Location = New System.Drawing.Point(308, 20)
        Me.lblEnhancedBFPrescription.Name = "lblEnhancedBFPrescription"
        Me.lblEnhancedBFPrescription.Size = New System.Drawing.Size(373, 23)
        Me.lblEnhancedBFPrescription.TabIndex = 2
        Me.lblEnhancedBFPrescription.Text = "Enhanced Breastfeeding Prescription"
        Me.lblEnhancedBFPrescription.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDistribution
        '
        Me.btnDistribution.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDistribution.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDistribution.Location = New System.Drawing.Point(551, 316)
        Me.btnDistribution.Name = "btnDistribution"
        Me.btnDistribution.Size = New System.Drawing.Size(124, 23)
        Me.btnDistribution.TabIndex = 8
        Me.btnDistribution.Text = "&Show Details"
        '
        'lbCategoriesOver
        '
        Me.lbCategoriesOver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCategoriesOver.BackColor = System.Drawing.Color.LavenderBlush
        Me.lbCategoriesOver.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCategoriesOver.FormattingEnabled = True
        Me.lbCategoriesOver.ItemHeight = 14
        Me.lbCategoriesOver.Location = New System.Drawing.Point(545, 390)
        Me.lbCategoriesOver.Name = "lbCategoriesOver"
        Me.lbCategoriesOver.Size = New System.Drawing.Size(144, 74)
        Me.lbCategoriesOver.TabIndex = 12
        Me.lbCategoriesOver.TabStop = False
        Me.lbCategoriesOver.Visible = False
        '
        'lblEffectiveDateDisabled
        '
        Me.lblEffectiveDateDisabled.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblEffectiveDateDisabled.Location = New System.Drawing.Point(16, 45)
        Me.lblEffectiveDateDisabled.Name = "lblEffectiveDateDisabled"
        Me.lblEffectiveDateDisabled.Size = New System.Drawing.Size(416, 19)
        Me.lblEffectiveDateDisabled.TabIndex = 14
        Me.lblEffectiveDateDisabled.Text = "Effective Date is disabled because the current certification has expired."
        '
        'btnAddGeneralNote
        '
        Me.btnAddGeneralNote.Location = New System.Drawing.Point(551, 346)
        Me.btnAddGeneralNote.Name = "btnAddGeneralNote"
        Me.btnAddGeneralNote.Size = New System.Drawing.Size(124, 23)
        Me.btnAddGeneralNote.TabIndex = 9
        Me.btnAddGeneralNote.Text = "Add &General Note"
        Me.btnAddGeneralNote.UseVisualStyleBackColor = True
        '
        'uccEffectiveDate
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccEffectiveDate.Appearance = Appearance1
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(DateButton1)
        Me.uccEffectiveDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEffectiveDate.Location = New System.Drawing.Point(202, 21)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 21
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEffectiveDate.TabIndex = 1
        Me.uccEffectiveDate.Tag = "EffectiveDate"
        Me.uccEffectiveDate.Value = ""
        '
        'frmFoodPrescription2
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(693, 538)
        Me.Controls.Add(Me.uccEffectiveDate)
        Me.Controls.Add(Me.btnAddGeneralNote)
        Me.Controls.Add(Me.lblEffectiveDateDisabled)
        Me.Controls.Add(Me.lbCategoriesOver)
        Me.Controls.Add(Me.btnDistribution)
        Me.Controls.Add(Me.lblEnhancedBFPrescription)
        Me.Controls.Add(Me.grpMilkProducts)
        Me.Controls.Add(Me.grpFoodPrescription)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnDeleteItem)
        Me.Controls.Add(Me.btnEditItem)
        Me.Controls.Add(Me.btnAddItem)
        Me.Controls.Add(Me.btnUseDefault)
        Me.Controls.Add(Me.lblEffectiveDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(664, 441)
        Me.Name = "frmFoodPrescription2"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpFoodPrescription.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMilkProducts.ResumeLayout(False)
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents lbCategoriesOver As System.Windows.Forms.ListBox
    Friend WithEvents lblEffectiveDateDisabled As System.Windows.Forms.Label
    Friend WithEvents btnAddGeneralNote As System.Windows.Forms.Button
    Friend WithEvents uccEffectiveDate As WIC.Windows.Common.CalendarControl
End Class
