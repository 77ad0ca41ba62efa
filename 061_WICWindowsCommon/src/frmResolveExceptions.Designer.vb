<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResolveExceptions
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResolveExceptions))
        Me.grpFISearch = New System.Windows.Forms.GroupBox
        Me.txtStateWicID = New WIC.Windows.Common.ucStateWicID
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFoodInstrumentID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.drFDTU = New WIC.Windows.Common.DateRange
        Me.txtBenefitNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.SERIALNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FOODINSTRUMENTID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.STATEWICID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LASTNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FIRSTNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MIDDLEINITIAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ISSUEDDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FIRSTUSEDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LASTUSEDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PAIDDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PAIDAMT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VOIDEDDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.umePaidAmt = New WIC.Windows.Common.UltraNumericEditorControl
        Me.chkReapply = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ucBEStampNumber = New WIC.Windows.Common.ucStampNumber
        Me.lblConsMachName = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblBankFileName = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblQDate = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblExceptionReason = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.uccBEPaidDate = New WIC.Windows.Common.CalendarControl
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBEBenefitNumber = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPost = New System.Windows.Forms.Button
        Me.btnSwap = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUnpost = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFISearch.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.umePaidAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccBEPaidDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFISearch
        '
        Me.grpFISearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFISearch.Controls.Add(Me.txtStateWicID)
        Me.grpFISearch.Controls.Add(Me.txtFirstName)
        Me.grpFISearch.Controls.Add(Me.Label6)
        Me.grpFISearch.Controls.Add(Me.txtFoodInstrumentID)
        Me.grpFISearch.Controls.Add(Me.Label5)
        Me.grpFISearch.Controls.Add(Me.txtLastName)
        Me.grpFISearch.Controls.Add(Me.Label2)
        Me.grpFISearch.Controls.Add(Me.GroupBox3)
        Me.grpFISearch.Controls.Add(Me.txtBenefitNumber)
        Me.grpFISearch.Controls.Add(Me.Label1)
        Me.grpFISearch.Controls.Add(Me.btnSearch)
        Me.grpFISearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFISearch.Location = New System.Drawing.Point(10, 19)
        Me.grpFISearch.Name = "grpFISearch"
        Me.grpFISearch.Size = New System.Drawing.Size(941, 97)
        Me.grpFISearch.TabIndex = 0
        Me.grpFISearch.TabStop = False
        Me.grpFISearch.Tag = "FISearch"
        Me.grpFISearch.Text = "Search Criteria"
        '
        'txtStateWicID
        '
        Me.txtStateWicID.Location = New System.Drawing.Point(630, 61)
        Me.txtStateWicID.Name = "txtStateWicID"
        Me.txtStateWicID.Size = New System.Drawing.Size(151, 20)
        Me.txtStateWicID.TabIndex = 4
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(413, 60)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(190, 20)
        Me.txtFirstName.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(344, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "First Name"
        '
        'txtFoodInstrumentID
        '
        Me.txtFoodInstrumentID.Location = New System.Drawing.Point(413, 21)
        Me.txtFoodInstrumentID.MaxLength = 9
        Me.txtFoodInstrumentID.Name = "txtFoodInstrumentID"
        Me.txtFoodInstrumentID.Size = New System.Drawing.Size(190, 20)
        Me.txtFoodInstrumentID.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(304, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Food Instrument ID"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(106, 60)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(182, 20)
        Me.txtLastName.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Last Name"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.drFDTU)
        Me.GroupBox3.Location = New System.Drawing.Point(630, 11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(300, 44)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "FDTU"
        '
        'drFDTU
        '
        Me.drFDTU.AutoSize = True
        Me.drFDTU.Location = New System.Drawing.Point(12, 12)
        Me.drFDTU.Name = "drFDTU"
        Me.drFDTU.RequiredStartValueIs = WIC.Windows.Common.DateRange.DateValueRequirement.TodayOrBefore
        Me.drFDTU.Size = New System.Drawing.Size(277, 27)
        Me.drFDTU.TabIndex = 2
        Me.drFDTU.Tag = "DateRange"
        '
        'txtBenefitNumber
        '
        Me.txtBenefitNumber.Location = New System.Drawing.Point(106, 21)
        Me.txtBenefitNumber.MaxLength = 8
        Me.txtBenefitNumber.Name = "txtBenefitNumber"
        Me.txtBenefitNumber.Size = New System.Drawing.Size(182, 20)
        Me.txtBenefitNumber.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Benefit Number"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(855, 59)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "&Search"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.DGV)
        Me.GroupBox5.Controls.Add(Me.grpFISearch)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 173)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(962, 408)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Food Instruments"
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SERIALNO, Me.FOODINSTRUMENTID, Me.STATEWICID, Me.LASTNAME, Me.FIRSTNAME, Me.MIDDLEINITIAL, Me.ISSUEDDATE, Me.FIRSTUSEDATE, Me.LASTUSEDATE, Me.PAIDDATE, Me.PAIDAMT, Me.VOIDEDDATE})
        Me.DGV.Location = New System.Drawing.Point(9, 122)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(944, 277)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 1
        '
        'SERIALNO
        '
        Me.SERIALNO.DataPropertyName = "SERIALNO"
        Me.SERIALNO.HeaderText = "Benefit Number"
        Me.SERIALNO.Name = "SERIALNO"
        Me.SERIALNO.ReadOnly = True
        Me.SERIALNO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SERIALNO.Width = 70
        '
        'FOODINSTRUMENTID
        '
        Me.FOODINSTRUMENTID.DataPropertyName = "FOODINSTRUMENTID"
        Me.FOODINSTRUMENTID.HeaderText = "Food Instrument ID"
        Me.FOODINSTRUMENTID.Name = "FOODINSTRUMENTID"
        Me.FOODINSTRUMENTID.ReadOnly = True
        Me.FOODINSTRUMENTID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FOODINSTRUMENTID.Width = 76
        '
        'STATEWICID
        '
        Me.STATEWICID.DataPropertyName = "STATEWICID"
        Me.STATEWICID.HeaderText = "State WIC ID"
        Me.STATEWICID.Name = "STATEWICID"
        Me.STATEWICID.ReadOnly = True
        Me.STATEWICID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STATEWICID.Width = 70
        '
        'LASTNAME
        '
        Me.LASTNAME.DataPropertyName = "LASTNAME"
        Me.LASTNAME.HeaderText = "Last Name"
        Me.LASTNAME.Name = "LASTNAME"
        Me.LASTNAME.ReadOnly = True
        Me.LASTNAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LASTNAME.Width = 110
        '
        'FIRSTNAME
        '
        Me.FIRSTNAME.DataPropertyName = "FIRSTNAME"
        Me.FIRSTNAME.HeaderText = "First Name"
        Me.FIRSTNAME.Name = "FIRSTNAME"
        Me.FIRSTNAME.ReadOnly = True
        Me.FIRSTNAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FIRSTNAME.Width = 110
        '
        'MIDDLEINITIAL
        '
        Me.MIDDLEINITIAL.DataPropertyName = "MIDDLEINITIAL"
        Me.MIDDLEINITIAL.HeaderText = "MI"
        Me.MIDDLEINITIAL.Name = "MIDDLEINITIAL"
        Me.MIDDLEINITIAL.ReadOnly = True
        Me.MIDDLEINITIAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MIDDLEINITIAL.Width = 55
        '
        'ISSUEDDATE
        '
        Me.ISSUEDDATE.DataPropertyName = "ISSUEDDATE"
        Me.ISSUEDDATE.HeaderText = "Issued Date"
        Me.ISSUEDDATE.Name = "ISSUEDDATE"
        Me.ISSUEDDATE.ReadOnly = True
        Me.ISSUEDDATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ISSUEDDATE.Width = 70
        '
        'FIRSTUSEDATE
        '
        Me.FIRSTUSEDATE.DataPropertyName = "FIRSTUSEDATE"
        Me.FIRSTUSEDATE.HeaderText = "FDTU"
        Me.FIRSTUSEDATE.Name = "FIRSTUSEDATE"
        Me.FIRSTUSEDATE.ReadOnly = True
        Me.FIRSTUSEDATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FIRSTUSEDATE.Width = 70
        '
        'LASTUSEDATE
        '
        Me.LASTUSEDATE.DataPropertyName = "LASTUSEDATE"
        Me.LASTUSEDATE.HeaderText = "LDTU"
        Me.LASTUSEDATE.Name = "LASTUSEDATE"
        Me.LASTUSEDATE.ReadOnly = True
        Me.LASTUSEDATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LASTUSEDATE.Width = 70
        '
        'PAIDDATE
        '
        Me.PAIDDATE.DataPropertyName = "PAIDDATE"
        Me.PAIDDATE.HeaderText = "Paid Date"
        Me.PAIDDATE.Name = "PAIDDATE"
        Me.PAIDDATE.ReadOnly = True
        Me.PAIDDATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PAIDDATE.Width = 70
        '
        'PAIDAMT
        '
        Me.PAIDAMT.DataPropertyName = "PAIDAMT"
        Me.PAIDAMT.HeaderText = "Paid Amount"
        Me.PAIDAMT.Name = "PAIDAMT"
        Me.PAIDAMT.ReadOnly = True
        Me.PAIDAMT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PAIDAMT.Width = 65
        '
        'VOIDEDDATE
        '
        Me.VOIDEDDATE.DataPropertyName = "VOIDEDDATE"
        Me.VOIDEDDATE.HeaderText = "Voided Date"
        Me.VOIDEDDATE.Name = "VOIDEDDATE"
        Me.VOIDEDDATE.ReadOnly = True
        Me.VOIDEDDATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VOIDEDDATE.Width = 70
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.chkActive)
        Me.GroupBox6.Controls.Add(Me.umePaidAmt)
        Me.GroupBox6.Controls.Add(Me.chkReapply)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.ucBEStampNumber)
        Me.GroupBox6.Controls.Add(Me.lblConsMachName)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.lblBankFileName)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.lblQDate)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.lblExceptionReason)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.uccBEPaidDate)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.txtBEBenefitNumber)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.btnSave)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(962, 134)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Bank Exception"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(696, 70)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 13
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'umePaidAmt
        '
        Me.umePaidAmt.Location = New System.Drawing.Point(467, 99)
        Me.umePaidAmt.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.umePaidAmt.MaskInput = "$nnnnn.nn"
        Me.umePaidAmt.Name = "umePaidAmt"
        Me.umePaidAmt.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.umePaidAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePaidAmt.Size = New System.Drawing.Size(96, 21)
        Me.umePaidAmt.TabIndex = 17
        Me.umePaidAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umePaidAmt.Tag = "umePaidAmt"
        '
        'chkReapply
        '
        Me.chkReapply.AutoSize = True
        Me.chkReapply.Location = New System.Drawing.Point(616, 70)
        Me.chkReapply.Name = "chkReapply"
        Me.chkReapply.Size = New System.Drawing.Size(65, 17)
        Me.chkReapply.TabIndex = 12
        Me.chkReapply.Text = "Reapply"
        Me.chkReapply.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(391, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Paid Amount"
        '
        'ucBEStampNumber
        '
        Me.ucBEStampNumber.Location = New System.Drawing.Point(384, 67)
        Me.ucBEStampNumber.Name = "ucBEStampNumber"
        Me.ucBEStampNumber.Size = New System.Drawing.Size(160, 20)
        Me.ucBEStampNumber.TabIndex = 11
        Me.ucBEStampNumber.Tag = "txtBEStampNumber"
        '
        'lblConsMachName
        '
        Me.lblConsMachName.AutoSize = True
        Me.lblConsMachName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblConsMachName.Location = New System.Drawing.Point(762, 41)
        Me.lblConsMachName.Name = "lblConsMachName"
        Me.lblConsMachName.Size = New System.Drawing.Size(76, 13)
        Me.lblConsMachName.TabIndex = 7
        Me.lblConsMachName.Text = "MachineName"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(603, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(143, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Consignment Machine Name"
        '
        'lblBankFileName
        '
        Me.lblBankFileName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBankFileName.Location = New System.Drawing.Point(287, 41)
        Me.lblBankFileName.Name = "lblBankFileName"
        Me.lblBankFileName.Size = New System.Drawing.Size(299, 13)
        Me.lblBankFileName.TabIndex = 5
        Me.lblBankFileName.Text = "xxxxxxxxxxxx.DAT"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(212, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Banking File"
        '
        'lblQDate
        '
        Me.lblQDate.AutoSize = True
        Me.lblQDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblQDate.Location = New System.Drawing.Point(112, 41)
        Me.lblQDate.Name = "lblQDate"
        Me.lblQDate.Size = New System.Drawing.Size(65, 13)
        Me.lblQDate.TabIndex = 3
        Me.lblQDate.Text = "01/01/2010"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Quarantine Date"
        '
        'lblExceptionReason
        '
        Me.lblExceptionReason.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExceptionReason.Location = New System.Drawing.Point(111, 18)
        Me.lblExceptionReason.Name = "lblExceptionReason"
        Me.lblExceptionReason.Size = New System.Drawing.Size(484, 13)
        Me.lblExceptionReason.TabIndex = 1
        Me.lblExceptionReason.Text = "Blank Reason"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(43, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Paid Date"
        '
        'uccBEPaidDate
        '
        Me.uccBEPaidDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBEPaidDate.DateButtons.Add(DateButton1)
        Me.uccBEPaidDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBEPaidDate.Location = New System.Drawing.Point(112, 99)
        Me.uccBEPaidDate.MonthScrollChange = 1
        Me.uccBEPaidDate.Name = "uccBEPaidDate"
        Me.uccBEPaidDate.NonAutoSizeHeight = 23
        Me.uccBEPaidDate.NullDateLabel = ""
        Me.uccBEPaidDate.Size = New System.Drawing.Size(108, 21)
        Me.uccBEPaidDate.TabIndex = 15
        Me.uccBEPaidDate.Tag = "uccBEPaidDate"
        Me.uccBEPaidDate.Value = resources.GetObject("uccBEPaidDate.Value")
        Me.uccBEPaidDate.YearScrollChange = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Exception Reason"
        '
        'txtBEBenefitNumber
        '
        Me.txtBEBenefitNumber.Location = New System.Drawing.Point(112, 67)
        Me.txtBEBenefitNumber.MaxLength = 8
        Me.txtBEBenefitNumber.Name = "txtBEBenefitNumber"
        Me.txtBEBenefitNumber.Size = New System.Drawing.Size(107, 20)
        Me.txtBEBenefitNumber.TabIndex = 9
        Me.txtBEBenefitNumber.Tag = "txtBEBenefitNumber"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Benefit Number"
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(865, 99)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 18
        Me.btnSave.Text = "S&ave"
        '
        'btnPost
        '
        Me.btnPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPost.Enabled = False
        Me.btnPost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPost.Location = New System.Drawing.Point(566, 588)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Size = New System.Drawing.Size(154, 23)
        Me.btnPost.TabIndex = 3
        Me.btnPost.Text = "&Post to Food Instrument"
        '
        'btnSwap
        '
        Me.btnSwap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSwap.Enabled = False
        Me.btnSwap.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSwap.Location = New System.Drawing.Point(726, 588)
        Me.btnSwap.Name = "btnSwap"
        Me.btnSwap.Size = New System.Drawing.Size(156, 23)
        Me.btnSwap.TabIndex = 4
        Me.btnSwap.Text = "S&wap with Food Instrument"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(893, 588)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'btnUnpost
        '
        Me.btnUnpost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnpost.Enabled = False
        Me.btnUnpost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUnpost.Location = New System.Drawing.Point(408, 588)
        Me.btnUnpost.Name = "btnUnpost"
        Me.btnUnpost.Size = New System.Drawing.Size(152, 23)
        Me.btnUnpost.TabIndex = 2
        Me.btnUnpost.Text = "&Unpost Food Instrument"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "SERIALNO"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Benefit Number"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "FOODINSTRUMENTID"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Food Instrument ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 76
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "STATEWICID"
        Me.DataGridViewTextBoxColumn3.HeaderText = "State WIC ID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "LASTNAME"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Last Name"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn4.Width = 110
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "FIRSTNAME"
        Me.DataGridViewTextBoxColumn5.HeaderText = "First Name"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn5.Width = 110
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "MIDDLEINITIAL"
        Me.DataGridViewTextBoxColumn6.HeaderText = "MI"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn6.Width = 55
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "ISSUEDDATE"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Issued Date"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn7.Width = 65
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "FIRSTUSEDATE"
        Me.DataGridViewTextBoxColumn8.HeaderText = "FDTU"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn8.Width = 65
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "LASTUSEDATE"
        Me.DataGridViewTextBoxColumn9.HeaderText = "LDTU"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn9.Width = 65
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "PAIDDATE"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Paid Date"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn10.Width = 65
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "PAIDAMT"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Paid Amount"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn11.Width = 65
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "VOIDEDDATE"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Voided Date"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn12.Width = 65
        '
        'frmResolveExceptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(981, 616)
        Me.Controls.Add(Me.btnUnpost)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.btnSwap)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(997, 654)
        Me.Name = "frmResolveExceptions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resolve Exception"
        Me.grpFISearch.ResumeLayout(False)
        Me.grpFISearch.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.umePaidAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBEPaidDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFISearch As System.Windows.Forms.GroupBox
    Friend WithEvents txtBenefitNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblExceptionReason As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents uccBEPaidDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtBEBenefitNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblConsMachName As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblBankFileName As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblQDate As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ucBEStampNumber As WIC.Windows.Common.ucStampNumber
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents btnSwap As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnUnpost As System.Windows.Forms.Button
    Friend WithEvents txtStateWicID As WIC.Windows.Common.ucStateWicID
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFoodInstrumentID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkReapply As System.Windows.Forms.CheckBox
    Friend WithEvents SERIALNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FOODINSTRUMENTID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STATEWICID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LASTNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIRSTNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIDDLEINITIAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISSUEDDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIRSTUSEDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LASTUSEDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAIDDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAIDAMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VOIDEDDATE As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents umePaidAmt As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents drFDTU As WIC.Windows.Common.DateRange
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
