<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTManagementUtil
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SequenceNbr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UserID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransBeginDt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransEndDt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Outcome = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbctlEBT = New System.Windows.Forms.TabControl
        Me.tcBatchFiles = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cccEndDt = New WIC.Windows.Common.CalendarControl
        Me.cccStartDate = New WIC.Windows.Common.CalendarControl
        Me.btnBatchFileExportExcel = New System.Windows.Forms.Button
        Me.dgvBatchTransLog = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnBatchFileSearch = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboLogFileName = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cccFileDate = New WIC.Windows.Common.CalendarControl
        Me.cboRecoveryFileName = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnReloadFile = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.umeSeqNum = New WIC.Windows.Common.UltraMaskedEditControl
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnResetNxtSeqNum = New System.Windows.Forms.Button
        Me.lblSeqNumber = New System.Windows.Forms.Label
        Me.cboSeqFileName = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tcConnectionInfo = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnPurgeLogData = New System.Windows.Forms.Button
        Me.dtPurgeLogEndDt = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.dtPurgeLogStartDt = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnExportExcelEBTLogs = New System.Windows.Forms.Button
        Me.btnSearchEBTLogs = New System.Windows.Forms.Button
        Me.dtEBTLogEndDt = New System.Windows.Forms.DateTimePicker
        Me.Label18 = New System.Windows.Forms.Label
        Me.dtEBTLogStartDt = New System.Windows.Forms.DateTimePicker
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboEBTLogType = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgvEBTLogData = New System.Windows.Forms.DataGridView
        Me.umeDaysPastRec = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeCheckFreqMin = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtReceivePath = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnSaveSettings = New System.Windows.Forms.Button
        Me.txtArchivePath = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.tcEBTData = New System.Windows.Forms.TabPage
        Me.gbEBTData = New System.Windows.Forms.GroupBox
        Me.dgvEBTData = New System.Windows.Forms.DataGridView
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnExportExcelEBTData = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.btnEBTDataSearch = New System.Windows.Forms.Button
        Me.dtEBTDataFileDate = New System.Windows.Forms.DateTimePicker
        Me.cboEBTDataFileName = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.tbctlEBT.SuspendLayout()
        Me.tcBatchFiles.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cccEndDt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvBatchTransLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.cccFileDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.tcConnectionInfo.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvEBTLogData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcEBTData.SuspendLayout()
        Me.gbEBTData.SuspendLayout()
        CType(Me.dgvEBTData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SequenceNbr
        '
        Me.SequenceNbr.DataPropertyName = "SequenceNbr"
        Me.SequenceNbr.HeaderText = "Sequence Number"
        Me.SequenceNbr.Name = "SequenceNbr"
        Me.SequenceNbr.ReadOnly = True
        Me.SequenceNbr.Width = 135
        '
        'UserID
        '
        Me.UserID.DataPropertyName = "UserID"
        Me.UserID.HeaderText = "User ID"
        Me.UserID.Name = "UserID"
        Me.UserID.ReadOnly = True
        '
        'TransBeginDt
        '
        Me.TransBeginDt.DataPropertyName = "TransBeginDt"
        Me.TransBeginDt.HeaderText = "Begin Datetime"
        Me.TransBeginDt.Name = "TransBeginDt"
        Me.TransBeginDt.ReadOnly = True
        Me.TransBeginDt.Width = 130
        '
        'TransEndDt
        '
        Me.TransEndDt.DataPropertyName = "TransEndDt"
        Me.TransEndDt.HeaderText = "End Datetime"
        Me.TransEndDt.Name = "TransEndDt"
        Me.TransEndDt.ReadOnly = True
        Me.TransEndDt.Width = 130
        '
        'Outcome
        '
        Me.Outcome.DataPropertyName = "Outcome"
        Me.Outcome.HeaderText = "Outcome"
        Me.Outcome.Name = "Outcome"
        Me.Outcome.ReadOnly = True
        Me.Outcome.Width = 230
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(346, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(180, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(193, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 13)
        Me.Label15.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 13)
        Me.Label16.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 63)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 13)
        Me.Label19.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(202, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 7
        '
        'tbctlEBT
        '
        Me.tbctlEBT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbctlEBT.Controls.Add(Me.tcBatchFiles)
        Me.tbctlEBT.Controls.Add(Me.tcConnectionInfo)
        Me.tbctlEBT.Controls.Add(Me.tcEBTData)
        Me.tbctlEBT.Location = New System.Drawing.Point(-4, 0)
        Me.tbctlEBT.Name = "tbctlEBT"
        Me.tbctlEBT.SelectedIndex = 0
        Me.tbctlEBT.Size = New System.Drawing.Size(802, 508)
        Me.tbctlEBT.TabIndex = 0
        '
        'tcBatchFiles
        '
        Me.tcBatchFiles.Controls.Add(Me.GroupBox2)
        Me.tcBatchFiles.Controls.Add(Me.GroupBox7)
        Me.tcBatchFiles.Controls.Add(Me.GroupBox1)
        Me.tcBatchFiles.Location = New System.Drawing.Point(4, 22)
        Me.tcBatchFiles.Name = "tcBatchFiles"
        Me.tcBatchFiles.Padding = New System.Windows.Forms.Padding(3)
        Me.tcBatchFiles.Size = New System.Drawing.Size(794, 482)
        Me.tcBatchFiles.TabIndex = 0
        Me.tcBatchFiles.Text = "Files"
        Me.tcBatchFiles.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cccEndDt)
        Me.GroupBox2.Controls.Add(Me.cccStartDate)
        Me.GroupBox2.Controls.Add(Me.btnBatchFileExportExcel)
        Me.GroupBox2.Controls.Add(Me.dgvBatchTransLog)
        Me.GroupBox2.Controls.Add(Me.btnBatchFileSearch)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cboLogFileName)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(778, 342)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Batch File Logs"
        '
        'cccEndDt
        '
        Me.cccEndDt.BackColor = System.Drawing.SystemColors.Window
        Me.cccEndDt.DateButtons.Add(DateButton1)
        Me.cccEndDt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cccEndDt.Location = New System.Drawing.Point(404, 28)
        Me.cccEndDt.Name = "cccEndDt"
        Me.cccEndDt.NonAutoSizeHeight = 21
        Me.cccEndDt.Size = New System.Drawing.Size(90, 21)
        Me.cccEndDt.TabIndex = 15
        '
        'cccStartDate
        '
        Me.cccStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.cccStartDate.DateButtons.Add(DateButton2)
        Me.cccStartDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cccStartDate.Location = New System.Drawing.Point(241, 28)
        Me.cccStartDate.Name = "cccStartDate"
        Me.cccStartDate.NonAutoSizeHeight = 21
        Me.cccStartDate.Size = New System.Drawing.Size(93, 21)
        Me.cccStartDate.TabIndex = 14
        '
        'btnBatchFileExportExcel
        '
        Me.btnBatchFileExportExcel.Enabled = False
        Me.btnBatchFileExportExcel.Location = New System.Drawing.Point(666, 25)
        Me.btnBatchFileExportExcel.Name = "btnBatchFileExportExcel"
        Me.btnBatchFileExportExcel.Size = New System.Drawing.Size(88, 23)
        Me.btnBatchFileExportExcel.TabIndex = 4
        Me.btnBatchFileExportExcel.Text = "&Export to Excel"
        Me.btnBatchFileExportExcel.UseVisualStyleBackColor = True
        '
        'dgvBatchTransLog
        '
        Me.dgvBatchTransLog.AllowUserToAddRows = False
        Me.dgvBatchTransLog.AllowUserToDeleteRows = False
        Me.dgvBatchTransLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvBatchTransLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.dgvBatchTransLog.Location = New System.Drawing.Point(16, 67)
        Me.dgvBatchTransLog.Name = "dgvBatchTransLog"
        Me.dgvBatchTransLog.ReadOnly = True
        Me.dgvBatchTransLog.RowHeadersVisible = False
        Me.dgvBatchTransLog.Size = New System.Drawing.Size(748, 260)
        Me.dgvBatchTransLog.StandardTab = True
        Me.dgvBatchTransLog.TabIndex = 5
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "SequenceNbr"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Sequence Number"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 121
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "UserID"
        Me.DataGridViewTextBoxColumn2.HeaderText = "User ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 68
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "TransBeginDt"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Begin Datetime"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 104
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "TransEndDt"
        Me.DataGridViewTextBoxColumn4.HeaderText = "End Datetime"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 96
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Outcome"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Outcome"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'btnBatchFileSearch
        '
        Me.btnBatchFileSearch.Location = New System.Drawing.Point(562, 25)
        Me.btnBatchFileSearch.Name = "btnBatchFileSearch"
        Me.btnBatchFileSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnBatchFileSearch.TabIndex = 3
        Me.btnBatchFileSearch.Text = "&Search"
        Me.btnBatchFileSearch.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(346, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "End Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(180, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Start Date"
        '
        'cboLogFileName
        '
        Me.cboLogFileName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLogFileName.FormattingEnabled = True
        Me.cboLogFileName.Items.AddRange(New Object() {"APL", "Cat/Subcat", "Vendor"})
        Me.cboLogFileName.Location = New System.Drawing.Point(45, 29)
        Me.cboLogFileName.Name = "cboLogFileName"
        Me.cboLogFileName.Size = New System.Drawing.Size(126, 21)
        Me.cboLogFileName.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "File"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cccFileDate)
        Me.GroupBox7.Controls.Add(Me.cboRecoveryFileName)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.btnReloadFile)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(376, 100)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Daily File Recovery"
        '
        'cccFileDate
        '
        Me.cccFileDate.BackColor = System.Drawing.SystemColors.Window
        Me.cccFileDate.DateButtons.Add(DateButton3)
        Me.cccFileDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cccFileDate.Location = New System.Drawing.Point(248, 21)
        Me.cccFileDate.Name = "cccFileDate"
        Me.cccFileDate.NonAutoSizeHeight = 21
        Me.cccFileDate.Size = New System.Drawing.Size(110, 21)
        Me.cccFileDate.TabIndex = 4
        '
        'cboRecoveryFileName
        '
        Me.cboRecoveryFileName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRecoveryFileName.FormattingEnabled = True
        Me.cboRecoveryFileName.Items.AddRange(New Object() {"EBT Redemptions", "Expired Benefits", "Vendor Activity", "WIC Activity"})
        Me.cboRecoveryFileName.Location = New System.Drawing.Point(39, 19)
        Me.cboRecoveryFileName.Name = "cboRecoveryFileName"
        Me.cboRecoveryFileName.Size = New System.Drawing.Size(148, 21)
        Me.cboRecoveryFileName.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(193, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "File Date"
        '
        'btnReloadFile
        '
        Me.btnReloadFile.Location = New System.Drawing.Point(121, 58)
        Me.btnReloadFile.Name = "btnReloadFile"
        Me.btnReloadFile.Size = New System.Drawing.Size(121, 23)
        Me.btnReloadFile.TabIndex = 3
        Me.btnReloadFile.Text = "&Recover File"
        Me.btnReloadFile.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "File"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.umeSeqNum)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.btnResetNxtSeqNum)
        Me.GroupBox1.Controls.Add(Me.lblSeqNumber)
        Me.GroupBox1.Controls.Add(Me.cboSeqFileName)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(410, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 100)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Batch File Sequence Numbers"
        '
        'umeSeqNum
        '
        Me.umeSeqNum.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Int32
        Me.umeSeqNum.InputMask = "999999"
        Me.umeSeqNum.Location = New System.Drawing.Point(130, 60)
        Me.umeSeqNum.Name = "umeSeqNum"
        Me.umeSeqNum.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSeqNum.Size = New System.Drawing.Size(55, 20)
        Me.umeSeqNum.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "New Sequence Number"
        '
        'btnResetNxtSeqNum
        '
        Me.btnResetNxtSeqNum.Location = New System.Drawing.Point(202, 58)
        Me.btnResetNxtSeqNum.Name = "btnResetNxtSeqNum"
        Me.btnResetNxtSeqNum.Size = New System.Drawing.Size(168, 23)
        Me.btnResetNxtSeqNum.TabIndex = 2
        Me.btnResetNxtSeqNum.Text = "Reset &Next Sequence Number"
        Me.btnResetNxtSeqNum.UseVisualStyleBackColor = True
        '
        'lblSeqNumber
        '
        Me.lblSeqNumber.AutoSize = True
        Me.lblSeqNumber.Location = New System.Drawing.Point(202, 22)
        Me.lblSeqNumber.Name = "lblSeqNumber"
        Me.lblSeqNumber.Size = New System.Drawing.Size(139, 13)
        Me.lblSeqNumber.TabIndex = 9
        Me.lblSeqNumber.Text = "Next Sequence Number: 80"
        '
        'cboSeqFileName
        '
        Me.cboSeqFileName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeqFileName.FormattingEnabled = True
        Me.cboSeqFileName.Items.AddRange(New Object() {"APL", "Cat/Subcat", "Vendor"})
        Me.cboSeqFileName.Location = New System.Drawing.Point(35, 20)
        Me.cboSeqFileName.Name = "cboSeqFileName"
        Me.cboSeqFileName.Size = New System.Drawing.Size(148, 21)
        Me.cboSeqFileName.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "File"
        '
        'tcConnectionInfo
        '
        Me.tcConnectionInfo.Controls.Add(Me.GroupBox5)
        Me.tcConnectionInfo.Controls.Add(Me.GroupBox4)
        Me.tcConnectionInfo.Controls.Add(Me.GroupBox3)
        Me.tcConnectionInfo.Location = New System.Drawing.Point(4, 22)
        Me.tcConnectionInfo.Name = "tcConnectionInfo"
        Me.tcConnectionInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tcConnectionInfo.Size = New System.Drawing.Size(794, 482)
        Me.tcConnectionInfo.TabIndex = 1
        Me.tcConnectionInfo.Text = "Settings"
        Me.tcConnectionInfo.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnPurgeLogData)
        Me.GroupBox5.Controls.Add(Me.dtPurgeLogEndDt)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.dtPurgeLogStartDt)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Location = New System.Drawing.Point(561, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(223, 151)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Purge Return File Service Log"
        '
        'btnPurgeLogData
        '
        Me.btnPurgeLogData.Location = New System.Drawing.Point(81, 108)
        Me.btnPurgeLogData.Name = "btnPurgeLogData"
        Me.btnPurgeLogData.Size = New System.Drawing.Size(107, 23)
        Me.btnPurgeLogData.TabIndex = 2
        Me.btnPurgeLogData.Text = "&Purge Log Data"
        Me.btnPurgeLogData.UseVisualStyleBackColor = True
        '
        'dtPurgeLogEndDt
        '
        Me.dtPurgeLogEndDt.CustomFormat = "MM/dd/yyyy"
        Me.dtPurgeLogEndDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPurgeLogEndDt.Location = New System.Drawing.Point(95, 46)
        Me.dtPurgeLogEndDt.Name = "dtPurgeLogEndDt"
        Me.dtPurgeLogEndDt.Size = New System.Drawing.Size(93, 20)
        Me.dtPurgeLogEndDt.TabIndex = 1
        Me.dtPurgeLogEndDt.Value = New Date(2010, 8, 11, 0, 0, 0, 0)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "End Date"
        '
        'dtPurgeLogStartDt
        '
        Me.dtPurgeLogStartDt.CustomFormat = "MM/dd/yyyy"
        Me.dtPurgeLogStartDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPurgeLogStartDt.Location = New System.Drawing.Point(95, 19)
        Me.dtPurgeLogStartDt.Name = "dtPurgeLogStartDt"
        Me.dtPurgeLogStartDt.Size = New System.Drawing.Size(93, 20)
        Me.dtPurgeLogStartDt.TabIndex = 0
        Me.dtPurgeLogStartDt.Value = New Date(2010, 8, 11, 0, 0, 0, 0)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Start Date"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.dgvEBTLogData)
        Me.GroupBox4.Controls.Add(Me.btnExportExcelEBTLogs)
        Me.GroupBox4.Controls.Add(Me.btnSearchEBTLogs)
        Me.GroupBox4.Controls.Add(Me.dtEBTLogEndDt)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.dtEBTLogStartDt)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.cboEBTLogType)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 173)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(775, 306)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "EBT Logs"
        '
        'btnExportExcelEBTLogs
        '
        Me.btnExportExcelEBTLogs.Enabled = False
        Me.btnExportExcelEBTLogs.Location = New System.Drawing.Point(681, 17)
        Me.btnExportExcelEBTLogs.Name = "btnExportExcelEBTLogs"
        Me.btnExportExcelEBTLogs.Size = New System.Drawing.Size(88, 23)
        Me.btnExportExcelEBTLogs.TabIndex = 3
        Me.btnExportExcelEBTLogs.Text = "&Export to Excel"
        Me.btnExportExcelEBTLogs.UseVisualStyleBackColor = True
        '
        'btnSearchEBTLogs
        '
        Me.btnSearchEBTLogs.Location = New System.Drawing.Point(577, 17)
        Me.btnSearchEBTLogs.Name = "btnSearchEBTLogs"
        Me.btnSearchEBTLogs.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchEBTLogs.TabIndex = 21
        Me.btnSearchEBTLogs.Text = "&Search"
        Me.btnSearchEBTLogs.UseVisualStyleBackColor = True
        '
        'dtEBTLogEndDt
        '
        Me.dtEBTLogEndDt.CustomFormat = "MM/dd/yyyy"
        Me.dtEBTLogEndDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEBTLogEndDt.Location = New System.Drawing.Point(428, 20)
        Me.dtEBTLogEndDt.Name = "dtEBTLogEndDt"
        Me.dtEBTLogEndDt.Size = New System.Drawing.Size(93, 20)
        Me.dtEBTLogEndDt.TabIndex = 2
        Me.dtEBTLogEndDt.Value = New Date(2010, 8, 11, 0, 0, 0, 0)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(370, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "End Date"
        '
        'dtEBTLogStartDt
        '
        Me.dtEBTLogStartDt.CustomFormat = "MM/dd/yyyy"
        Me.dtEBTLogStartDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEBTLogStartDt.Location = New System.Drawing.Point(265, 20)
        Me.dtEBTLogStartDt.Name = "dtEBTLogStartDt"
        Me.dtEBTLogStartDt.Size = New System.Drawing.Size(93, 20)
        Me.dtEBTLogStartDt.TabIndex = 1
        Me.dtEBTLogStartDt.Value = New Date(2010, 8, 11, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(204, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "Start Date"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Log Type"
        '
        'cboEBTLogType
        '
        Me.cboEBTLogType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEBTLogType.FormattingEnabled = True
        Me.cboEBTLogType.Items.AddRange(New Object() {"EBT End of Day", "QUALATIA Return File Service"})
        Me.cboEBTLogType.Location = New System.Drawing.Point(64, 19)
        Me.cboEBTLogType.Name = "cboEBTLogType"
        Me.cboEBTLogType.Size = New System.Drawing.Size(121, 21)
        Me.cboEBTLogType.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.umeDaysPastRec)
        Me.GroupBox3.Controls.Add(Me.umeCheckFreqMin)
        Me.GroupBox3.Controls.Add(Me.txtReceivePath)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.btnSaveSettings)
        Me.GroupBox3.Controls.Add(Me.txtArchivePath)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(537, 151)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Settings"
        '
        'dgvEBTLogData
        '
        Me.dgvEBTLogData.AllowUserToAddRows = False
        Me.dgvEBTLogData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvEBTLogData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvEBTLogData.Location = New System.Drawing.Point(9, 55)
        Me.dgvEBTLogData.Name = "dgvEBTLogData"
        Me.dgvEBTLogData.ReadOnly = True
        Me.dgvEBTLogData.RowHeadersVisible = False
        Me.dgvEBTLogData.Size = New System.Drawing.Size(760, 232)
        Me.dgvEBTLogData.StandardTab = True
        Me.dgvEBTLogData.TabIndex = 4
        '
        'umeDaysPastRec
        '
        Me.umeDaysPastRec.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Int32
        Me.umeDaysPastRec.InputMask = "999"
        Me.umeDaysPastRec.Location = New System.Drawing.Point(268, 108)
        Me.umeDaysPastRec.Name = "umeDaysPastRec"
        Me.umeDaysPastRec.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeDaysPastRec.Size = New System.Drawing.Size(51, 20)
        Me.umeDaysPastRec.TabIndex = 3
        '
        'umeCheckFreqMin
        '
        Me.umeCheckFreqMin.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Int32
        Me.umeCheckFreqMin.InputMask = "999"
        Me.umeCheckFreqMin.Location = New System.Drawing.Point(268, 77)
        Me.umeCheckFreqMin.Name = "umeCheckFreqMin"
        Me.umeCheckFreqMin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeCheckFreqMin.Size = New System.Drawing.Size(51, 20)
        Me.umeCheckFreqMin.TabIndex = 2
        '
        'txtReceivePath
        '
        Me.txtReceivePath.Location = New System.Drawing.Point(268, 19)
        Me.txtReceivePath.Name = "txtReceivePath"
        Me.txtReceivePath.Size = New System.Drawing.Size(256, 20)
        Me.txtReceivePath.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(204, 13)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Path on server to receive EBT batch files."
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.Location = New System.Drawing.Point(417, 108)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(107, 23)
        Me.btnSaveSettings.TabIndex = 4
        Me.btnSaveSettings.Text = "S&ave Settings"
        Me.btnSaveSettings.UseVisualStyleBackColor = True
        '
        'txtArchivePath
        '
        Me.txtArchivePath.Location = New System.Drawing.Point(268, 46)
        Me.txtArchivePath.Name = "txtArchivePath"
        Me.txtArchivePath.Size = New System.Drawing.Size(256, 20)
        Me.txtArchivePath.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(243, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Number of minutes between checks for return files"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 111)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(173, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Number of days in past to reconcile"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 49)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(204, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Path on server to archive EBT batch files."
        '
        'tcEBTData
        '
        Me.tcEBTData.Controls.Add(Me.gbEBTData)
        Me.tcEBTData.Location = New System.Drawing.Point(4, 22)
        Me.tcEBTData.Name = "tcEBTData"
        Me.tcEBTData.Size = New System.Drawing.Size(794, 482)
        Me.tcEBTData.TabIndex = 2
        Me.tcEBTData.Text = "EBT Data"
        Me.tcEBTData.UseVisualStyleBackColor = True
        '
        'gbEBTData
        '
        Me.gbEBTData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbEBTData.Controls.Add(Me.dgvEBTData)
        Me.gbEBTData.Controls.Add(Me.Label26)
        Me.gbEBTData.Controls.Add(Me.btnExportExcelEBTData)
        Me.gbEBTData.Controls.Add(Me.Label27)
        Me.gbEBTData.Controls.Add(Me.btnEBTDataSearch)
        Me.gbEBTData.Controls.Add(Me.dtEBTDataFileDate)
        Me.gbEBTData.Controls.Add(Me.cboEBTDataFileName)
        Me.gbEBTData.Location = New System.Drawing.Point(8, 18)
        Me.gbEBTData.Name = "gbEBTData"
        Me.gbEBTData.Size = New System.Drawing.Size(778, 461)
        Me.gbEBTData.TabIndex = 0
        Me.gbEBTData.TabStop = False
        Me.gbEBTData.Text = "EBT Data Files"
        '
        'dgvEBTData
        '
        Me.dgvEBTData.AllowUserToAddRows = False
        Me.dgvEBTData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvEBTData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvEBTData.Location = New System.Drawing.Point(6, 60)
        Me.dgvEBTData.Name = "dgvEBTData"
        Me.dgvEBTData.ReadOnly = True
        Me.dgvEBTData.RowHeadersVisible = False
        Me.dgvEBTData.Size = New System.Drawing.Size(766, 395)
        Me.dgvEBTData.StandardTab = True
        Me.dgvEBTData.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(19, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(23, 13)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "File"
        '
        'btnExportExcelEBTData
        '
        Me.btnExportExcelEBTData.Enabled = False
        Me.btnExportExcelEBTData.Location = New System.Drawing.Point(526, 17)
        Me.btnExportExcelEBTData.Name = "btnExportExcelEBTData"
        Me.btnExportExcelEBTData.Size = New System.Drawing.Size(88, 23)
        Me.btnExportExcelEBTData.TabIndex = 3
        Me.btnExportExcelEBTData.Text = "&Export to Excel"
        Me.btnExportExcelEBTData.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(206, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "File Date"
        '
        'btnEBTDataSearch
        '
        Me.btnEBTDataSearch.Location = New System.Drawing.Point(422, 17)
        Me.btnEBTDataSearch.Name = "btnEBTDataSearch"
        Me.btnEBTDataSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnEBTDataSearch.TabIndex = 2
        Me.btnEBTDataSearch.Text = "&Search"
        Me.btnEBTDataSearch.UseVisualStyleBackColor = True
        '
        'dtEBTDataFileDate
        '
        Me.dtEBTDataFileDate.CustomFormat = "MM/dd/yyyy"
        Me.dtEBTDataFileDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEBTDataFileDate.Location = New System.Drawing.Point(261, 20)
        Me.dtEBTDataFileDate.Name = "dtEBTDataFileDate"
        Me.dtEBTDataFileDate.Size = New System.Drawing.Size(110, 20)
        Me.dtEBTDataFileDate.TabIndex = 1
        Me.dtEBTDataFileDate.Value = New Date(2010, 8, 11, 0, 0, 0, 0)
        '
        'cboEBTDataFileName
        '
        Me.cboEBTDataFileName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEBTDataFileName.FormattingEnabled = True
        Me.cboEBTDataFileName.Items.AddRange(New Object() {"Expired Benefits", "EBT Redemptions", "Vendor Activity", "WIC Activity"})
        Me.cboEBTDataFileName.Location = New System.Drawing.Point(52, 19)
        Me.cboEBTDataFileName.Name = "cboEBTDataFileName"
        Me.cboEBTDataFileName.Size = New System.Drawing.Size(148, 21)
        Me.cboEBTDataFileName.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(723, 514)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmEBTManagementUtil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(800, 544)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tbctlEBT)
        Me.Name = "frmEBTManagementUtil"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "EBT Management Utility"
        Me.tbctlEBT.ResumeLayout(False)
        Me.tcBatchFiles.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cccEndDt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvBatchTransLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.cccFileDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tcConnectionInfo.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvEBTLogData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcEBTData.ResumeLayout(False)
        Me.gbEBTData.ResumeLayout(False)
        Me.gbEBTData.PerformLayout()
        CType(Me.dgvEBTData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SequenceNbr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransBeginDt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransEndDt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Outcome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbctlEBT As System.Windows.Forms.TabControl
    Friend WithEvents tcBatchFiles As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBatchFileExportExcel As System.Windows.Forms.Button
    Friend WithEvents dgvBatchTransLog As System.Windows.Forms.DataGridView
    Friend WithEvents btnBatchFileSearch As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboLogFileName As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cboRecoveryFileName As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnReloadFile As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnResetNxtSeqNum As System.Windows.Forms.Button
    Friend WithEvents lblSeqNumber As System.Windows.Forms.Label
    Friend WithEvents cboSeqFileName As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tcConnectionInfo As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPurgeLogData As System.Windows.Forms.Button
    Friend WithEvents dtPurgeLogEndDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtPurgeLogStartDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvEBTLogData As System.Windows.Forms.DataGridView
    Friend WithEvents btnExportExcelEBTLogs As System.Windows.Forms.Button
    Friend WithEvents btnSearchEBTLogs As System.Windows.Forms.Button
    Friend WithEvents dtEBTLogEndDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtEBTLogStartDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboEBTLogType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReceivePath As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnSaveSettings As System.Windows.Forms.Button
    Friend WithEvents txtArchivePath As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tcEBTData As System.Windows.Forms.TabPage
    Friend WithEvents gbEBTData As System.Windows.Forms.GroupBox
    Friend WithEvents dgvEBTData As System.Windows.Forms.DataGridView
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnExportExcelEBTData As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnEBTDataSearch As System.Windows.Forms.Button
    Friend WithEvents dtEBTDataFileDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboEBTDataFileName As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents umeSeqNum As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeDaysPastRec As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeCheckFreqMin As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cccFileDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents cccEndDt As WIC.Windows.Common.CalendarControl
    Friend WithEvents cccStartDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
