Partial Class frmIssuanceHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpDateIssued As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chkBreastpumps As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreastfeedingSupplies As System.Windows.Forms.CheckBox
    Protected WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Protected WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dgIssuanceHistory As WIC.Windows.Common.DataGrid
    Friend WithEvents btnIssueItems As System.Windows.Forms.Button
    Friend WithEvents btnReturnPump As System.Windows.Forms.Button
    Friend WithEvents grpItemType As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkBreastKits As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim CalendarCombo1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmIssuanceHistory))
        Dim CalendarCombo2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpDateIssued = New System.Windows.Forms.GroupBox
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.grpItemType = New System.Windows.Forms.GroupBox
        Me.chkBreastfeedingSupplies = New System.Windows.Forms.CheckBox
        Me.chkBreastKits = New System.Windows.Forms.CheckBox
        Me.chkBreastpumps = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.dgIssuanceHistory = New WIC.Windows.Common.DataGrid
        Me.btnIssueItems = New System.Windows.Forms.Button
        Me.btnReturnPump = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpDateIssued.SuspendLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpItemType.SuspendLayout()
        CType(Me.dgIssuanceHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDateIssued
        '
        Me.grpDateIssued.Controls.Add(Me.uccTo)
        Me.grpDateIssued.Controls.Add(Me.uccFrom)
        Me.grpDateIssued.Controls.Add(Me.lblTo)
        Me.grpDateIssued.Controls.Add(Me.lblFrom)
        Me.grpDateIssued.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateIssued.Location = New System.Drawing.Point(16, 40)
        Me.grpDateIssued.Name = "grpDateIssued"
        Me.grpDateIssued.Size = New System.Drawing.Size(208, 104)
        Me.grpDateIssued.TabIndex = 12
        Me.grpDateIssued.TabStop = False
        Me.grpDateIssued.Text = "Date Issued"
        '
        'uccTo
        '
        CalendarCombo1.Caption = "Today"
        Me.uccTo.DateButtons.Add(CalendarCombo1)
        Me.uccTo.Location = New System.Drawing.Point(48, 64)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 24
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(88, 21)
        Me.uccTo.TabIndex = 1
        Me.uccTo.Tag = "To"
        Me.uccTo.Value = CType(resources.GetObject("uccTo.Value"), Object)
        '
        'uccFrom
        '
        CalendarCombo2.Caption = "Today"
        Me.uccFrom.DateButtons.Add(CalendarCombo2)
        Me.uccFrom.Location = New System.Drawing.Point(48, 27)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 24
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccFrom.TabIndex = 0
        Me.uccFrom.Tag = "From"
        Me.uccFrom.Value = CType(resources.GetObject("uccFrom.Value"), Object)
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(13, 64)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 23)
        Me.lblTo.TabIndex = 13
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(8, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 23)
        Me.lblFrom.TabIndex = 9
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpItemType
        '
        Me.grpItemType.Controls.Add(Me.chkBreastfeedingSupplies)
        Me.grpItemType.Controls.Add(Me.chkBreastKits)
        Me.grpItemType.Controls.Add(Me.chkBreastpumps)
        Me.grpItemType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpItemType.Location = New System.Drawing.Point(232, 40)
        Me.grpItemType.Name = "grpItemType"
        Me.grpItemType.Size = New System.Drawing.Size(272, 104)
        Me.grpItemType.TabIndex = 13
        Me.grpItemType.TabStop = False
        Me.grpItemType.Tag = "ItemType"
        Me.grpItemType.Text = "ItemType"
        '
        'chkBreastfeedingSupplies
        '
        Me.chkBreastfeedingSupplies.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBreastfeedingSupplies.Location = New System.Drawing.Point(24, 72)
        Me.chkBreastfeedingSupplies.Name = "chkBreastfeedingSupplies"
        Me.chkBreastfeedingSupplies.Size = New System.Drawing.Size(152, 16)
        Me.chkBreastfeedingSupplies.TabIndex = 4
        Me.chkBreastfeedingSupplies.Tag = "Terminate"
        Me.chkBreastfeedingSupplies.Text = "Breastfeeding Supplies"
        '
        'chkBreastKits
        '
        Me.chkBreastKits.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBreastKits.Location = New System.Drawing.Point(24, 48)
        Me.chkBreastKits.Name = "chkBreastKits"
        Me.chkBreastKits.Size = New System.Drawing.Size(152, 16)
        Me.chkBreastKits.TabIndex = 3
        Me.chkBreastKits.Tag = "chkBreastfeedingKits"
        Me.chkBreastKits.Text = "Breastfeeding Kits"
        '
        'chkBreastpumps
        '
        Me.chkBreastpumps.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBreastpumps.Location = New System.Drawing.Point(24, 24)
        Me.chkBreastpumps.Name = "chkBreastpumps"
        Me.chkBreastpumps.Size = New System.Drawing.Size(152, 16)
        Me.chkBreastpumps.TabIndex = 2
        Me.chkBreastpumps.Tag = "Terminate"
        Me.chkBreastpumps.Text = "Breast Pumps"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(552, 88)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(96, 23)
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "&Clear"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(552, 48)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(96, 23)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "&Search"
        '
        'dgIssuanceHistory
        '
        Me.dgIssuanceHistory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgIssuanceHistory.CaptionVisible = False
        Me.dgIssuanceHistory.DataMember = ""
        Me.dgIssuanceHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgIssuanceHistory.Location = New System.Drawing.Point(16, 160)
        Me.dgIssuanceHistory.Mode = WIC.Windows.Common.SelectionMode.RowHeader
        Me.dgIssuanceHistory.Name = "dgIssuanceHistory"
        Me.dgIssuanceHistory.RowHeadersVisible = False
        Me.dgIssuanceHistory.Size = New System.Drawing.Size(632, 240)
        Me.dgIssuanceHistory.TabIndex = 7
        '
        'btnIssueItems
        '
        Me.btnIssueItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnIssueItems.Location = New System.Drawing.Point(16, 416)
        Me.btnIssueItems.Name = "btnIssueItems"
        Me.btnIssueItems.Size = New System.Drawing.Size(96, 23)
        Me.btnIssueItems.TabIndex = 8
        Me.btnIssueItems.Text = "&Issue Items"
        '
        'btnReturnPump
        '
        Me.btnReturnPump.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReturnPump.Location = New System.Drawing.Point(128, 416)
        Me.btnReturnPump.Name = "btnReturnPump"
        Me.btnReturnPump.Size = New System.Drawing.Size(96, 23)
        Me.btnReturnPump.TabIndex = 9
        Me.btnReturnPump.Text = "&Return Pump"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(552, 416)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        '
        'frmIssuanceHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(682, 464)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnReturnPump)
        Me.Controls.Add(Me.btnIssueItems)
        Me.Controls.Add(Me.dgIssuanceHistory)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.grpItemType)
        Me.Controls.Add(Me.grpDateIssued)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIssuanceHistory"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpDateIssued.ResumeLayout(False)
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpItemType.ResumeLayout(False)
        CType(Me.dgIssuanceHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
