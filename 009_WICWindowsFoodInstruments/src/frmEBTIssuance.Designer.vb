<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTIssuance
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents pnlBenefits As System.Windows.Forms.Panel
    Friend WithEvents splitCont1 As System.Windows.Forms.SplitContainer
    Friend WithEvents splitCont2 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvIssuance1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblIssuance1 As System.Windows.Forms.Label
    Friend WithEvents dgvIssuance2 As System.Windows.Forms.DataGridView
    Friend WithEvents lblIssuance2 As System.Windows.Forms.Label
    Friend WithEvents lblStatusMsg As System.Windows.Forms.Label
    Friend WithEvents splitCont3 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvIssuance3 As System.Windows.Forms.DataGridView
    Friend WithEvents lblIssuance3 As System.Windows.Forms.Label
    Friend WithEvents dgvIssuance4 As System.Windows.Forms.DataGridView
    Friend WithEvents lblIssuance4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nudClnRdmptnQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnRedeem As System.Windows.Forms.Button
    Friend WithEvents lblClnRdmptnQty As System.Windows.Forms.Label
    Friend WithEvents gbServiceSiteRedemption As System.Windows.Forms.GroupBox
    Friend WithEvents cbSvcSiteRdmptnParticipant As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlBenefits = New System.Windows.Forms.Panel
        Me.splitCont1 = New System.Windows.Forms.SplitContainer
        Me.dgvIssuance1 = New System.Windows.Forms.DataGridView
        Me.lblIssuance1 = New System.Windows.Forms.Label
        Me.splitCont2 = New System.Windows.Forms.SplitContainer
        Me.dgvIssuance2 = New System.Windows.Forms.DataGridView
        Me.lblIssuance2 = New System.Windows.Forms.Label
        Me.splitCont3 = New System.Windows.Forms.SplitContainer
        Me.dgvIssuance3 = New System.Windows.Forms.DataGridView
        Me.lblIssuance3 = New System.Windows.Forms.Label
        Me.dgvIssuance4 = New System.Windows.Forms.DataGridView
        Me.lblIssuance4 = New System.Windows.Forms.Label
        Me.lblStatusMsg = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.nudClnRdmptnQty = New System.Windows.Forms.NumericUpDown
        Me.btnRedeem = New System.Windows.Forms.Button
        Me.lblClnRdmptnQty = New System.Windows.Forms.Label
        Me.gbServiceSiteRedemption = New System.Windows.Forms.GroupBox
        Me.cbSvcSiteRdmptnParticipant = New System.Windows.Forms.ComboBox
        Me.pnlBenefits.SuspendLayout()
        Me.splitCont1.Panel1.SuspendLayout()
        Me.splitCont1.Panel2.SuspendLayout()
        Me.splitCont1.SuspendLayout()
        CType(Me.dgvIssuance1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitCont2.Panel1.SuspendLayout()
        Me.splitCont2.Panel2.SuspendLayout()
        Me.splitCont2.SuspendLayout()
        CType(Me.dgvIssuance2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitCont3.Panel1.SuspendLayout()
        Me.splitCont3.Panel2.SuspendLayout()
        Me.splitCont3.SuspendLayout()
        CType(Me.dgvIssuance3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvIssuance4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudClnRdmptnQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbServiceSiteRedemption.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(704, 549)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Close"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(12, 554)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(46, 13)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Text = "Status   "
        '
        'btnSend
        '
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSend.Location = New System.Drawing.Point(586, 549)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(107, 23)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "&Send EBT Data"
        '
        'btnPrint
        '
        Me.btnPrint.Enabled = False
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(481, 549)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(94, 23)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "&Print Benefits"
        '
        'pnlBenefits
        '
        Me.pnlBenefits.Controls.Add(Me.splitCont1)
        Me.pnlBenefits.Location = New System.Drawing.Point(12, 15)
        Me.pnlBenefits.Name = "pnlBenefits"
        Me.pnlBenefits.Size = New System.Drawing.Size(752, 484)
        Me.pnlBenefits.TabIndex = 11
        '
        'splitCont1
        '
        Me.splitCont1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.splitCont1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitCont1.Location = New System.Drawing.Point(0, 0)
        Me.splitCont1.Name = "splitCont1"
        Me.splitCont1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitCont1.Panel1
        '
        Me.splitCont1.Panel1.Controls.Add(Me.dgvIssuance1)
        Me.splitCont1.Panel1.Controls.Add(Me.lblIssuance1)
        Me.splitCont1.Panel1MinSize = 75
        '
        'splitCont1.Panel2
        '
        Me.splitCont1.Panel2.Controls.Add(Me.splitCont2)
        Me.splitCont1.Size = New System.Drawing.Size(752, 484)
        Me.splitCont1.SplitterDistance = 75
        Me.splitCont1.TabIndex = 0
        '
        'dgvIssuance1
        '
        Me.dgvIssuance1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvIssuance1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIssuance1.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvIssuance1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIssuance1.Location = New System.Drawing.Point(0, 17)
        Me.dgvIssuance1.Name = "dgvIssuance1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvIssuance1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIssuance1.Size = New System.Drawing.Size(748, 54)
        Me.dgvIssuance1.TabIndex = 1
        Me.dgvIssuance1.TabStop = False
        '
        'lblIssuance1
        '
        Me.lblIssuance1.AutoSize = True
        Me.lblIssuance1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblIssuance1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIssuance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIssuance1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblIssuance1.Location = New System.Drawing.Point(0, 0)
        Me.lblIssuance1.Name = "lblIssuance1"
        Me.lblIssuance1.Padding = New System.Windows.Forms.Padding(0, 2, 720, 2)
        Me.lblIssuance1.Size = New System.Drawing.Size(785, 17)
        Me.lblIssuance1.TabIndex = 0
        Me.lblIssuance1.Text = "Issuance1"
        '
        'splitCont2
        '
        Me.splitCont2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.splitCont2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitCont2.Location = New System.Drawing.Point(0, 0)
        Me.splitCont2.Name = "splitCont2"
        Me.splitCont2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitCont2.Panel1
        '
        Me.splitCont2.Panel1.Controls.Add(Me.dgvIssuance2)
        Me.splitCont2.Panel1.Controls.Add(Me.lblIssuance2)
        '
        'splitCont2.Panel2
        '
        Me.splitCont2.Panel2.Controls.Add(Me.splitCont3)
        Me.splitCont2.Size = New System.Drawing.Size(752, 405)
        Me.splitCont2.SplitterDistance = 54
        Me.splitCont2.TabIndex = 0
        '
        'dgvIssuance2
        '
        Me.dgvIssuance2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvIssuance2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIssuance2.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvIssuance2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIssuance2.Location = New System.Drawing.Point(0, 17)
        Me.dgvIssuance2.Name = "dgvIssuance2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance2.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvIssuance2.Size = New System.Drawing.Size(748, 33)
        Me.dgvIssuance2.TabIndex = 2
        Me.dgvIssuance2.TabStop = False
        '
        'lblIssuance2
        '
        Me.lblIssuance2.AutoSize = True
        Me.lblIssuance2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblIssuance2.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIssuance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIssuance2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblIssuance2.Location = New System.Drawing.Point(0, 0)
        Me.lblIssuance2.Name = "lblIssuance2"
        Me.lblIssuance2.Padding = New System.Windows.Forms.Padding(0, 2, 720, 2)
        Me.lblIssuance2.Size = New System.Drawing.Size(785, 17)
        Me.lblIssuance2.TabIndex = 1
        Me.lblIssuance2.Text = "Issuance2"
        '
        'splitCont3
        '
        Me.splitCont3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.splitCont3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitCont3.Location = New System.Drawing.Point(0, 0)
        Me.splitCont3.Name = "splitCont3"
        Me.splitCont3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitCont3.Panel1
        '
        Me.splitCont3.Panel1.Controls.Add(Me.dgvIssuance3)
        Me.splitCont3.Panel1.Controls.Add(Me.lblIssuance3)
        '
        'splitCont3.Panel2
        '
        Me.splitCont3.Panel2.Controls.Add(Me.dgvIssuance4)
        Me.splitCont3.Panel2.Controls.Add(Me.lblIssuance4)
        Me.splitCont3.Size = New System.Drawing.Size(752, 347)
        Me.splitCont3.SplitterDistance = 45
        Me.splitCont3.TabIndex = 1
        '
        'dgvIssuance3
        '
        Me.dgvIssuance3.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvIssuance3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIssuance3.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvIssuance3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIssuance3.Location = New System.Drawing.Point(0, 17)
        Me.dgvIssuance3.Name = "dgvIssuance3"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance3.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvIssuance3.Size = New System.Drawing.Size(748, 24)
        Me.dgvIssuance3.TabIndex = 2
        Me.dgvIssuance3.TabStop = False
        '
        'lblIssuance3
        '
        Me.lblIssuance3.AutoSize = True
        Me.lblIssuance3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblIssuance3.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIssuance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIssuance3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblIssuance3.Location = New System.Drawing.Point(0, 0)
        Me.lblIssuance3.Name = "lblIssuance3"
        Me.lblIssuance3.Padding = New System.Windows.Forms.Padding(0, 2, 720, 2)
        Me.lblIssuance3.Size = New System.Drawing.Size(785, 17)
        Me.lblIssuance3.TabIndex = 1
        Me.lblIssuance3.Text = "Issuance3"
        '
        'dgvIssuance4
        '
        Me.dgvIssuance4.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvIssuance4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIssuance4.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvIssuance4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvIssuance4.Location = New System.Drawing.Point(0, 17)
        Me.dgvIssuance4.Name = "dgvIssuance4"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIssuance4.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvIssuance4.Size = New System.Drawing.Size(748, 277)
        Me.dgvIssuance4.TabIndex = 3
        Me.dgvIssuance4.TabStop = False
        '
        'lblIssuance4
        '
        Me.lblIssuance4.AutoSize = True
        Me.lblIssuance4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblIssuance4.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIssuance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIssuance4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblIssuance4.Location = New System.Drawing.Point(0, 0)
        Me.lblIssuance4.Name = "lblIssuance4"
        Me.lblIssuance4.Padding = New System.Windows.Forms.Padding(0, 2, 720, 2)
        Me.lblIssuance4.Size = New System.Drawing.Size(785, 17)
        Me.lblIssuance4.TabIndex = 2
        Me.lblIssuance4.Text = "Issuance4"
        '
        'lblStatusMsg
        '
        Me.lblStatusMsg.AutoSize = True
        Me.lblStatusMsg.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.lblStatusMsg.Location = New System.Drawing.Point(55, 554)
        Me.lblStatusMsg.Name = "lblStatusMsg"
        Me.lblStatusMsg.Size = New System.Drawing.Size(27, 13)
        Me.lblStatusMsg.TabIndex = 12
        Me.lblStatusMsg.Text = "Msg"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlBenefits)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(770, 518)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Electronic Benefits"
        '
        'nudClnRdmptnQty
        '
        Me.nudClnRdmptnQty.Location = New System.Drawing.Point(60, 39)
        Me.nudClnRdmptnQty.Name = "nudClnRdmptnQty"
        Me.nudClnRdmptnQty.Size = New System.Drawing.Size(41, 20)
        Me.nudClnRdmptnQty.TabIndex = 14
        '
        'btnRedeem
        '
        Me.btnRedeem.Location = New System.Drawing.Point(115, 39)
        Me.btnRedeem.Name = "btnRedeem"
        Me.btnRedeem.Size = New System.Drawing.Size(55, 23)
        Me.btnRedeem.TabIndex = 16
        Me.btnRedeem.Text = "Redeem"
        Me.btnRedeem.UseVisualStyleBackColor = True
        '
        'lblClnRdmptnQty
        '
        Me.lblClnRdmptnQty.AutoSize = True
        Me.lblClnRdmptnQty.Location = New System.Drawing.Point(6, 41)
        Me.lblClnRdmptnQty.Name = "lblClnRdmptnQty"
        Me.lblClnRdmptnQty.Size = New System.Drawing.Size(49, 13)
        Me.lblClnRdmptnQty.TabIndex = 15
        Me.lblClnRdmptnQty.Text = "Quantity:"
        '
        'gbServiceSiteRedemption
        '
        Me.gbServiceSiteRedemption.Controls.Add(Me.cbSvcSiteRdmptnParticipant)
        Me.gbServiceSiteRedemption.Controls.Add(Me.lblClnRdmptnQty)
        Me.gbServiceSiteRedemption.Controls.Add(Me.btnRedeem)
        Me.gbServiceSiteRedemption.Controls.Add(Me.nudClnRdmptnQty)
        Me.gbServiceSiteRedemption.Location = New System.Drawing.Point(295, 528)
        Me.gbServiceSiteRedemption.Name = "gbServiceSiteRedemption"
        Me.gbServiceSiteRedemption.Size = New System.Drawing.Size(176, 65)
        Me.gbServiceSiteRedemption.TabIndex = 17
        Me.gbServiceSiteRedemption.TabStop = False
        Me.gbServiceSiteRedemption.Text = "Service Site Redemption"
        '
        'cbSvcSiteRdmptnParticipant
        '
        Me.cbSvcSiteRdmptnParticipant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSvcSiteRdmptnParticipant.FormattingEnabled = True
        Me.cbSvcSiteRdmptnParticipant.Location = New System.Drawing.Point(6, 15)
        Me.cbSvcSiteRdmptnParticipant.Name = "cbSvcSiteRdmptnParticipant"
        Me.cbSvcSiteRdmptnParticipant.Size = New System.Drawing.Size(164, 21)
        Me.cbSvcSiteRdmptnParticipant.TabIndex = 17
        '
        'frmEBTIssuance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(796, 595)
        Me.Controls.Add(Me.gbServiceSiteRedemption)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblStatusMsg)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTIssuance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.pnlBenefits.ResumeLayout(False)
        Me.splitCont1.Panel1.ResumeLayout(False)
        Me.splitCont1.Panel1.PerformLayout()
        Me.splitCont1.Panel2.ResumeLayout(False)
        Me.splitCont1.ResumeLayout(False)
        CType(Me.dgvIssuance1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitCont2.Panel1.ResumeLayout(False)
        Me.splitCont2.Panel1.PerformLayout()
        Me.splitCont2.Panel2.ResumeLayout(False)
        Me.splitCont2.ResumeLayout(False)
        CType(Me.dgvIssuance2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitCont3.Panel1.ResumeLayout(False)
        Me.splitCont3.Panel1.PerformLayout()
        Me.splitCont3.Panel2.ResumeLayout(False)
        Me.splitCont3.Panel2.PerformLayout()
        Me.splitCont3.ResumeLayout(False)
        CType(Me.dgvIssuance3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvIssuance4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudClnRdmptnQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbServiceSiteRedemption.ResumeLayout(False)
        Me.gbServiceSiteRedemption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
