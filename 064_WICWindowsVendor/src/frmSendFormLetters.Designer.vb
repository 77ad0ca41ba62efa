Partial Class frmSendFormLetters
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grpSearch = New WIC.Windows.Common.GroupBoxControl
        Me.grpFormLetterType = New WIC.Windows.Common.GroupBoxControl
        Me.radCustomLetterType = New WIC.Windows.Common.RadioButtonControl
        Me.radStandardLetterType = New WIC.Windows.Common.RadioButtonControl
        Me.btnSearchForCorporateParents = New WIC.Windows.Common.ButtonControl
        Me.btnClearSearchCriteria = New WIC.Windows.Common.ButtonControl
        Me.lblGeographicRegion = New WIC.Windows.Common.LabelControl
        Me.lstGeographicRegion = New System.Windows.Forms.ListBox
        Me.umeStampNumber = New WIC.Windows.Common.MaskableTextBox
        Me.lblStampNumber = New WIC.Windows.Common.LabelControl
        Me.lblCorpParent = New WIC.Windows.Common.LabelControl
        Me.cboCorpParent = New System.Windows.Forms.ComboBox
        Me.umeVendorID = New WIC.Windows.Common.MaskableTextBox
        Me.Label1 = New WIC.Windows.Common.LabelControl
        Me.lstPeerGroup = New System.Windows.Forms.ListBox
        Me.grpVendorAddress = New WIC.Windows.Common.GroupBoxControl
        Me.umeZIP = New WIC.Windows.Common.ZipControl
        Me.lblZIP = New WIC.Windows.Common.LabelControl
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.lblCity = New WIC.Windows.Common.LabelControl
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New WIC.Windows.Common.LabelControl
        Me.btnSearchForVendors = New WIC.Windows.Common.ButtonControl
        Me.lblStatus = New WIC.Windows.Common.LabelControl
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblVendorID = New WIC.Windows.Common.LabelControl
        Me.lblStoreType = New WIC.Windows.Common.LabelControl
        Me.lstStoreType = New System.Windows.Forms.ListBox
        Me.grpVendorSearchResults = New WIC.Windows.Common.GroupBoxControl
        Me.dgvResults = New WIC.Windows.Common.EditableDataGridView
        Me.EDIT_COMMUNICATIONOPTION = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.grpOrderBy = New WIC.Windows.Common.GroupBoxControl
        Me.pnlOrderBy = New System.Windows.Forms.Panel
        Me.radOrderByVendorName = New WIC.Windows.Common.RadioButtonControl
        Me.radOrderByVendorID = New WIC.Windows.Common.RadioButtonControl
        Me.radOrderByStampNumber = New WIC.Windows.Common.RadioButtonControl
        Me.grpOverrideAll = New WIC.Windows.Common.GroupBoxControl
        Me.pnlCommunicationOption = New System.Windows.Forms.Panel
        Me.radMail = New WIC.Windows.Common.RadioButtonControl
        Me.radFax = New WIC.Windows.Common.RadioButtonControl
        Me.radEmail = New WIC.Windows.Common.RadioButtonControl
        Me.btnSelectAll = New WIC.Windows.Common.ButtonControl
        Me.btnSend = New WIC.Windows.Common.ButtonControl
        Me.btnClose = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnLoadRecoveryFile = New WIC.Windows.Common.ButtonControl
        Me.grpSearch.SuspendLayout()
        Me.grpFormLetterType.SuspendLayout()
        Me.grpVendorAddress.SuspendLayout()
        Me.grpVendorSearchResults.SuspendLayout()
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrderBy.SuspendLayout()
        Me.pnlOrderBy.SuspendLayout()
        Me.grpOverrideAll.SuspendLayout()
        Me.pnlCommunicationOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.grpFormLetterType)
        Me.grpSearch.Controls.Add(Me.btnSearchForCorporateParents)
        Me.grpSearch.Controls.Add(Me.btnClearSearchCriteria)
        Me.grpSearch.Controls.Add(Me.lblGeographicRegion)
        Me.grpSearch.Controls.Add(Me.lstGeographicRegion)
        Me.grpSearch.Controls.Add(Me.umeStampNumber)
        Me.grpSearch.Controls.Add(Me.lblStampNumber)
        Me.grpSearch.Controls.Add(Me.lblCorpParent)
        Me.grpSearch.Controls.Add(Me.cboCorpParent)
        Me.grpSearch.Controls.Add(Me.umeVendorID)
        Me.grpSearch.Controls.Add(Me.Label1)
        Me.grpSearch.Controls.Add(Me.lstPeerGroup)
        Me.grpSearch.Controls.Add(Me.grpVendorAddress)
        Me.grpSearch.Controls.Add(Me.btnSearchForVendors)
        Me.grpSearch.Controls.Add(Me.lblStatus)
        Me.grpSearch.Controls.Add(Me.cboStatus)
        Me.grpSearch.Controls.Add(Me.lblVendorID)
        Me.grpSearch.Controls.Add(Me.lblStoreType)
        Me.grpSearch.Controls.Add(Me.lstStoreType)
        Me.grpSearch.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpSearch.Location = New System.Drawing.Point(8, 4)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpSearch.Size = New System.Drawing.Size(680, 250)
        Me.grpSearch.TabIndex = 1
        Me.grpSearch.Text = "Search Criteria"
        '
        'grpFormLetterType
        '
        Me.grpFormLetterType.Controls.Add(Me.radCustomLetterType)
        Me.grpFormLetterType.Controls.Add(Me.radStandardLetterType)
        Me.grpFormLetterType.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpFormLetterType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpFormLetterType.Location = New System.Drawing.Point(525, 165)
        Me.grpFormLetterType.Margin = New System.Windows.Forms.Padding(0)
        Me.grpFormLetterType.Name = "grpFormLetterType"
        Me.grpFormLetterType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpFormLetterType.Size = New System.Drawing.Size(152, 36)
        Me.grpFormLetterType.TabIndex = 8
        Me.grpFormLetterType.Tag = "pnlFormLetterType"
        Me.grpFormLetterType.Text = "Form Letter Type"
        '
        'radCustomLetterType
        '
        Me.radCustomLetterType.AutoSize = True
        Me.radCustomLetterType.BackColor = System.Drawing.Color.Transparent
        Me.radCustomLetterType.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radCustomLetterType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radCustomLetterType.Location = New System.Drawing.Point(12, 15)
        Me.radCustomLetterType.Name = "radCustomLetterType"
        Me.radCustomLetterType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radCustomLetterType.Size = New System.Drawing.Size(60, 17)
        Me.radCustomLetterType.TabIndex = 1
        Me.radCustomLetterType.TabStop = True
        Me.radCustomLetterType.Tag = "radCustomLetterType"
        Me.radCustomLetterType.Text = "Custom"
        '
        'radStandardLetterType
        '
        Me.radStandardLetterType.AutoSize = True
        Me.radStandardLetterType.BackColor = System.Drawing.Color.Transparent
        Me.radStandardLetterType.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radStandardLetterType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radStandardLetterType.Location = New System.Drawing.Point(78, 15)
        Me.radStandardLetterType.Name = "radStandardLetterType"
        Me.radStandardLetterType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radStandardLetterType.Size = New System.Drawing.Size(68, 17)
        Me.radStandardLetterType.TabIndex = 2
        Me.radStandardLetterType.TabStop = True
        Me.radStandardLetterType.Tag = "radStandardLetterType"
        Me.radStandardLetterType.Text = "Standard"
        '
        'btnSearchForCorporateParents
        '
        Me.btnSearchForCorporateParents.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearchForCorporateParents.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSearchForCorporateParents.Image = Nothing
        Me.btnSearchForCorporateParents.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSearchForCorporateParents.Location = New System.Drawing.Point(367, 215)
        Me.btnSearchForCorporateParents.Name = "btnSearchForCorporateParents"
        Me.btnSearchForCorporateParents.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSearchForCorporateParents.Size = New System.Drawing.Size(171, 23)
        Me.btnSearchForCorporateParents.TabIndex = 11
        Me.btnSearchForCorporateParents.Text = "Search for Corporate &Parents"
        Me.btnSearchForCorporateParents.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClearSearchCriteria
        '
        Me.btnClearSearchCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearSearchCriteria.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnClearSearchCriteria.Image = Nothing
        Me.btnClearSearchCriteria.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnClearSearchCriteria.Location = New System.Drawing.Point(288, 215)
        Me.btnClearSearchCriteria.Name = "btnClearSearchCriteria"
        Me.btnClearSearchCriteria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClearSearchCriteria.Size = New System.Drawing.Size(71, 23)
        Me.btnClearSearchCriteria.TabIndex = 10
        Me.btnClearSearchCriteria.Text = "&Clear"
        Me.btnClearSearchCriteria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGeographicRegion
        '
        Me.lblGeographicRegion.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblGeographicRegion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeographicRegion.Location = New System.Drawing.Point(456, 95)
        Me.lblGeographicRegion.Name = "lblGeographicRegion"
        Me.lblGeographicRegion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeographicRegion.Size = New System.Drawing.Size(64, 35)
        Me.lblGeographicRegion.TabIndex = 14
        Me.lblGeographicRegion.Text = "Geographic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Area"
        Me.lblGeographicRegion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstGeographicRegion
        '
        Me.lstGeographicRegion.Items.AddRange(New Object() {""})
        Me.lstGeographicRegion.Location = New System.Drawing.Point(526, 91)
        Me.lstGeographicRegion.Name = "lstGeographicRegion"
        Me.lstGeographicRegion.ScrollAlwaysVisible = True
        Me.lstGeographicRegion.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstGeographicRegion.Size = New System.Drawing.Size(151, 69)
        Me.lstGeographicRegion.TabIndex = 6
        Me.lstGeographicRegion.Tag = "AREAID"
        '
        'umeStampNumber
        '
        Me.umeStampNumber.BackColor = System.Drawing.SystemColors.Window
        Me.umeStampNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeStampNumber.Location = New System.Drawing.Point(101, 16)
        Me.umeStampNumber.Name = "umeStampNumber"
        Me.umeStampNumber.Pattern = Nothing
        Me.umeStampNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeStampNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeStampNumber.Size = New System.Drawing.Size(102, 20)
        Me.umeStampNumber.TabIndex = 0
        Me.umeStampNumber.Tag = "STAMPNUMBER"
        Me.umeStampNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblStampNumber
        '
        Me.lblStampNumber.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStampNumber.Location = New System.Drawing.Point(8, 16)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStampNumber.Size = New System.Drawing.Size(89, 20)
        Me.lblStampNumber.TabIndex = 12
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCorpParent
        '
        Me.lblCorpParent.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCorpParent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCorpParent.Location = New System.Drawing.Point(6, 93)
        Me.lblCorpParent.Name = "lblCorpParent"
        Me.lblCorpParent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCorpParent.Size = New System.Drawing.Size(91, 20)
        Me.lblCorpParent.TabIndex = 11
        Me.lblCorpParent.Text = "Corporate Parent"
        Me.lblCorpParent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCorpParent
        '
        Me.cboCorpParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorpParent.Location = New System.Drawing.Point(101, 93)
        Me.cboCorpParent.Name = "cboCorpParent"
        Me.cboCorpParent.Size = New System.Drawing.Size(347, 21)
        Me.cboCorpParent.TabIndex = 3
        Me.cboCorpParent.Tag = "CORPORATEPARENT"
        '
        'umeVendorID
        '
        Me.umeVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.umeVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeVendorID.Location = New System.Drawing.Point(101, 41)
        Me.umeVendorID.Name = "umeVendorID"
        Me.umeVendorID.Pattern = Nothing
        Me.umeVendorID.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeVendorID.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeVendorID.Size = New System.Drawing.Size(102, 20)
        Me.umeVendorID.TabIndex = 1
        Me.umeVendorID.Tag = "VENDORID"
        Me.umeVendorID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(456, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Peer Group"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstPeerGroup
        '
        Me.lstPeerGroup.Items.AddRange(New Object() {""})
        Me.lstPeerGroup.Location = New System.Drawing.Point(526, 15)
        Me.lstPeerGroup.Name = "lstPeerGroup"
        Me.lstPeerGroup.ScrollAlwaysVisible = True
        Me.lstPeerGroup.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstPeerGroup.Size = New System.Drawing.Size(151, 69)
        Me.lstPeerGroup.TabIndex = 5
        Me.lstPeerGroup.Tag = "PEERGROUP"
        '
        'grpVendorAddress
        '
        Me.grpVendorAddress.Controls.Add(Me.umeZIP)
        Me.grpVendorAddress.Controls.Add(Me.lblZIP)
        Me.grpVendorAddress.Controls.Add(Me.cboCity)
        Me.grpVendorAddress.Controls.Add(Me.lblCity)
        Me.grpVendorAddress.Controls.Add(Me.cboCounty)
        Me.grpVendorAddress.Controls.Add(Me.lblCounty)
        Me.grpVendorAddress.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpVendorAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpVendorAddress.Location = New System.Drawing.Point(6, 121)
        Me.grpVendorAddress.Name = "grpVendorAddress"
        Me.grpVendorAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpVendorAddress.Size = New System.Drawing.Size(442, 86)
        Me.grpVendorAddress.TabIndex = 7
        Me.grpVendorAddress.Text = "Vendor Address"
        '
        'umeZIP
        '
        Me.umeZIP.Location = New System.Drawing.Point(362, 51)
        Me.umeZIP.Mask = "99999-9999"
        Me.umeZIP.Name = "umeZIP"
        Me.umeZIP.Size = New System.Drawing.Size(72, 20)
        Me.umeZIP.TabIndex = 3
        Me.umeZIP.Tag = "PHYSICALZIPCODE"
        Me.umeZIP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblZIP
        '
        Me.lblZIP.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblZIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblZIP.Location = New System.Drawing.Point(326, 51)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZIP.Size = New System.Drawing.Size(33, 20)
        Me.lblZIP.TabIndex = 4
        Me.lblZIP.Text = "ZIP"
        Me.lblZIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.Location = New System.Drawing.Point(58, 51)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(262, 21)
        Me.cboCity.TabIndex = 2
        Me.cboCity.Tag = "PHYSICALCITY"
        '
        'lblCity
        '
        Me.lblCity.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCity.Location = New System.Drawing.Point(2, 52)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCity.Size = New System.Drawing.Size(52, 20)
        Me.lblCity.TabIndex = 2
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Location = New System.Drawing.Point(58, 23)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(262, 21)
        Me.cboCounty.TabIndex = 1
        Me.cboCounty.Tag = "PHYSICALCOUNTYCD"
        '
        'lblCounty
        '
        Me.lblCounty.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCounty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCounty.Location = New System.Drawing.Point(2, 24)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCounty.Size = New System.Drawing.Size(52, 20)
        Me.lblCounty.TabIndex = 0
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSearchForVendors
        '
        Me.btnSearchForVendors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearchForVendors.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSearchForVendors.Image = Nothing
        Me.btnSearchForVendors.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSearchForVendors.Location = New System.Drawing.Point(546, 215)
        Me.btnSearchForVendors.Name = "btnSearchForVendors"
        Me.btnSearchForVendors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSearchForVendors.Size = New System.Drawing.Size(132, 23)
        Me.btnSearchForVendors.TabIndex = 12
        Me.btnSearchForVendors.Text = "Search for &Vendors"
        Me.btnSearchForVendors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStatus.Location = New System.Drawing.Point(47, 66)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(50, 20)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Location = New System.Drawing.Point(101, 66)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(169, 21)
        Me.cboStatus.TabIndex = 2
        Me.cboStatus.Tag = "CURRENTSTATUS"
        '
        'lblVendorID
        '
        Me.lblVendorID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorID.Location = New System.Drawing.Point(39, 41)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorID.Size = New System.Drawing.Size(58, 20)
        Me.lblVendorID.TabIndex = 0
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStoreType
        '
        Me.lblStoreType.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStoreType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStoreType.Location = New System.Drawing.Point(232, 19)
        Me.lblStoreType.Name = "lblStoreType"
        Me.lblStoreType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStoreType.Size = New System.Drawing.Size(64, 20)
        Me.lblStoreType.TabIndex = 4
        Me.lblStoreType.Text = "Store Type"
        Me.lblStoreType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstStoreType
        '
        Me.lstStoreType.Items.AddRange(New Object() {""})
        Me.lstStoreType.Location = New System.Drawing.Point(300, 16)
        Me.lstStoreType.Name = "lstStoreType"
        Me.lstStoreType.ScrollAlwaysVisible = True
        Me.lstStoreType.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstStoreType.Size = New System.Drawing.Size(148, 69)
        Me.lstStoreType.TabIndex = 4
        Me.lstStoreType.Tag = "STORETYPE"
        '
        'grpVendorSearchResults
        '
        Me.grpVendorSearchResults.Controls.Add(Me.dgvResults)
        Me.grpVendorSearchResults.Controls.Add(Me.grpOrderBy)
        Me.grpVendorSearchResults.Controls.Add(Me.grpOverrideAll)
        Me.grpVendorSearchResults.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpVendorSearchResults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpVendorSearchResults.Location = New System.Drawing.Point(8, 260)
        Me.grpVendorSearchResults.Name = "grpVendorSearchResults"
        Me.grpVendorSearchResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpVendorSearchResults.Size = New System.Drawing.Size(680, 283)
        Me.grpVendorSearchResults.TabIndex = 13
        Me.grpVendorSearchResults.Text = "Search Results"
        '
        'dgvResults
        '
        Me.dgvResults.AllowUserToAddRows = False
        Me.dgvResults.AllowUserToResizeColumns = True
        Me.dgvResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EDIT_COMMUNICATIONOPTION})
        Me.dgvResults.EditColor = System.Drawing.SystemColors.Window
        Me.dgvResults.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvResults.Location = New System.Drawing.Point(6, 64)
        Me.dgvResults.MultiSelect = True
        Me.dgvResults.Name = "dgvResults"
        Me.dgvResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvResults.Size = New System.Drawing.Size(671, 208)
        Me.dgvResults.TabIndex = 3
        Me.dgvResults.Tag = "dgvResults"
        '
        'EDIT_COMMUNICATIONOPTION
        '
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.EDIT_COMMUNICATIONOPTION.DefaultCellStyle = DataGridViewCellStyle50
        Me.EDIT_COMMUNICATIONOPTION.FillWeight = 85.0!
        Me.EDIT_COMMUNICATIONOPTION.HeaderText = "Communication Option"
        Me.EDIT_COMMUNICATIONOPTION.MinimumWidth = 85
        Me.EDIT_COMMUNICATIONOPTION.Name = "EDIT_COMMUNICATIONOPTION"
        Me.EDIT_COMMUNICATIONOPTION.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EDIT_COMMUNICATIONOPTION.Width = 85
        '
        'grpOrderBy
        '
        Me.grpOrderBy.Controls.Add(Me.pnlOrderBy)
        Me.grpOrderBy.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpOrderBy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpOrderBy.Location = New System.Drawing.Point(391, 15)
        Me.grpOrderBy.Name = "grpOrderBy"
        Me.grpOrderBy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpOrderBy.Size = New System.Drawing.Size(286, 40)
        Me.grpOrderBy.TabIndex = 2
        Me.grpOrderBy.Tag = "ORDERBY"
        Me.grpOrderBy.Text = "Order Vendors By"
        '
        'pnlOrderBy
        '
        Me.pnlOrderBy.Controls.Add(Me.radOrderByVendorName)
        Me.pnlOrderBy.Controls.Add(Me.radOrderByVendorID)
        Me.pnlOrderBy.Controls.Add(Me.radOrderByStampNumber)
        Me.pnlOrderBy.Location = New System.Drawing.Point(5, 14)
        Me.pnlOrderBy.Name = "pnlOrderBy"
        Me.pnlOrderBy.Size = New System.Drawing.Size(280, 22)
        Me.pnlOrderBy.TabIndex = 1
        '
        'radOrderByVendorName
        '
        Me.radOrderByVendorName.AutoSize = True
        Me.radOrderByVendorName.BackColor = System.Drawing.Color.Transparent
        Me.radOrderByVendorName.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radOrderByVendorName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radOrderByVendorName.Location = New System.Drawing.Point(185, 0)
        Me.radOrderByVendorName.Name = "radOrderByVendorName"
        Me.radOrderByVendorName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radOrderByVendorName.Size = New System.Drawing.Size(90, 17)
        Me.radOrderByVendorName.TabIndex = 4
        Me.radOrderByVendorName.Text = "Vendor Name"
        '
        'radOrderByVendorID
        '
        Me.radOrderByVendorID.AutoSize = True
        Me.radOrderByVendorID.BackColor = System.Drawing.Color.Transparent
        Me.radOrderByVendorID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radOrderByVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radOrderByVendorID.Location = New System.Drawing.Point(105, 0)
        Me.radOrderByVendorID.Name = "radOrderByVendorID"
        Me.radOrderByVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radOrderByVendorID.Size = New System.Drawing.Size(73, 17)
        Me.radOrderByVendorID.TabIndex = 3
        Me.radOrderByVendorID.Text = "Vendor ID"
        '
        'radOrderByStampNumber
        '
        Me.radOrderByStampNumber.AutoSize = True
        Me.radOrderByStampNumber.BackColor = System.Drawing.Color.Transparent
        Me.radOrderByStampNumber.Checked = True
        Me.radOrderByStampNumber.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radOrderByStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radOrderByStampNumber.Location = New System.Drawing.Point(2, 0)
        Me.radOrderByStampNumber.Name = "radOrderByStampNumber"
        Me.radOrderByStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radOrderByStampNumber.Size = New System.Drawing.Size(95, 17)
        Me.radOrderByStampNumber.TabIndex = 2
        Me.radOrderByStampNumber.TabStop = True
        Me.radOrderByStampNumber.Text = "Stamp Number"
        '
        'grpOverrideAll
        '
        Me.grpOverrideAll.Controls.Add(Me.pnlCommunicationOption)
        Me.grpOverrideAll.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpOverrideAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpOverrideAll.Location = New System.Drawing.Point(7, 15)
        Me.grpOverrideAll.Name = "grpOverrideAll"
        Me.grpOverrideAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpOverrideAll.Size = New System.Drawing.Size(200, 40)
        Me.grpOverrideAll.TabIndex = 1
        Me.grpOverrideAll.Tag = "OVERRIDEALL"
        Me.grpOverrideAll.Text = "Preferred Communication Option"
        '
        'pnlCommunicationOption
        '
        Me.pnlCommunicationOption.Controls.Add(Me.radMail)
        Me.pnlCommunicationOption.Controls.Add(Me.radFax)
        Me.pnlCommunicationOption.Controls.Add(Me.radEmail)
        Me.pnlCommunicationOption.Location = New System.Drawing.Point(5, 14)
        Me.pnlCommunicationOption.Name = "pnlCommunicationOption"
        Me.pnlCommunicationOption.Size = New System.Drawing.Size(162, 25)
        Me.pnlCommunicationOption.TabIndex = 1
        '
        'radMail
        '
        Me.radMail.AutoSize = True
        Me.radMail.BackColor = System.Drawing.Color.Transparent
        Me.radMail.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radMail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radMail.Location = New System.Drawing.Point(116, 1)
        Me.radMail.Name = "radMail"
        Me.radMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radMail.Size = New System.Drawing.Size(44, 17)
        Me.radMail.TabIndex = 3
        Me.radMail.Text = "Mail"
        '
        'radFax
        '
        Me.radFax.AutoSize = True
        Me.radFax.BackColor = System.Drawing.Color.Transparent
        Me.radFax.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radFax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radFax.Location = New System.Drawing.Point(67, 1)
        Me.radFax.Name = "radFax"
        Me.radFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radFax.Size = New System.Drawing.Size(42, 17)
        Me.radFax.TabIndex = 2
        Me.radFax.Text = "Fax"
        '
        'radEmail
        '
        Me.radEmail.AutoSize = True
        Me.radEmail.BackColor = System.Drawing.Color.Transparent
        Me.radEmail.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.radEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radEmail.Location = New System.Drawing.Point(3, 1)
        Me.radEmail.Name = "radEmail"
        Me.radEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.radEmail.Size = New System.Drawing.Size(53, 17)
        Me.radEmail.TabIndex = 1
        Me.radEmail.TabStop = True
        Me.radEmail.Text = "E-mail"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSelectAll.Image = Nothing
        Me.btnSelectAll.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 549)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 14
        Me.btnSelectAll.Text = "Select &All"
        Me.btnSelectAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSend
        '
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSend.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSend.Image = Nothing
        Me.btnSend.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSend.Location = New System.Drawing.Point(89, 549)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 15
        Me.btnSend.Text = "Sen&d..."
        Me.btnSend.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnClose.Image = Nothing
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnClose.Location = New System.Drawing.Point(613, 549)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLoadRecoveryFile
        '
        Me.btnLoadRecoveryFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoadRecoveryFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnLoadRecoveryFile.Image = Nothing
        Me.btnLoadRecoveryFile.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLoadRecoveryFile.Location = New System.Drawing.Point(171, 549)
        Me.btnLoadRecoveryFile.Name = "btnLoadRecoveryFile"
        Me.btnLoadRecoveryFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLoadRecoveryFile.Size = New System.Drawing.Size(133, 23)
        Me.btnLoadRecoveryFile.TabIndex = 16
        Me.btnLoadRecoveryFile.Text = "&Load Recovery File..."
        Me.btnLoadRecoveryFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSendFormLetters
        '
        Me.AcceptButton = Me.btnSearchForVendors
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(698, 586)
        Me.Controls.Add(Me.btnLoadRecoveryFile)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.grpVendorSearchResults)
        Me.Controls.Add(Me.grpSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Send_Group_Letters_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendFormLetters"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSendFormLetters"
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.grpFormLetterType.ResumeLayout(False)
        Me.grpFormLetterType.PerformLayout()
        Me.grpVendorAddress.ResumeLayout(False)
        Me.grpVendorAddress.PerformLayout()
        Me.grpVendorSearchResults.ResumeLayout(False)
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrderBy.ResumeLayout(False)
        Me.pnlOrderBy.ResumeLayout(False)
        Me.pnlOrderBy.PerformLayout()
        Me.grpOverrideAll.ResumeLayout(False)
        Me.pnlCommunicationOption.ResumeLayout(False)
        Me.pnlCommunicationOption.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpSearch As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lstStoreType As System.Windows.Forms.ListBox
    Friend WithEvents lblStoreType As WIC.Windows.Common.LabelControl
    Friend WithEvents lblStatus As WIC.Windows.Common.LabelControl
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblVendorID As WIC.Windows.Common.LabelControl
    Friend WithEvents btnSearchForVendors As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpVendorSearchResults As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents btnSelectAll As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnSend As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnClose As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpVendorAddress As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lblZIP As WIC.Windows.Common.LabelControl
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents lblCity As WIC.Windows.Common.LabelControl
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As WIC.Windows.Common.LabelControl
    Friend WithEvents Label1 As WIC.Windows.Common.LabelControl
    Friend WithEvents umeVendorID As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents umeZIP As WIC.Windows.Common.ZipControl
    Friend WithEvents lstPeerGroup As System.Windows.Forms.ListBox
    Friend WithEvents lblCorpParent As WIC.Windows.Common.LabelControl
    Friend WithEvents cboCorpParent As System.Windows.Forms.ComboBox
    Friend WithEvents umeStampNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblStampNumber As WIC.Windows.Common.LabelControl
    Friend WithEvents lstGeographicRegion As System.Windows.Forms.ListBox
    Friend WithEvents btnClearSearchCriteria As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnSearchForCorporateParents As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpOverrideAll As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpOrderBy As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents dgvResults As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents EDIT_COMMUNICATIONOPTION As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents grpFormLetterType As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents radStandardLetterType As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radCustomLetterType As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents lblGeographicRegion As WIC.Windows.Common.LabelControl
    Friend WithEvents btnLoadRecoveryFile As WIC.Windows.Common.ButtonControl
    Friend WithEvents pnlCommunicationOption As System.Windows.Forms.Panel
    Friend WithEvents radFax As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radEmail As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radMail As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents pnlOrderBy As System.Windows.Forms.Panel
    Friend WithEvents radOrderByVendorName As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radOrderByVendorID As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents radOrderByStampNumber As WIC.Windows.Common.RadioButtonControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
