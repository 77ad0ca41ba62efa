<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPotentialDuplicateParticipants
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtInclude = New System.Windows.Forms.TextBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.rbStateWicID = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgvStateWicID = New System.Windows.Forms.DataGridView
        Me.cStateWicID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnDelete = New System.Windows.Forms.Button
        Me.rbStateDefined = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnViewCriteria = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudShowTop = New System.Windows.Forms.NumericUpDown
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.cID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cPercentMatch = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cStateWicId1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cName1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cStateWicId2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cName2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cDateOfBirth = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMiddleInitial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cZip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cTelephone1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cTelephone2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cSSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cRaceDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cEthnicityDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMaidenFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMaidenMI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cMaidenLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cLastCrtEffDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cLastLDTU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cAgency = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cClinic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cHouseholdID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cGender = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnCompare = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnExportToExcel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvStateWicID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudShowTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(152, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtInclude
        '
        Me.txtInclude.Location = New System.Drawing.Point(56, 14)
        Me.txtInclude.MaxLength = 8
        Me.txtInclude.Name = "txtInclude"
        Me.txtInclude.Size = New System.Drawing.Size(90, 20)
        Me.txtInclude.TabIndex = 0
        '
        'lblAgency
        '
        Me.lblAgency.AutoSize = True
        Me.lblAgency.Location = New System.Drawing.Point(14, 68)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(43, 13)
        Me.lblAgency.TabIndex = 3
        Me.lblAgency.Text = "Agency"
        '
        'rbStateWicID
        '
        Me.rbStateWicID.AutoSize = True
        Me.rbStateWicID.Checked = True
        Me.rbStateWicID.Location = New System.Drawing.Point(61, 20)
        Me.rbStateWicID.Name = "rbStateWicID"
        Me.rbStateWicID.Size = New System.Drawing.Size(88, 17)
        Me.rbStateWicID.TabIndex = 0
        Me.rbStateWicID.TabStop = True
        Me.rbStateWicID.Text = "State WIC ID"
        Me.rbStateWicID.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.rbStateWicID)
        Me.GroupBox1.Controls.Add(Me.rbStateDefined)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(755, 246)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox3)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 36)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(300, 200)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvStateWicID)
        Me.GroupBox3.Controls.Add(Me.btnDelete)
        Me.GroupBox3.Controls.Add(Me.txtInclude)
        Me.GroupBox3.Controls.Add(Me.btnAdd)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(278, 175)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Include"
        '
        'dgvStateWicID
        '
        Me.dgvStateWicID.AllowUserToAddRows = False
        Me.dgvStateWicID.AllowUserToDeleteRows = False
        Me.dgvStateWicID.AllowUserToResizeRows = False
        Me.dgvStateWicID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStateWicID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cStateWicID})
        Me.dgvStateWicID.Location = New System.Drawing.Point(143, 50)
        Me.dgvStateWicID.Name = "dgvStateWicID"
        Me.dgvStateWicID.ReadOnly = True
        Me.dgvStateWicID.RowHeadersVisible = False
        Me.dgvStateWicID.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvStateWicID.Size = New System.Drawing.Size(125, 90)
        Me.dgvStateWicID.StandardTab = True
        Me.dgvStateWicID.TabIndex = 2
        '
        'cStateWicID
        '
        Me.cStateWicID.HeaderText = "State WIC ID"
        Me.cStateWicID.Name = "cStateWicID"
        Me.cStateWicID.ReadOnly = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(193, 146)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'rbStateDefined
        '
        Me.rbStateDefined.AutoSize = True
        Me.rbStateDefined.Location = New System.Drawing.Point(385, 20)
        Me.rbStateDefined.Name = "rbStateDefined"
        Me.rbStateDefined.Size = New System.Drawing.Size(148, 17)
        Me.rbStateDefined.TabIndex = 1
        Me.rbStateDefined.TabStop = True
        Me.rbStateDefined.Text = "State Defined Comparison"
        Me.rbStateDefined.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnViewCriteria)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.nudShowTop)
        Me.GroupBox4.Controls.Add(Me.lblAgency)
        Me.GroupBox4.Controls.Add(Me.cboAgency)
        Me.GroupBox4.Location = New System.Drawing.Point(351, 36)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(372, 199)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'btnViewCriteria
        '
        Me.btnViewCriteria.Location = New System.Drawing.Point(17, 107)
        Me.btnViewCriteria.Name = "btnViewCriteria"
        Me.btnViewCriteria.Size = New System.Drawing.Size(190, 23)
        Me.btnViewCriteria.TabIndex = 5
        Me.btnViewCriteria.Text = "&View Duplicate Participant Criteria"
        Me.btnViewCriteria.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(123, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Records"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Show Top"
        '
        'nudShowTop
        '
        Me.nudShowTop.Location = New System.Drawing.Point(70, 33)
        Me.nudShowTop.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudShowTop.Name = "nudShowTop"
        Me.nudShowTop.Size = New System.Drawing.Size(47, 20)
        Me.nudShowTop.TabIndex = 1
        Me.nudShowTop.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(59, 65)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(292, 21)
        Me.cboAgency.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgv)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(858, 248)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Potential Duplicates Detail"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cID, Me.cPercentMatch, Me.cStateWicId1, Me.cName1, Me.cStateWicId2, Me.cName2, Me.cDateOfBirth, Me.cFirstName, Me.cMiddleInitial, Me.cLastName, Me.cAddress, Me.cCity, Me.cState, Me.cZip, Me.cTelephone1, Me.cTelephone2, Me.cSSN, Me.cRaceDesc, Me.cEthnicityDescription, Me.cMaidenFirstName, Me.cMaidenMI, Me.cMaidenLastName, Me.cLastCrtEffDate, Me.cLastLDTU, Me.cAgency, Me.cClinic, Me.cHouseholdID, Me.cGender})
        Me.dgv.Location = New System.Drawing.Point(7, 16)
        Me.dgv.Margin = New System.Windows.Forms.Padding(6)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(843, 225)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 0
        '
        'cID
        '
        Me.cID.DataPropertyName = "DuplicateParticipantID"
        Me.cID.HeaderText = "ID"
        Me.cID.Name = "cID"
        Me.cID.ReadOnly = True
        Me.cID.Visible = False
        '
        'cPercentMatch
        '
        Me.cPercentMatch.DataPropertyName = "PercentMatch"
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cPercentMatch.DefaultCellStyle = dataGridViewCellStyle2
        Me.cPercentMatch.HeaderText = "Percent Match"
        Me.cPercentMatch.MinimumWidth = 50
        Me.cPercentMatch.Name = "cPercentMatch"
        Me.cPercentMatch.ReadOnly = True
        Me.cPercentMatch.Width = 50
        '
        'cStateWicId1
        '
        Me.cStateWicId1.DataPropertyName = "StateWicID1"
        Me.cStateWicId1.HeaderText = "Participant 1 State WIC ID"
        Me.cStateWicId1.MinimumWidth = 80
        Me.cStateWicId1.Name = "cStateWicId1"
        Me.cStateWicId1.ReadOnly = True
        '
        'cName1
        '
        Me.cName1.DataPropertyName = "DisplayName1"
        Me.cName1.HeaderText = "Participant 1 Name"
        Me.cName1.MinimumWidth = 80
        Me.cName1.Name = "cName1"
        Me.cName1.ReadOnly = True
        Me.cName1.Width = 200
        '
        'cStateWicId2
        '
        Me.cStateWicId2.DataPropertyName = "StateWicID2"
        Me.cStateWicId2.HeaderText = "Participant 2 State WIC ID"
        Me.cStateWicId2.MinimumWidth = 80
        Me.cStateWicId2.Name = "cStateWicId2"
        Me.cStateWicId2.ReadOnly = True
        '
        'cName2
        '
        Me.cName2.DataPropertyName = "DisplayName2"
        Me.cName2.HeaderText = "Participant 2 Name"
        Me.cName2.MinimumWidth = 80
        Me.cName2.Name = "cName2"
        Me.cName2.ReadOnly = True
        Me.cName2.Width = 200
        '
        'cDateOfBirth
        '
        Me.cDateOfBirth.DataPropertyName = "DateOfBirth"
        Me.cDateOfBirth.HeaderText = "Date of Birth"
        Me.cDateOfBirth.MinimumWidth = 50
        Me.cDateOfBirth.Name = "cDateOfBirth"
        Me.cDateOfBirth.ReadOnly = True
        Me.cDateOfBirth.Width = 80
        '
        'cFirstName
        '
        Me.cFirstName.DataPropertyName = "FirstName"
        Me.cFirstName.HeaderText = "First Name"
        Me.cFirstName.MinimumWidth = 50
        Me.cFirstName.Name = "cFirstName"
        Me.cFirstName.ReadOnly = True
        '
        'cMiddleInitial
        '
        Me.cMiddleInitial.DataPropertyName = "MiddleInitial"
        dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cMiddleInitial.DefaultCellStyle = dataGridViewCellStyle4
        Me.cMiddleInitial.HeaderText = "Middle Initial"
        Me.cMiddleInitial.MinimumWidth = 50
        Me.cMiddleInitial.Name = "cMiddleInitial"
        Me.cMiddleInitial.ReadOnly = True
        Me.cMiddleInitial.Width = 50
        '
        'cLastName
        '
        Me.cLastName.DataPropertyName = "LastName"
        Me.cLastName.HeaderText = "Last Name"
        Me.cLastName.MinimumWidth = 50
        Me.cLastName.Name = "cLastName"
        Me.cLastName.ReadOnly = True
        '
        'cAddress
        '
        Me.cAddress.DataPropertyName = "Address"
        Me.cAddress.HeaderText = "Address"
        Me.cAddress.MinimumWidth = 50
        Me.cAddress.Name = "cAddress"
        Me.cAddress.ReadOnly = True
        Me.cAddress.Width = 200
        '
        'cCity
        '
        Me.cCity.DataPropertyName = "Name"
        Me.cCity.HeaderText = "City"
        Me.cCity.MinimumWidth = 50
        Me.cCity.Name = "cCity"
        Me.cCity.ReadOnly = True
        '
        'cState
        '
        Me.cState.DataPropertyName = "StateCD"
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cState.DefaultCellStyle = dataGridViewCellStyle3
        Me.cState.HeaderText = "State"
        Me.cState.MinimumWidth = 50
        Me.cState.Name = "cState"
        Me.cState.ReadOnly = True
        Me.cState.Width = 50
        '
        'cZip
        '
        Me.cZip.DataPropertyName = "ZipCode"
        Me.cZip.HeaderText = "Zip"
        Me.cZip.MinimumWidth = 50
        Me.cZip.Name = "cZip"
        Me.cZip.ReadOnly = True
        '
        'cTelephone1
        '
        Me.cTelephone1.DataPropertyName = "Telephone1"
        Me.cTelephone1.HeaderText = "Telephone 1"
        Me.cTelephone1.MinimumWidth = 50
        Me.cTelephone1.Name = "cTelephone1"
        Me.cTelephone1.ReadOnly = True
        '
        'cTelephone2
        '
        Me.cTelephone2.DataPropertyName = "Telephone2"
        Me.cTelephone2.HeaderText = "Telephone 2"
        Me.cTelephone2.MinimumWidth = 50
        Me.cTelephone2.Name = "cTelephone2"
        Me.cTelephone2.ReadOnly = True
        '
        'cSSN
        '
        Me.cSSN.DataPropertyName = "SSN"
        Me.cSSN.HeaderText = "SSN"
        Me.cSSN.MinimumWidth = 50
        Me.cSSN.Name = "cSSN"
        Me.cSSN.ReadOnly = True
        '
        'cRaceDesc
        '
        Me.cRaceDesc.DataPropertyName = "RaceDescription"
        Me.cRaceDesc.HeaderText = "Race"
        Me.cRaceDesc.MinimumWidth = 50
        Me.cRaceDesc.Name = "cRaceDesc"
        Me.cRaceDesc.ReadOnly = True
        Me.cRaceDesc.Width = 200
        '
        'cEthnicityDescription
        '
        Me.cEthnicityDescription.DataPropertyName = "EthnicityDescription"
        Me.cEthnicityDescription.HeaderText = "Ethnicity"
        Me.cEthnicityDescription.MinimumWidth = 50
        Me.cEthnicityDescription.Name = "cEthnicityDescription"
        Me.cEthnicityDescription.ReadOnly = True
        Me.cEthnicityDescription.Width = 200
        '
        'cMaidenFirstName
        '
        Me.cMaidenFirstName.DataPropertyName = "MFirstName"
        Me.cMaidenFirstName.HeaderText = "Maiden First Name"
        Me.cMaidenFirstName.MinimumWidth = 50
        Me.cMaidenFirstName.Name = "cMaidenFirstName"
        Me.cMaidenFirstName.ReadOnly = True
        '
        'cMaidenMI
        '
        Me.cMaidenMI.DataPropertyName = "MMiddleInitial"
        Me.cMaidenMI.HeaderText = "Maiden MI"
        Me.cMaidenMI.MinimumWidth = 50
        Me.cMaidenMI.Name = "cMaidenMI"
        Me.cMaidenMI.ReadOnly = True
        '
        'cMaidenLastName
        '
        Me.cMaidenLastName.DataPropertyName = "MLastName"
        Me.cMaidenLastName.HeaderText = "Maiden Last Name"
        Me.cMaidenLastName.MinimumWidth = 50
        Me.cMaidenLastName.Name = "cMaidenLastName"
        Me.cMaidenLastName.ReadOnly = True
        '
        'cLastCrtEffDate
        '
        Me.cLastCrtEffDate.DataPropertyName = "CertEffectiveDate"
        Me.cLastCrtEffDate.HeaderText = "Last Cert Eff Date"
        Me.cLastCrtEffDate.Name = "cLastCrtEffDate"
        Me.cLastCrtEffDate.ReadOnly = True
        Me.cLastCrtEffDate.Width = 80
        '
        'cLastLDTU
        '
        Me.cLastLDTU.DataPropertyName = "LastUseDate"
        Me.cLastLDTU.HeaderText = "Last LDTU"
        Me.cLastLDTU.MinimumWidth = 50
        Me.cLastLDTU.Name = "cLastLDTU"
        Me.cLastLDTU.ReadOnly = True
        Me.cLastLDTU.Width = 80
        '
        'cAgency
        '
        Me.cAgency.DataPropertyName = "Agency"
        Me.cAgency.HeaderText = "Agency"
        Me.cAgency.MinimumWidth = 50
        Me.cAgency.Name = "cAgency"
        Me.cAgency.ReadOnly = True
        '
        'cClinic
        '
        Me.cClinic.DataPropertyName = "ServiceSite"
        Me.cClinic.HeaderText = "Clinic"
        Me.cClinic.MinimumWidth = 50
        Me.cClinic.Name = "cClinic"
        Me.cClinic.ReadOnly = True
        '
        'cHouseholdID
        '
        Me.cHouseholdID.DataPropertyName = "HouseholdID"
        Me.cHouseholdID.HeaderText = "Household ID"
        Me.cHouseholdID.MinimumWidth = 50
        Me.cHouseholdID.Name = "cHouseholdID"
        Me.cHouseholdID.ReadOnly = True
        '
        'cGender
        '
        Me.cGender.DataPropertyName = "Gender"
        dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cGender.DefaultCellStyle = dataGridViewCellStyle1
        Me.cGender.HeaderText = "Gender"
        Me.cGender.MinimumWidth = 50
        Me.cGender.Name = "cGender"
        Me.cGender.ReadOnly = True
        Me.cGender.Width = 50
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(792, 19)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(792, 57)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "&Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCompare
        '
        Me.btnCompare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCompare.Enabled = False
        Me.btnCompare.Location = New System.Drawing.Point(113, 519)
        Me.btnCompare.Name = "btnCompare"
        Me.btnCompare.Size = New System.Drawing.Size(75, 23)
        Me.btnCompare.TabIndex = 5
        Me.btnCompare.Text = "Co&mpare"
        Me.btnCompare.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(792, 518)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportToExcel.Enabled = False
        Me.btnExportToExcel.Location = New System.Drawing.Point(15, 519)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(89, 23)
        Me.btnExportToExcel.TabIndex = 4
        Me.btnExportToExcel.Text = "&Export to Excel"
        Me.btnExportToExcel.UseVisualStyleBackColor = True
        '
        'frmPotentialDuplicateParticipants
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(880, 547)
        Me.Controls.Add(Me.btnExportToExcel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCompare)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(896, 585)
        Me.Name = "frmPotentialDuplicateParticipants"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Potential Duplicate Participants"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvStateWicID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudShowTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtInclude As System.Windows.Forms.TextBox
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents rbStateWicID As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbStateDefined As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudShowTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCompare As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnExportToExcel As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvStateWicID As System.Windows.Forms.DataGridView
    Friend WithEvents btnViewCriteria As System.Windows.Forms.Button
    Friend WithEvents cStateWicID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cPercentMatch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cStateWicId1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cStateWicId2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cDateOfBirth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMiddleInitial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cZip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTelephone1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTelephone2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cRaceDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cEthnicityDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMaidenFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMaidenMI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMaidenLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cLastCrtEffDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cLastLDTU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cAgency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cClinic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cHouseholdID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cGender As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
