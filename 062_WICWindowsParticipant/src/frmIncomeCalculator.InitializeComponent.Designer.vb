Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports Wic.Participant
Imports Wic.Common
Imports WIC.Windows

Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIncomeCalculator))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.grpAdjunctiveElig = New WIC.Windows.Common.GroupBox(Me.components)
        Me.pnlAdjunctiveEligibility = New System.Windows.Forms.Panel
        Me.chkAdjElig1 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof1 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig2 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof2 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig3 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof3 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig4 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof4 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig5 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof5 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig6 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof6 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig7 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof7 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig8 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof8 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig9 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof9 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig10 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof10 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig11 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof11 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig12 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof12 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig13 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof13 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig14 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof14 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig15 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof15 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig16 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof16 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig17 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof17 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig18 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof18 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig19 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof19 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig20 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof20 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig21 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof21 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig22 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof22 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig23 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof23 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig24 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof24 = New System.Windows.Forms.ComboBox
        Me.chkAdjElig25 = New System.Windows.Forms.CheckBox
        Me.cboAdjEligProof25 = New System.Windows.Forms.ComboBox
        Me.grpCurrentIncome = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.dgCurrentIncome = New WIC.Windows.Common.DataGrid
        Me.lblTotalAmountPerMonthVal = New System.Windows.Forms.Label
        Me.lblTotalAmoutPerMonthText = New System.Windows.Forms.Label
        Me.lblHouseholdSize = New System.Windows.Forms.Label
        Me.txtHouseHoldSize = New WIC.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkPendingProofOfIncome = New System.Windows.Forms.CheckBox
        Me.grpTreeviewPanel = New System.Windows.Forms.Panel
        Me.CtlIncomeHistory = New ctlIncomeHistory
        Me.lblOriginalscreendate = New System.Windows.Forms.Label
        Me.lblOrigScreenDateVal = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAdjunctiveElig.SuspendLayout()
        Me.pnlAdjunctiveEligibility.SuspendLayout()
        Me.grpCurrentIncome.SuspendLayout()
        CType(Me.dgCurrentIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTreeviewPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "")
        Me.imgList.Images.SetKeyName(1, "")
        '
        'grpAdjunctiveElig
        '
        Me.grpAdjunctiveElig.Controls.Add(Me.pnlAdjunctiveEligibility)
        Me.grpAdjunctiveElig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAdjunctiveElig.Location = New System.Drawing.Point(330, 14)
        Me.grpAdjunctiveElig.Name = "grpAdjunctiveElig"
        Me.grpAdjunctiveElig.Size = New System.Drawing.Size(376, 278)
        Me.grpAdjunctiveElig.TabIndex = 1
        Me.grpAdjunctiveElig.TabStop = False
        Me.grpAdjunctiveElig.Text = "Adjunctive Eligibility"
        '
        'pnlAdjunctiveEligibility
        '
        Me.pnlAdjunctiveEligibility.AutoScroll = True
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig1)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof1)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig2)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof2)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig3)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof3)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig4)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof4)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig5)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof5)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig6)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof6)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig7)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof7)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig8)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof8)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig9)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof9)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig10)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof10)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig11)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof11)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig12)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof12)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig13)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof13)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig14)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof14)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig15)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof15)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig16)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof16)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig17)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof17)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig18)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof18)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig19)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof19)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig20)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof20)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig21)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof21)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig22)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof22)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig23)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof23)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig24)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof24)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.chkAdjElig25)
        Me.pnlAdjunctiveEligibility.Controls.Add(Me.cboAdjEligProof25)
        Me.pnlAdjunctiveEligibility.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAdjunctiveEligibility.Location = New System.Drawing.Point(3, 16)
        Me.pnlAdjunctiveEligibility.Name = "pnlAdjunctiveEligibility"
        Me.pnlAdjunctiveEligibility.Size = New System.Drawing.Size(370, 259)
        Me.pnlAdjunctiveEligibility.TabIndex = 0
        '
        'chkAdjElig1
        '
        Me.chkAdjElig1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig1.Location = New System.Drawing.Point(16, 5)
        Me.chkAdjElig1.Name = "chkAdjElig1"
        Me.chkAdjElig1.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig1.TabIndex = 10
        Me.chkAdjElig1.Text = "chkAdjElig1"
        Me.chkAdjElig1.Visible = False
        '
        'cboAdjEligProof1
        '
        Me.cboAdjEligProof1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof1.Enabled = False
        Me.cboAdjEligProof1.Location = New System.Drawing.Point(131, 7)
        Me.cboAdjEligProof1.Name = "cboAdjEligProof1"
        Me.cboAdjEligProof1.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof1.TabIndex = 11
        Me.cboAdjEligProof1.Tag = "cboAdjEligProof1"
        Me.cboAdjEligProof1.Visible = False
        '
        'chkAdjElig2
        '
        Me.chkAdjElig2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig2.Location = New System.Drawing.Point(16, 33)
        Me.chkAdjElig2.Name = "chkAdjElig2"
        Me.chkAdjElig2.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig2.TabIndex = 12
        Me.chkAdjElig2.Text = "chkAdjElig2"
        Me.chkAdjElig2.Visible = False
        '
        'cboAdjEligProof2
        '
        Me.cboAdjEligProof2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof2.Enabled = False
        Me.cboAdjEligProof2.Location = New System.Drawing.Point(131, 35)
        Me.cboAdjEligProof2.Name = "cboAdjEligProof2"
        Me.cboAdjEligProof2.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof2.TabIndex = 13
        Me.cboAdjEligProof2.Tag = "cboAdjEligProof2"
        Me.cboAdjEligProof2.Visible = False
        '
        'chkAdjElig3
        '
        Me.chkAdjElig3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig3.Location = New System.Drawing.Point(16, 61)
        Me.chkAdjElig3.Name = "chkAdjElig3"
        Me.chkAdjElig3.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig3.TabIndex = 14
        Me.chkAdjElig3.Text = "chkAdjElig3"
        Me.chkAdjElig3.Visible = False
        '
        'cboAdjEligProof3
        '
        Me.cboAdjEligProof3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof3.Enabled = False
        Me.cboAdjEligProof3.Location = New System.Drawing.Point(131, 63)
        Me.cboAdjEligProof3.Name = "cboAdjEligProof3"
        Me.cboAdjEligProof3.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof3.TabIndex = 15
        Me.cboAdjEligProof3.Tag = "cboAdjEligProof3"
        Me.cboAdjEligProof3.Visible = False
        '
        'chkAdjElig4
        '
        Me.chkAdjElig4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig4.Location = New System.Drawing.Point(16, 90)
        Me.chkAdjElig4.Name = "chkAdjElig4"
        Me.chkAdjElig4.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig4.TabIndex = 16
        Me.chkAdjElig4.Text = "chkAdjElig4"
        Me.chkAdjElig4.Visible = False
        '
        'cboAdjEligProof4
        '
        Me.cboAdjEligProof4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof4.Enabled = False
        Me.cboAdjEligProof4.Location = New System.Drawing.Point(131, 92)
        Me.cboAdjEligProof4.Name = "cboAdjEligProof4"
        Me.cboAdjEligProof4.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof4.TabIndex = 17
        Me.cboAdjEligProof4.Tag = "cboAdjEligProof4"
        Me.cboAdjEligProof4.Visible = False
        '
        'chkAdjElig5
        '
        Me.chkAdjElig5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig5.Location = New System.Drawing.Point(16, 119)
        Me.chkAdjElig5.Name = "chkAdjElig5"
        Me.chkAdjElig5.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig5.TabIndex = 18
        Me.chkAdjElig5.Text = "chkAdjElig5"
        Me.chkAdjElig5.Visible = False
        '
        'cboAdjEligProof5
        '
        Me.cboAdjEligProof5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof5.Enabled = False
        Me.cboAdjEligProof5.Location = New System.Drawing.Point(131, 121)
        Me.cboAdjEligProof5.Name = "cboAdjEligProof5"
        Me.cboAdjEligProof5.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof5.TabIndex = 19
        Me.cboAdjEligProof5.Tag = "cboAdjEligProof5"
        Me.cboAdjEligProof5.Visible = False
        '
        'chkAdjElig6
        '
        Me.chkAdjElig6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig6.Location = New System.Drawing.Point(16, 148)
        Me.chkAdjElig6.Name = "chkAdjElig6"
        Me.chkAdjElig6.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig6.TabIndex = 20
        Me.chkAdjElig6.Text = "chkAdjElig6"
        Me.chkAdjElig6.Visible = False
        '
        'cboAdjEligProof6
        '
        Me.cboAdjEligProof6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof6.Enabled = False
        Me.cboAdjEligProof6.Location = New System.Drawing.Point(131, 150)
        Me.cboAdjEligProof6.Name = "cboAdjEligProof6"
        Me.cboAdjEligProof6.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof6.TabIndex = 21
        Me.cboAdjEligProof6.Tag = "cboAdjEligProof6"
        Me.cboAdjEligProof6.Visible = False
        '
        'chkAdjElig7
        '
        Me.chkAdjElig7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig7.Location = New System.Drawing.Point(16, 177)
        Me.chkAdjElig7.Name = "chkAdjElig7"
        Me.chkAdjElig7.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig7.TabIndex = 22
        Me.chkAdjElig7.Text = "chkAdjElig7"
        Me.chkAdjElig7.Visible = False
        '
        'cboAdjEligProof7
        '
        Me.cboAdjEligProof7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof7.Enabled = False
        Me.cboAdjEligProof7.Location = New System.Drawing.Point(131, 179)
        Me.cboAdjEligProof7.Name = "cboAdjEligProof7"
        Me.cboAdjEligProof7.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof7.TabIndex = 23
        Me.cboAdjEligProof7.Tag = "cboAdjEligProof7"
        Me.cboAdjEligProof7.Visible = False
        '
        'chkAdjElig8
        '
        Me.chkAdjElig8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig8.Location = New System.Drawing.Point(16, 206)
        Me.chkAdjElig8.Name = "chkAdjElig8"
        Me.chkAdjElig8.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig8.TabIndex = 24
        Me.chkAdjElig8.Text = "chkAdjElig8"
        Me.chkAdjElig8.Visible = False
        '
        'cboAdjEligProof8
        '
        Me.cboAdjEligProof8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof8.Enabled = False
        Me.cboAdjEligProof8.Location = New System.Drawing.Point(131, 208)
        Me.cboAdjEligProof8.Name = "cboAdjEligProof8"
        Me.cboAdjEligProof8.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof8.TabIndex = 25
        Me.cboAdjEligProof8.Tag = "cboAdjEligProof8"
        Me.cboAdjEligProof8.Visible = False
        '
        'chkAdjElig9
        '
        Me.chkAdjElig9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig9.Location = New System.Drawing.Point(16, 235)
        Me.chkAdjElig9.Name = "chkAdjElig9"
        Me.chkAdjElig9.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig9.TabIndex = 26
        Me.chkAdjElig9.Text = "chkAdjElig9"
        Me.chkAdjElig9.Visible = False
        '
        'cboAdjEligProof9
        '
        Me.cboAdjEligProof9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof9.Enabled = False
        Me.cboAdjEligProof9.Location = New System.Drawing.Point(131, 237)
        Me.cboAdjEligProof9.Name = "cboAdjEligProof9"
        Me.cboAdjEligProof9.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof9.TabIndex = 27
        Me.cboAdjEligProof9.Tag = "cboAdjEligProof9"
        Me.cboAdjEligProof9.Visible = False
        '
        'chkAdjElig10
        '
        Me.chkAdjElig10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig10.Location = New System.Drawing.Point(16, 264)
        Me.chkAdjElig10.Name = "chkAdjElig10"
        Me.chkAdjElig10.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig10.TabIndex = 28
        Me.chkAdjElig10.Text = "chkAdjElig10"
        Me.chkAdjElig10.Visible = False
        '
        'cboAdjEligProof10
        '
        Me.cboAdjEligProof10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof10.Enabled = False
        Me.cboAdjEligProof10.Location = New System.Drawing.Point(131, 265)
        Me.cboAdjEligProof10.Name = "cboAdjEligProof10"
        Me.cboAdjEligProof10.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof10.TabIndex = 29
        Me.cboAdjEligProof10.Tag = "cboAdjEligProof10"
        Me.cboAdjEligProof10.Visible = False
        '
        'chkAdjElig11
        '
        Me.chkAdjElig11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig11.Location = New System.Drawing.Point(16, 291)
        Me.chkAdjElig11.Name = "chkAdjElig11"
        Me.chkAdjElig11.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig11.TabIndex = 30
        Me.chkAdjElig11.Text = "chkAdjElig11"
        Me.chkAdjElig11.Visible = False
        '
        'cboAdjEligProof11
        '
        Me.cboAdjEligProof11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof11.Enabled = False
        Me.cboAdjEligProof11.Location = New System.Drawing.Point(131, 293)
        Me.cboAdjEligProof11.Name = "cboAdjEligProof11"
        Me.cboAdjEligProof11.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof11.TabIndex = 31
        Me.cboAdjEligProof11.Tag = "cboAdjEligProof11"
        Me.cboAdjEligProof11.Visible = False
        '
        'chkAdjElig12
        '
        Me.chkAdjElig12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig12.Location = New System.Drawing.Point(16, 319)
        Me.chkAdjElig12.Name = "chkAdjElig12"
        Me.chkAdjElig12.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig12.TabIndex = 32
        Me.chkAdjElig12.Text = "chkAdjElig12"
        Me.chkAdjElig12.Visible = False
        '
        'cboAdjEligProof12
        '
        Me.cboAdjEligProof12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof12.Enabled = False
        Me.cboAdjEligProof12.Location = New System.Drawing.Point(131, 321)
        Me.cboAdjEligProof12.Name = "cboAdjEligProof12"
        Me.cboAdjEligProof12.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof12.TabIndex = 33
        Me.cboAdjEligProof12.Tag = "cboAdjEligProof12"
        Me.cboAdjEligProof12.Visible = False
        '
        'chkAdjElig13
        '
        Me.chkAdjElig13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig13.Location = New System.Drawing.Point(16, 347)
        Me.chkAdjElig13.Name = "chkAdjElig13"
        Me.chkAdjElig13.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig13.TabIndex = 34
        Me.chkAdjElig13.Text = "chkAdjElig13"
        Me.chkAdjElig13.Visible = False
        '
        'cboAdjEligProof13
        '
        Me.cboAdjEligProof13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof13.Enabled = False
        Me.cboAdjEligProof13.Location = New System.Drawing.Point(131, 349)
        Me.cboAdjEligProof13.Name = "cboAdjEligProof13"
        Me.cboAdjEligProof13.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof13.TabIndex = 35
        Me.cboAdjEligProof13.Tag = "cboAdjEligProof13"
        Me.cboAdjEligProof13.Visible = False
        '
        'chkAdjElig14
        '
        Me.chkAdjElig14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig14.Location = New System.Drawing.Point(16, 375)
        Me.chkAdjElig14.Name = "chkAdjElig14"
        Me.chkAdjElig14.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig14.TabIndex = 36
        Me.chkAdjElig14.Text = "chkAdjElig14"
        Me.chkAdjElig14.Visible = False
        '
        'cboAdjEligProof14
        '
        Me.cboAdjEligProof14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof14.Enabled = False
        Me.cboAdjEligProof14.Location = New System.Drawing.Point(131, 377)
        Me.cboAdjEligProof14.Name = "cboAdjEligProof14"
        Me.cboAdjEligProof14.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof14.TabIndex = 37
        Me.cboAdjEligProof14.Tag = "cboAdjEligProof14"
        Me.cboAdjEligProof14.Visible = False
        '
        'chkAdjElig15
        '
        Me.chkAdjElig15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig15.Location = New System.Drawing.Point(16, 403)
        Me.chkAdjElig15.Name = "chkAdjElig15"
        Me.chkAdjElig15.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig15.TabIndex = 38
        Me.chkAdjElig15.Text = "chkAdjElig15"
        Me.chkAdjElig15.Visible = False
        '
        'cboAdjEligProof15
        '
        Me.cboAdjEligProof15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof15.Enabled = False
        Me.cboAdjEligProof15.Location = New System.Drawing.Point(131, 405)
        Me.cboAdjEligProof15.Name = "cboAdjEligProof15"
        Me.cboAdjEligProof15.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof15.TabIndex = 39
        Me.cboAdjEligProof15.Tag = "cboAdjEligProof15"
        Me.cboAdjEligProof15.Visible = False
        '
        'chkAdjElig16
        '
        Me.chkAdjElig16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig16.Location = New System.Drawing.Point(16, 431)
        Me.chkAdjElig16.Name = "chkAdjElig16"
        Me.chkAdjElig16.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig16.TabIndex = 40
        Me.chkAdjElig16.Text = "chkAdjElig16"
        Me.chkAdjElig16.Visible = False
        '
        'cboAdjEligProof16
        '
        Me.cboAdjEligProof16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof16.Enabled = False
        Me.cboAdjEligProof16.Location = New System.Drawing.Point(131, 433)
        Me.cboAdjEligProof16.Name = "cboAdjEligProof16"
        Me.cboAdjEligProof16.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof16.TabIndex = 41
        Me.cboAdjEligProof16.Tag = "cboAdjEligProof16"
        Me.cboAdjEligProof16.Visible = False
        '
        'chkAdjElig17
        '
        Me.chkAdjElig17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig17.Location = New System.Drawing.Point(16, 459)
        Me.chkAdjElig17.Name = "chkAdjElig17"
        Me.chkAdjElig17.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig17.TabIndex = 42
        Me.chkAdjElig17.Text = "chkAdjElig17"
        Me.chkAdjElig17.Visible = False
        '
        'cboAdjEligProof17
        '
        Me.cboAdjEligProof17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof17.Enabled = False
        Me.cboAdjEligProof17.Location = New System.Drawing.Point(131, 461)
        Me.cboAdjEligProof17.Name = "cboAdjEligProof17"
        Me.cboAdjEligProof17.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof17.TabIndex = 43
        Me.cboAdjEligProof17.Tag = "cboAdjEligProof17"
        Me.cboAdjEligProof17.Visible = False
        '
        'chkAdjElig18
        '
        Me.chkAdjElig18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig18.Location = New System.Drawing.Point(16, 487)
        Me.chkAdjElig18.Name = "chkAdjElig18"
        Me.chkAdjElig18.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig18.TabIndex = 44
        Me.chkAdjElig18.Text = "chkAdjElig18"
        Me.chkAdjElig18.Visible = False
        '
        'cboAdjEligProof18
        '
        Me.cboAdjEligProof18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof18.Enabled = False
        Me.cboAdjEligProof18.Location = New System.Drawing.Point(131, 489)
        Me.cboAdjEligProof18.Name = "cboAdjEligProof18"
        Me.cboAdjEligProof18.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof18.TabIndex = 45
        Me.cboAdjEligProof18.Tag = "cboAdjEligProof18"
        Me.cboAdjEligProof18.Visible = False
        '
        'chkAdjElig19
        '
        Me.chkAdjElig19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig19.Location = New System.Drawing.Point(16, 515)
        Me.chkAdjElig19.Name = "chkAdjElig19"
        Me.chkAdjElig19.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig19.TabIndex = 46
        Me.chkAdjElig19.Text = "chkAdjElig19"
        Me.chkAdjElig19.Visible = False
        '
        'cboAdjEligProof19
        '
        Me.cboAdjEligProof19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof19.Enabled = False
        Me.cboAdjEligProof19.Location = New System.Drawing.Point(131, 517)
        Me.cboAdjEligProof19.Name = "cboAdjEligProof19"
        Me.cboAdjEligProof19.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof19.TabIndex = 47
        Me.cboAdjEligProof19.Tag = "cboAdjEligProof19"
        Me.cboAdjEligProof19.Visible = False
        '
        'chkAdjElig20
        '
        Me.chkAdjElig20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig20.Location = New System.Drawing.Point(16, 543)
        Me.chkAdjElig20.Name = "chkAdjElig20"
        Me.chkAdjElig20.Size = New System.Drawing.Size(115, 24)
        Me.chkAdjElig20.TabIndex = 48
        Me.chkAdjElig20.Text = "chkAdjElig20"
        Me.chkAdjElig20.Visible = False
        '
        'cboAdjEligProof20
        '
        Me.cboAdjEligProof20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof20.Enabled = False
        Me.cboAdjEligProof20.Location = New System.Drawing.Point(131, 545)
        Me.cboAdjEligProof20.Name = "cboAdjEligProof20"
        Me.cboAdjEligProof20.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof20.TabIndex = 49
        Me.cboAdjEligProof20.Tag = "cboAdjEligProof20"
        Me.cboAdjEligProof20.Visible = False
        '
        'chkAdjElig21
        '
        Me.chkAdjElig21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig21.Location = New System.Drawing.Point(17, 571)
        Me.chkAdjElig21.Name = "chkAdjElig21"
        Me.chkAdjElig21.Size = New System.Drawing.Size(114, 24)
        Me.chkAdjElig21.TabIndex = 50
        Me.chkAdjElig21.Text = "chkAdjElig21"
        Me.chkAdjElig21.Visible = False
        '
        'cboAdjEligProof21
        '
        Me.cboAdjEligProof21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof21.Enabled = False
        Me.cboAdjEligProof21.Location = New System.Drawing.Point(131, 573)
        Me.cboAdjEligProof21.Name = "cboAdjEligProof21"
        Me.cboAdjEligProof21.Size = New System.Drawing.Size(214, 21)
        Me.cboAdjEligProof21.TabIndex = 51
        Me.cboAdjEligProof21.Tag = "cboAdjEligProof21"
        Me.cboAdjEligProof21.Visible = False
        '
        'chkAdjElig22
        '
        Me.chkAdjElig22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig22.Location = New System.Drawing.Point(17, 599)
        Me.chkAdjElig22.Name = "chkAdjElig22"
        Me.chkAdjElig22.Size = New System.Drawing.Size(114, 24)
        Me.chkAdjElig22.TabIndex = 52
        Me.chkAdjElig22.Text = "chkAdjElig22"
        Me.chkAdjElig22.Visible = False
        '
        'cboAdjEligProof22
        '
        Me.cboAdjEligProof22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof22.Enabled = False
        Me.cboAdjEligProof22.Location = New System.Drawing.Point(131, 601)
        Me.cboAdjEligProof22.Name = "cboAdjEligProof22"
        Me.cboAdjEligProof22.Size = New System.Drawing.Size(214, 21)
        Me.cboAdjEligProof22.TabIndex = 53
        Me.cboAdjEligProof22.Tag = "cboAdjEligProof22"
        Me.cboAdjEligProof22.Visible = False
        '
        'chkAdjElig23
        '
        Me.chkAdjElig23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig23.Location = New System.Drawing.Point(17, 627)
        Me.chkAdjElig23.Name = "chkAdjElig23"
        Me.chkAdjElig23.Size = New System.Drawing.Size(114, 24)
        Me.chkAdjElig23.TabIndex = 54
        Me.chkAdjElig23.Text = "chkAdjElig23"
        Me.chkAdjElig23.Visible = False
        '
        'cboAdjEligProof23
        '
        Me.cboAdjEligProof23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof23.Enabled = False
        Me.cboAdjEligProof23.Location = New System.Drawing.Point(131, 629)
        Me.cboAdjEligProof23.Name = "cboAdjEligProof23"
        Me.cboAdjEligProof23.Size = New System.Drawing.Size(214, 21)
        Me.cboAdjEligProof23.TabIndex = 55
        Me.cboAdjEligProof23.Tag = "cboAdjEligProof23"
        Me.cboAdjEligProof23.Visible = False
        '
        'chkAdjElig24
        '
        Me.chkAdjElig24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig24.Location = New System.Drawing.Point(17, 655)
        Me.chkAdjElig24.Name = "chkAdjElig24"
        Me.chkAdjElig24.Size = New System.Drawing.Size(114, 24)
        Me.chkAdjElig24.TabIndex = 56
        Me.chkAdjElig24.Text = "chkAdjElig24"
        Me.chkAdjElig24.Visible = False
        '
        'cboAdjEligProof24
        '
        Me.cboAdjEligProof24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof24.Enabled = False
        Me.cboAdjEligProof24.Location = New System.Drawing.Point(132, 657)
        Me.cboAdjEligProof24.Name = "cboAdjEligProof24"
        Me.cboAdjEligProof24.Size = New System.Drawing.Size(213, 21)
        Me.cboAdjEligProof24.TabIndex = 57
        Me.cboAdjEligProof24.Tag = "cboAdjEligProof24"
        Me.cboAdjEligProof24.Visible = False
        '
        'chkAdjElig25
        '
        Me.chkAdjElig25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdjElig25.Location = New System.Drawing.Point(17, 683)
        Me.chkAdjElig25.Name = "chkAdjElig25"
        Me.chkAdjElig25.Size = New System.Drawing.Size(114, 24)
        Me.chkAdjElig25.TabIndex = 58
        Me.chkAdjElig25.Text = "chkAdjElig25"
        Me.chkAdjElig25.Visible = False
        '
        'cboAdjEligProof25
        '
        Me.cboAdjEligProof25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdjEligProof25.Enabled = False
        Me.cboAdjEligProof25.Location = New System.Drawing.Point(131, 685)
        Me.cboAdjEligProof25.Name = "cboAdjEligProof25"
        Me.cboAdjEligProof25.Size = New System.Drawing.Size(214, 21)
        Me.cboAdjEligProof25.TabIndex = 59
        Me.cboAdjEligProof25.Tag = "cboAdjEligProof25"
        Me.cboAdjEligProof25.Visible = False
        '
        'grpCurrentIncome
        '
        Me.grpCurrentIncome.Controls.Add(Me.btnDelete)
        Me.grpCurrentIncome.Controls.Add(Me.btnEdit)
        Me.grpCurrentIncome.Controls.Add(Me.btnAdd)
        Me.grpCurrentIncome.Controls.Add(Me.dgCurrentIncome)
        Me.grpCurrentIncome.Controls.Add(Me.lblTotalAmountPerMonthVal)
        Me.grpCurrentIncome.Controls.Add(Me.lblTotalAmoutPerMonthText)
        Me.grpCurrentIncome.Controls.Add(Me.lblHouseholdSize)
        Me.grpCurrentIncome.Controls.Add(Me.txtHouseHoldSize)
        Me.grpCurrentIncome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCurrentIncome.Location = New System.Drawing.Point(331, 321)
        Me.grpCurrentIncome.Name = "grpCurrentIncome"
        Me.grpCurrentIncome.Size = New System.Drawing.Size(376, 236)
        Me.grpCurrentIncome.TabIndex = 3
        Me.grpCurrentIncome.TabStop = False
        Me.grpCurrentIncome.Text = "Income Information"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleDescription = ""
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(272, 152)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "&Delete Item"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(184, 152)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "&Edit Item"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(96, 152)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add Item"
        '
        'dgCurrentIncome
        '
        Me.dgCurrentIncome.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgCurrentIncome.CaptionVisible = False
        Me.dgCurrentIncome.DataMember = ""
        Me.dgCurrentIncome.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCurrentIncome.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dgCurrentIncome.Location = New System.Drawing.Point(16, 16)
        Me.dgCurrentIncome.Mode = WIC.Windows.Common.SelectionMode.FullRowSingleClicked
        Me.dgCurrentIncome.Name = "dgCurrentIncome"
        Me.dgCurrentIncome.PreferredColumnWidth = 600
        Me.dgCurrentIncome.RowHeadersVisible = False
        Me.dgCurrentIncome.Size = New System.Drawing.Size(341, 120)
        Me.dgCurrentIncome.TabIndex = 3
        '
        'lblTotalAmountPerMonthVal
        '
        Me.lblTotalAmountPerMonthVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTotalAmountPerMonthVal.Location = New System.Drawing.Point(270, 192)
        Me.lblTotalAmountPerMonthVal.Name = "lblTotalAmountPerMonthVal"
        Me.lblTotalAmountPerMonthVal.Size = New System.Drawing.Size(81, 16)
        Me.lblTotalAmountPerMonthVal.TabIndex = 7
        Me.lblTotalAmountPerMonthVal.Text = "$0"
        Me.lblTotalAmountPerMonthVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalAmoutPerMonthText
        '
        Me.lblTotalAmoutPerMonthText.Location = New System.Drawing.Point(142, 192)
        Me.lblTotalAmoutPerMonthText.Name = "lblTotalAmoutPerMonthText"
        Me.lblTotalAmoutPerMonthText.Size = New System.Drawing.Size(128, 16)
        Me.lblTotalAmoutPerMonthText.TabIndex = 6
        Me.lblTotalAmoutPerMonthText.Text = "Total Amount per Month"
        Me.lblTotalAmoutPerMonthText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHouseholdSize
        '
        Me.lblHouseholdSize.Location = New System.Drawing.Point(6, 192)
        Me.lblHouseholdSize.Name = "lblHouseholdSize"
        Me.lblHouseholdSize.Size = New System.Drawing.Size(88, 16)
        Me.lblHouseholdSize.TabIndex = 4
        Me.lblHouseholdSize.Text = "Household Size"
        Me.lblHouseholdSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHouseHoldSize
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.txtHouseHoldSize.Appearance = Appearance1
        Me.txtHouseHoldSize.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.txtHouseHoldSize.InputMask = "99"
        Me.txtHouseHoldSize.Location = New System.Drawing.Point(102, 191)
        Me.txtHouseHoldSize.Name = "txtHouseHoldSize"
        Me.txtHouseHoldSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtHouseHoldSize.Size = New System.Drawing.Size(40, 20)
        Me.txtHouseHoldSize.TabIndex = 7
        Me.txtHouseHoldSize.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txtHouseHoldSize.Tag = HouseholdSize
        '
        'btnCopy
        '
        Me.btnCopy.Enabled = False
        Me.btnCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopy.Location = New System.Drawing.Point(144, 575)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(176, 23)
        Me.btnCopy.TabIndex = 8
        Me.btnCopy.Text = "&Copy Items to Current Income"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(515, 573)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(611, 573)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'chkPendingProofOfIncome
        '
        Me.chkPendingProofOfIncome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPendingProofOfIncome.Location = New System.Drawing.Point(347, 297)
        Me.chkPendingProofOfIncome.Name = "chkPendingProofOfIncome"
        Me.chkPendingProofOfIncome.Size = New System.Drawing.Size(152, 24)
        Me.chkPendingProofOfIncome.TabIndex = 2
        Me.chkPendingProofOfIncome.Text = "Pending Proof of Income"
        '
        'grpTreeviewPanel
        '
        Me.grpTreeviewPanel.Controls.Add(Me.CtlIncomeHistory)
        Me.grpTreeviewPanel.Location = New System.Drawing.Point(16, 16)
        Me.grpTreeviewPanel.Name = "grpTreeviewPanel"
        Me.grpTreeviewPanel.Size = New System.Drawing.Size(304, 544)
        Me.grpTreeviewPanel.TabIndex = 9
        '
        'CtlIncomeHistory
        '
        Me.CtlIncomeHistory.CurrentIncomeContact = Nothing
        Me.CtlIncomeHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlIncomeHistory.IsEnabled = False
        Me.CtlIncomeHistory.Location = New System.Drawing.Point(0, 0)
        Me.CtlIncomeHistory.Name = "CtlIncomeHistory"
        Me.CtlIncomeHistory.Padding = New System.Windows.Forms.Padding(5)
        Me.CtlIncomeHistory.Size = New System.Drawing.Size(304, 544)
        Me.CtlIncomeHistory.TabIndex = 0
        '
        'lblOriginalscreendate
        '
        Me.lblOriginalscreendate.AutoSize = True
        Me.lblOriginalscreendate.Location = New System.Drawing.Point(19, 556)
        Me.lblOriginalscreendate.Name = "lblOriginalscreendate"
        Me.lblOriginalscreendate.Size = New System.Drawing.Size(122, 13)
        Me.lblOriginalscreendate.TabIndex = 10
        Me.lblOriginalscreendate.Text = "Original Screening Date:"
        '
        'lblOrigScreenDateVal
        '
        Me.lblOrigScreenDateVal.AutoSize = True
        Me.lblOrigScreenDateVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblOrigScreenDateVal.Location = New System.Drawing.Point(140, 556)
        Me.lblOrigScreenDateVal.Name = "lblOrigScreenDateVal"
        Me.lblOrigScreenDateVal.Size = New System.Drawing.Size(0, 13)
        Me.lblOrigScreenDateVal.TabIndex = 11
        '
        'frmIncomeCalculator
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(717, 609)
        Me.Controls.Add(Me.lblOrigScreenDateVal)
        Me.Controls.Add(Me.lblOriginalscreendate)
        Me.Controls.Add(Me.grpTreeviewPanel)
        Me.Controls.Add(Me.chkPendingProofOfIncome)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.grpCurrentIncome)
        Me.Controls.Add(Me.grpAdjunctiveElig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIncomeCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Me.InitialWindowTitle
        Me.grpAdjunctiveElig.ResumeLayout(False)
        Me.pnlAdjunctiveEligibility.ResumeLayout(False)
        Me.grpCurrentIncome.ResumeLayout(False)
        Me.grpCurrentIncome.PerformLayout()
        CType(Me.dgCurrentIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTreeviewPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
