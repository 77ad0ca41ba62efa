<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchIssueOptions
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.chkGenerateAddDocs = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.colstatewicid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colhouseholdid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFullName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWicCategory = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colErrorTxt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck0 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPFDTU0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFDTU0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLDTU0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPFDTU1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFDTU1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLDTU1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colFDTU2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLDTU2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colFDTU3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLDTU3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCheck4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colFDTU4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLDTU4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnTestLabels = New System.Windows.Forms.Button()
        Me.btnTestLetters = New System.Windows.Forms.Button()
        Me.ChkGenerateLabels = New System.Windows.Forms.CheckBox()
        Me.chkPauseAfterLabels = New System.Windows.Forms.CheckBox()
        Me.cboLabelPrinters = New System.Windows.Forms.ComboBox()
        Me.lblAddressLabelPrinter = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpDebugPrint = New System.Windows.Forms.GroupBox()
        Me.txtDebugBatchID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDebugPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkGenerateAddDocs
        '
        Me.chkGenerateAddDocs.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkGenerateAddDocs.AutoSize = True
        Me.chkGenerateAddDocs.Checked = True
        Me.chkGenerateAddDocs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGenerateAddDocs.Location = New System.Drawing.Point(98, 521)
        Me.chkGenerateAddDocs.Name = "chkGenerateAddDocs"
        Me.chkGenerateAddDocs.Size = New System.Drawing.Size(176, 17)
        Me.chkGenerateAddDocs.TabIndex = 5
        Me.chkGenerateAddDocs.Text = "Generate Additional Documents"
        Me.chkGenerateAddDocs.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(837, 521)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colstatewicid, Me.colhouseholdid, Me.colFullName, Me.colWicCategory, Me.colErrorTxt, Me.colCheck0, Me.colPFDTU0, Me.colFDTU0, Me.colLDTU0, Me.colCheck1, Me.colPFDTU1, Me.colFDTU1, Me.colLDTU1, Me.colCheck2, Me.colFDTU2, Me.colLDTU2, Me.colCheck3, Me.colFDTU3, Me.colLDTU3, Me.colCheck4, Me.colFDTU4, Me.colLDTU4})
        Me.DGV.Location = New System.Drawing.Point(15, 24)
        Me.DGV.Margin = New System.Windows.Forms.Padding(6)
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(978, 387)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 0
        '
        'colstatewicid
        '
        Me.colstatewicid.DataPropertyName = "statewicid"
        Me.colstatewicid.HeaderText = "State WIC ID"
        Me.colstatewicid.Name = "colstatewicid"
        Me.colstatewicid.ReadOnly = True
        Me.colstatewicid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colstatewicid.Width = 62
        '
        'colhouseholdid
        '
        Me.colhouseholdid.DataPropertyName = "householdid"
        Me.colhouseholdid.HeaderText = "Household ID"
        Me.colhouseholdid.Name = "colhouseholdid"
        Me.colhouseholdid.ReadOnly = True
        Me.colhouseholdid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colhouseholdid.Width = 62
        '
        'colFullName
        '
        Me.colFullName.DataPropertyName = "FullName"
        Me.colFullName.HeaderText = "Participant Name"
        Me.colFullName.Name = "colFullName"
        Me.colFullName.ReadOnly = True
        Me.colFullName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFullName.Width = 190
        '
        'colWicCategory
        '
        Me.colWicCategory.HeaderText = "WIC Category"
        Me.colWicCategory.Name = "colWicCategory"
        Me.colWicCategory.ReadOnly = True
        Me.colWicCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colWicCategory.Width = 60
        '
        'colErrorTxt
        '
        Me.colErrorTxt.DataPropertyName = "ErrorTxt"
        Me.colErrorTxt.HeaderText = "Error Txt"
        Me.colErrorTxt.Name = "colErrorTxt"
        Me.colErrorTxt.ReadOnly = True
        Me.colErrorTxt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colErrorTxt.Visible = False
        '
        'colCheck0
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.NullValue = False
        Me.colCheck0.DefaultCellStyle = DataGridViewCellStyle1
        Me.colCheck0.HeaderText = ""
        Me.colCheck0.Name = "colCheck0"
        Me.colCheck0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck0.Width = 20
        '
        'colPFDTU0
        '
        Me.colPFDTU0.HeaderText = "PFDTU"
        Me.colPFDTU0.Name = "colPFDTU0"
        Me.colPFDTU0.ReadOnly = True
        Me.colPFDTU0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPFDTU0.Width = 54
        '
        'colFDTU0
        '
        Me.colFDTU0.HeaderText = "FDTU"
        Me.colFDTU0.Name = "colFDTU0"
        Me.colFDTU0.ReadOnly = True
        Me.colFDTU0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFDTU0.Width = 70
        '
        'colLDTU0
        '
        Me.colLDTU0.HeaderText = "LDTU"
        Me.colLDTU0.Name = "colLDTU0"
        Me.colLDTU0.ReadOnly = True
        Me.colLDTU0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLDTU0.Width = 70
        '
        'colCheck1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = False
        Me.colCheck1.DefaultCellStyle = DataGridViewCellStyle2
        Me.colCheck1.HeaderText = ""
        Me.colCheck1.Name = "colCheck1"
        Me.colCheck1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck1.Width = 20
        '
        'colPFDTU1
        '
        Me.colPFDTU1.HeaderText = "PFDTU"
        Me.colPFDTU1.Name = "colPFDTU1"
        Me.colPFDTU1.ReadOnly = True
        Me.colPFDTU1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPFDTU1.Visible = False
        Me.colPFDTU1.Width = 54
        '
        'colFDTU1
        '
        Me.colFDTU1.HeaderText = "FDTU"
        Me.colFDTU1.Name = "colFDTU1"
        Me.colFDTU1.ReadOnly = True
        Me.colFDTU1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFDTU1.Width = 70
        '
        'colLDTU1
        '
        Me.colLDTU1.HeaderText = "LDTU"
        Me.colLDTU1.Name = "colLDTU1"
        Me.colLDTU1.ReadOnly = True
        Me.colLDTU1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLDTU1.Width = 70
        '
        'colCheck2
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.NullValue = False
        Me.colCheck2.DefaultCellStyle = DataGridViewCellStyle3
        Me.colCheck2.HeaderText = ""
        Me.colCheck2.Name = "colCheck2"
        Me.colCheck2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck2.Width = 20
        '
        'colFDTU2
        '
        Me.colFDTU2.HeaderText = "FDTU"
        Me.colFDTU2.Name = "colFDTU2"
        Me.colFDTU2.ReadOnly = True
        Me.colFDTU2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFDTU2.Width = 70
        '
        'colLDTU2
        '
        Me.colLDTU2.HeaderText = "LDTU"
        Me.colLDTU2.Name = "colLDTU2"
        Me.colLDTU2.ReadOnly = True
        Me.colLDTU2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLDTU2.Width = 70
        '
        'colCheck3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.NullValue = False
        Me.colCheck3.DefaultCellStyle = DataGridViewCellStyle4
        Me.colCheck3.HeaderText = ""
        Me.colCheck3.Name = "colCheck3"
        Me.colCheck3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck3.Width = 20
        '
        'colFDTU3
        '
        Me.colFDTU3.HeaderText = "FDTU"
        Me.colFDTU3.Name = "colFDTU3"
        Me.colFDTU3.ReadOnly = True
        Me.colFDTU3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFDTU3.Width = 70
        '
        'colLDTU3
        '
        Me.colLDTU3.HeaderText = "LDTU"
        Me.colLDTU3.Name = "colLDTU3"
        Me.colLDTU3.ReadOnly = True
        Me.colLDTU3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLDTU3.Width = 70
        '
        'colCheck4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.NullValue = False
        Me.colCheck4.DefaultCellStyle = DataGridViewCellStyle5
        Me.colCheck4.HeaderText = ""
        Me.colCheck4.Name = "colCheck4"
        Me.colCheck4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colCheck4.Width = 20
        '
        'colFDTU4
        '
        Me.colFDTU4.HeaderText = "FDTU"
        Me.colFDTU4.Name = "colFDTU4"
        Me.colFDTU4.ReadOnly = True
        Me.colFDTU4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFDTU4.Width = 70
        '
        'colLDTU4
        '
        Me.colLDTU4.HeaderText = "LDTU"
        Me.colLDTU4.Name = "colLDTU4"
        Me.colLDTU4.ReadOnly = True
        Me.colLDTU4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLDTU4.Width = 70
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(918, 521)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "statewicid"
        Me.DataGridViewTextBoxColumn1.HeaderText = "State WIC ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "householdid"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Household ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "FullName"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Participant Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.HeaderText = "Wic Category"
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ErrorTxt"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Error Txt"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ErrorTxt"
        Me.DataGridViewTextBoxColumn5.HeaderText = "FDTU"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 70
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "LDTU"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "FDTU"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = ""
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "LDTU"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 70
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "FDTU"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 70
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = ""
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn3.Width = 40
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "LDTU"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 70
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "FDTU"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 70
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.HeaderText = ""
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn4.Width = 40
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "LDTU"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 70
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "LDTU"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 70
        '
        'DataGridViewCheckBoxColumn5
        '
        Me.DataGridViewCheckBoxColumn5.HeaderText = ""
        Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
        Me.DataGridViewCheckBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn5.Width = 40
        '
        'btnTestLabels
        '
        Me.btnTestLabels.Location = New System.Drawing.Point(60, 41)
        Me.btnTestLabels.Name = "btnTestLabels"
        Me.btnTestLabels.Size = New System.Drawing.Size(75, 23)
        Me.btnTestLabels.TabIndex = 15
        Me.btnTestLabels.Text = "Test Labels"
        Me.btnTestLabels.UseVisualStyleBackColor = True
        '
        'btnTestLetters
        '
        Me.btnTestLetters.Location = New System.Drawing.Point(60, 74)
        Me.btnTestLetters.Name = "btnTestLetters"
        Me.btnTestLetters.Size = New System.Drawing.Size(75, 23)
        Me.btnTestLetters.TabIndex = 16
        Me.btnTestLetters.Text = "Test Letters"
        Me.btnTestLetters.UseVisualStyleBackColor = True
        '
        'ChkGenerateLabels
        '
        Me.ChkGenerateLabels.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ChkGenerateLabels.AutoSize = True
        Me.ChkGenerateLabels.Location = New System.Drawing.Point(98, 439)
        Me.ChkGenerateLabels.Name = "ChkGenerateLabels"
        Me.ChkGenerateLabels.Size = New System.Drawing.Size(145, 17)
        Me.ChkGenerateLabels.TabIndex = 1
        Me.ChkGenerateLabels.Text = "Generate Address Labels"
        Me.ChkGenerateLabels.UseVisualStyleBackColor = True
        '
        'chkPauseAfterLabels
        '
        Me.chkPauseAfterLabels.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkPauseAfterLabels.AutoSize = True
        Me.chkPauseAfterLabels.Location = New System.Drawing.Point(209, 485)
        Me.chkPauseAfterLabels.Name = "chkPauseAfterLabels"
        Me.chkPauseAfterLabels.Size = New System.Drawing.Size(164, 17)
        Me.chkPauseAfterLabels.TabIndex = 4
        Me.chkPauseAfterLabels.Text = "Pause after Generating Label"
        Me.chkPauseAfterLabels.UseVisualStyleBackColor = True
        '
        'cboLabelPrinters
        '
        Me.cboLabelPrinters.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cboLabelPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabelPrinters.Enabled = False
        Me.cboLabelPrinters.Location = New System.Drawing.Point(209, 458)
        Me.cboLabelPrinters.Name = "cboLabelPrinters"
        Me.cboLabelPrinters.Size = New System.Drawing.Size(240, 21)
        Me.cboLabelPrinters.TabIndex = 3
        Me.cboLabelPrinters.Tag = "Address Label Printer"
        '
        'lblAddressLabelPrinter
        '
        Me.lblAddressLabelPrinter.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblAddressLabelPrinter.Enabled = False
        Me.lblAddressLabelPrinter.Location = New System.Drawing.Point(85, 458)
        Me.lblAddressLabelPrinter.Name = "lblAddressLabelPrinter"
        Me.lblAddressLabelPrinter.Size = New System.Drawing.Size(120, 23)
        Me.lblAddressLabelPrinter.TabIndex = 2
        Me.lblAddressLabelPrinter.Text = "Address Label Printer"
        Me.lblAddressLabelPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDebugPrint
        '
        Me.grpDebugPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDebugPrint.BackColor = System.Drawing.Color.HotPink
        Me.grpDebugPrint.Controls.Add(Me.txtDebugBatchID)
        Me.grpDebugPrint.Controls.Add(Me.Label1)
        Me.grpDebugPrint.Controls.Add(Me.btnTestLabels)
        Me.grpDebugPrint.Controls.Add(Me.btnTestLetters)
        Me.grpDebugPrint.Location = New System.Drawing.Point(633, 420)
        Me.grpDebugPrint.Name = "grpDebugPrint"
        Me.grpDebugPrint.Size = New System.Drawing.Size(157, 118)
        Me.grpDebugPrint.TabIndex = 6
        Me.grpDebugPrint.TabStop = False
        Me.grpDebugPrint.Text = "Debug Print"
        Me.grpDebugPrint.Visible = False
        '
        'txtDebugBatchID
        '
        Me.txtDebugBatchID.Location = New System.Drawing.Point(60, 16)
        Me.txtDebugBatchID.Name = "txtDebugBatchID"
        Me.txtDebugBatchID.Size = New System.Drawing.Size(68, 20)
        Me.txtDebugBatchID.TabIndex = 18
        Me.txtDebugBatchID.Text = "975"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "BatchID"
        '
        'frmBatchIssueOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1008, 556)
        Me.Controls.Add(Me.grpDebugPrint)
        Me.Controls.Add(Me.cboLabelPrinters)
        Me.Controls.Add(Me.lblAddressLabelPrinter)
        Me.Controls.Add(Me.chkPauseAfterLabels)
        Me.Controls.Add(Me.ChkGenerateLabels)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.chkGenerateAddDocs)
        Me.Controls.Add(Me.btnOK)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(1000, 500)
        Me.Name = "frmBatchIssueOptions"
        Me.Text = "Generate Batch Options"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDebugPrint.ResumeLayout(False)
        Me.grpDebugPrint.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkGenerateAddDocs As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnTestLabels As System.Windows.Forms.Button
    Friend WithEvents btnTestLetters As System.Windows.Forms.Button
    Friend WithEvents ChkGenerateLabels As System.Windows.Forms.CheckBox
    Friend WithEvents chkPauseAfterLabels As System.Windows.Forms.CheckBox
    Public WithEvents cboLabelPrinters As System.Windows.Forms.ComboBox
    Public WithEvents lblAddressLabelPrinter As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpDebugPrint As System.Windows.Forms.GroupBox
    Friend WithEvents txtDebugBatchID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colstatewicid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colhouseholdid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFullName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWicCategory As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colErrorTxt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck0 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPFDTU0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFDTU0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLDTU0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPFDTU1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFDTU1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLDTU1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colFDTU2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLDTU2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colFDTU3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLDTU3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colFDTU4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLDTU4 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
