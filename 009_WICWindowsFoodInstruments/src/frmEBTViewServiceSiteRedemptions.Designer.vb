<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTViewServiceSiteRedemptions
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
        Dim UccStartDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBTViewServiceSiteRedemptions))
        Dim UccEndDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.dgvRedemptions = New System.Windows.Forms.DataGridView
        Me.pnlSearchCtrls = New System.Windows.Forms.Panel
        Me.gbSrchCriteria = New System.Windows.Forms.GroupBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.gbStateWicid = New System.Windows.Forms.GroupBox
        Me.txtStateWicId = New System.Windows.Forms.TextBox
        Me.gbDateRange = New System.Windows.Forms.GroupBox
        Me.uccEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.gbArea = New System.Windows.Forms.GroupBox
        Me.radServiceSite = New System.Windows.Forms.RadioButton
        Me.radAgency = New System.Windows.Forms.RadioButton
        Me.radStatewide = New System.Windows.Forms.RadioButton
        Me.pnlGridView = New System.Windows.Forms.Panel
        Me.pnlFormCtrls = New System.Windows.Forms.Panel
        Me.ssStatus = New System.Windows.Forms.StatusStrip
        Me.tslblResultCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.btnClose = New System.Windows.Forms.Button
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.bwSearch = New System.ComponentModel.BackgroundWorker
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgvRedemptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearchCtrls.SuspendLayout()
        Me.gbSrchCriteria.SuspendLayout()
        Me.gbStateWicid.SuspendLayout()
        Me.gbDateRange.SuspendLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbArea.SuspendLayout()
        Me.pnlGridView.SuspendLayout()
        Me.pnlFormCtrls.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvRedemptions
        '
        Me.dgvRedemptions.AllowUserToAddRows = False
        Me.dgvRedemptions.AllowUserToDeleteRows = False
        Me.dgvRedemptions.AllowUserToResizeRows = False
        Me.dgvRedemptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRedemptions.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvRedemptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRedemptions.Location = New System.Drawing.Point(0, 0)
        Me.dgvRedemptions.MultiSelect = False
        Me.dgvRedemptions.Name = "dgvRedemptions"
        Me.dgvRedemptions.ReadOnly = True
        Me.dgvRedemptions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRedemptions.Size = New System.Drawing.Size(884, 415)
        Me.dgvRedemptions.StandardTab = True
        Me.dgvRedemptions.TabIndex = 9
        Me.dgvRedemptions.TabStop = False
        '
        'pnlSearchCtrls
        '
        Me.pnlSearchCtrls.Controls.Add(Me.gbSrchCriteria)
        Me.pnlSearchCtrls.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearchCtrls.Location = New System.Drawing.Point(0, 0)
        Me.pnlSearchCtrls.Name = "pnlSearchCtrls"
        Me.pnlSearchCtrls.Padding = New System.Windows.Forms.Padding(3)
        Me.pnlSearchCtrls.Size = New System.Drawing.Size(884, 74)
        Me.pnlSearchCtrls.TabIndex = 1
        '
        'gbSrchCriteria
        '
        Me.gbSrchCriteria.Controls.Add(Me.btnSearch)
        Me.gbSrchCriteria.Controls.Add(Me.btnReset)
        Me.gbSrchCriteria.Controls.Add(Me.gbStateWicid)
        Me.gbSrchCriteria.Controls.Add(Me.gbDateRange)
        Me.gbSrchCriteria.Controls.Add(Me.gbArea)
        Me.gbSrchCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSrchCriteria.Location = New System.Drawing.Point(3, 3)
        Me.gbSrchCriteria.Name = "gbSrchCriteria"
        Me.gbSrchCriteria.Size = New System.Drawing.Size(878, 68)
        Me.gbSrchCriteria.TabIndex = 0
        Me.gbSrchCriteria.TabStop = False
        Me.gbSrchCriteria.Text = "Search"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(626, 31)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(726, 31)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 4
        Me.btnReset.Text = "&Clear"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'gbStateWicid
        '
        Me.gbStateWicid.Controls.Add(Me.txtStateWicId)
        Me.gbStateWicid.Location = New System.Drawing.Point(215, 19)
        Me.gbStateWicid.Name = "gbStateWicid"
        Me.gbStateWicid.Size = New System.Drawing.Size(112, 41)
        Me.gbStateWicid.TabIndex = 1
        Me.gbStateWicid.TabStop = False
        Me.gbStateWicid.Text = "State WIC ID"
        '
        'txtStateWicId
        '
        Me.txtStateWicId.Location = New System.Drawing.Point(6, 15)
        Me.txtStateWicId.Name = "txtStateWicId"
        Me.txtStateWicId.Size = New System.Drawing.Size(100, 20)
        Me.txtStateWicId.TabIndex = 1
        '
        'gbDateRange
        '
        Me.gbDateRange.Controls.Add(Me.uccEndDate)
        Me.gbDateRange.Controls.Add(Me.uccStartDate)
        Me.gbDateRange.Controls.Add(Me.lblFrom)
        Me.gbDateRange.Controls.Add(Me.lblTo)
        Me.gbDateRange.Location = New System.Drawing.Point(333, 19)
        Me.gbDateRange.Name = "gbDateRange"
        Me.gbDateRange.Size = New System.Drawing.Size(261, 41)
        Me.gbDateRange.TabIndex = 2
        Me.gbDateRange.TabStop = False
        Me.gbDateRange.Text = "Date Range"
        '
        'uccEndDate
        '
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(UccStartDateButton1)
        Me.uccEndDate.Format = "MM/dd/yyyy"
        Me.uccEndDate.Location = New System.Drawing.Point(166, 14)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 23
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(86, 21)
        Me.uccEndDate.TabIndex = 2
        Me.uccEndDate.Tag = "To"
        Me.uccEndDate.Value = resources.GetObject("uccEndDate.Value")
        '
        'uccStartDate
        '
        Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccStartDate.DateButtons.Add(UccEndDateButton1)
        Me.uccStartDate.Format = "MM/dd/yyyy"
        Me.uccStartDate.Location = New System.Drawing.Point(42, 14)
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 23
        Me.uccStartDate.NullDateLabel = ""
        Me.uccStartDate.Size = New System.Drawing.Size(86, 21)
        Me.uccStartDate.TabIndex = 1
        Me.uccStartDate.Tag = "From"
        Me.uccStartDate.Value = resources.GetObject("uccStartDate.Value")
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(6, 19)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(30, 13)
        Me.lblFrom.TabIndex = 5
        Me.lblFrom.Text = "From"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(140, 19)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(20, 13)
        Me.lblTo.TabIndex = 6
        Me.lblTo.Text = "To"
        '
        'gbArea
        '
        Me.gbArea.Controls.Add(Me.radServiceSite)
        Me.gbArea.Controls.Add(Me.radAgency)
        Me.gbArea.Controls.Add(Me.radStatewide)
        Me.gbArea.Location = New System.Drawing.Point(9, 19)
        Me.gbArea.Name = "gbArea"
        Me.gbArea.Size = New System.Drawing.Size(200, 41)
        Me.gbArea.TabIndex = 0
        Me.gbArea.TabStop = False
        Me.gbArea.Text = "Area"
        '
        'radServiceSite
        '
        Me.radServiceSite.AutoSize = True
        Me.radServiceSite.Location = New System.Drawing.Point(136, 16)
        Me.radServiceSite.Name = "radServiceSite"
        Me.radServiceSite.Size = New System.Drawing.Size(50, 17)
        Me.radServiceSite.TabIndex = 3
        Me.radServiceSite.Text = "Clinic"
        Me.radServiceSite.UseVisualStyleBackColor = True
        '
        'radAgency
        '
        Me.radAgency.AutoSize = True
        Me.radAgency.Location = New System.Drawing.Point(75, 16)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.Size = New System.Drawing.Size(61, 17)
        Me.radAgency.TabIndex = 2
        Me.radAgency.Text = "Agency"
        Me.radAgency.UseVisualStyleBackColor = True
        '
        'radStatewide
        '
        Me.radStatewide.AutoSize = True
        Me.radStatewide.Location = New System.Drawing.Point(6, 16)
        Me.radStatewide.Name = "radStatewide"
        Me.radStatewide.Size = New System.Drawing.Size(72, 17)
        Me.radStatewide.TabIndex = 1
        Me.radStatewide.Text = "Statewide"
        Me.radStatewide.UseVisualStyleBackColor = True
        '
        'pnlGridView
        '
        Me.pnlGridView.Controls.Add(Me.dgvRedemptions)
        Me.pnlGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGridView.Location = New System.Drawing.Point(0, 74)
        Me.pnlGridView.Name = "pnlGridView"
        Me.pnlGridView.Size = New System.Drawing.Size(884, 468)
        Me.pnlGridView.TabIndex = 2
        '
        'pnlFormCtrls
        '
        Me.pnlFormCtrls.Controls.Add(Me.ssStatus)
        Me.pnlFormCtrls.Controls.Add(Me.btnClose)
        Me.pnlFormCtrls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFormCtrls.Location = New System.Drawing.Point(0, 491)
        Me.pnlFormCtrls.Name = "pnlFormCtrls"
        Me.pnlFormCtrls.Size = New System.Drawing.Size(884, 51)
        Me.pnlFormCtrls.TabIndex = 3
        '
        'ssStatus
        '
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblResultCount})
        Me.ssStatus.Location = New System.Drawing.Point(0, 29)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(884, 22)
        Me.ssStatus.TabIndex = 2
        '
        'tslblResultCount
        '
        Me.tslblResultCount.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.tslblResultCount.Name = "tslblResultCount"
        Me.tslblResultCount.Size = New System.Drawing.Size(0, 17)
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(797, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmEBTViewServiceSiteRedemptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(884, 542)
        Me.Controls.Add(Me.pnlFormCtrls)
        Me.Controls.Add(Me.pnlGridView)
        Me.Controls.Add(Me.pnlSearchCtrls)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(850, 580)
        Me.Name = "frmEBTViewServiceSiteRedemptions"
        Me.Text = "View Service Site Redemptions"
        CType(Me.dgvRedemptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearchCtrls.ResumeLayout(False)
        Me.gbSrchCriteria.ResumeLayout(False)
        Me.gbStateWicid.ResumeLayout(False)
        Me.gbStateWicid.PerformLayout()
        Me.gbDateRange.ResumeLayout(False)
        Me.gbDateRange.PerformLayout()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbArea.ResumeLayout(False)
        Me.gbArea.PerformLayout()
        Me.pnlGridView.ResumeLayout(False)
        Me.pnlFormCtrls.ResumeLayout(False)
        Me.pnlFormCtrls.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvRedemptions As System.Windows.Forms.DataGridView
    Friend WithEvents pnlSearchCtrls As System.Windows.Forms.Panel
    Friend WithEvents pnlGridView As System.Windows.Forms.Panel
    Friend WithEvents pnlFormCtrls As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents gbSrchCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents gbArea As System.Windows.Forms.GroupBox
    Friend WithEvents radStatewide As System.Windows.Forms.RadioButton
    Friend WithEvents txtStateWicId As System.Windows.Forms.TextBox
    Friend WithEvents radServiceSite As System.Windows.Forms.RadioButton
    Friend WithEvents radAgency As System.Windows.Forms.RadioButton
    Friend WithEvents gbDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents gbStateWicid As System.Windows.Forms.GroupBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents bwSearch As System.ComponentModel.BackgroundWorker
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslblResultCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents uccStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
