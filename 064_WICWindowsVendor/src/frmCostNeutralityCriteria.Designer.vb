<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostNeutralityCriteria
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostNeutralityCriteria))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblQuarter = New System.Windows.Forms.Label
        Me.lblCurrentStep = New System.Windows.Forms.Label
        Me.bwCriteriaWorker = New System.ComponentModel.BackgroundWorker
        Me.pbProgress = New System.Windows.Forms.ProgressBar
        Me.cboQuarter = New System.Windows.Forms.ComboBox
        Me.bwQuartersBasisDateWorker = New System.ComponentModel.BackgroundWorker
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblBeginDate = New System.Windows.Forms.Label
        Me.gbSelectDatesByQuarter = New System.Windows.Forms.GroupBox
        Me.gbSelectDates = New System.Windows.Forms.GroupBox
        Me.uccTo = New WIC.Windows.Common.CalendarControl
        Me.uccFrom = New WIC.Windows.Common.CalendarControl
        Me.gbSelectDatesByQuarter.SuspendLayout()
        Me.gbSelectDates.SuspendLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Enabled = False
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(199, 267)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(122, 267)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(16, 57)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(59, 13)
        Me.lblYear.TabIndex = 2
        Me.lblYear.Text = "Fiscal Year"
        '
        'lblQuarter
        '
        Me.lblQuarter.AutoSize = True
        Me.lblQuarter.Location = New System.Drawing.Point(33, 32)
        Me.lblQuarter.Name = "lblQuarter"
        Me.lblQuarter.Size = New System.Drawing.Size(42, 13)
        Me.lblQuarter.TabIndex = 0
        Me.lblQuarter.Text = "Quarter"
        '
        'lblCurrentStep
        '
        Me.lblCurrentStep.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentStep.Location = New System.Drawing.Point(10, 202)
        Me.lblCurrentStep.Name = "lblCurrentStep"
        Me.lblCurrentStep.Size = New System.Drawing.Size(264, 26)
        Me.lblCurrentStep.TabIndex = 4
        Me.lblCurrentStep.Text = "Current step"
        Me.lblCurrentStep.Visible = False
        '
        'bwCriteriaWorker
        '
        Me.bwCriteriaWorker.WorkerReportsProgress = True
        '
        'pbProgress
        '
        Me.pbProgress.Location = New System.Drawing.Point(12, 237)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(262, 12)
        Me.pbProgress.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbProgress.TabIndex = 5
        Me.pbProgress.Visible = False
        '
        'cboQuarter
        '
        Me.cboQuarter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboQuarter.FormattingEnabled = True
        Me.cboQuarter.Location = New System.Drawing.Point(80, 27)
        Me.cboQuarter.Name = "cboQuarter"
        Me.cboQuarter.Size = New System.Drawing.Size(144, 21)
        Me.cboQuarter.TabIndex = 2
        Me.cboQuarter.Tag = "Quarter"
        '
        'bwQuartersBasisDateWorker
        '
        '
        'cboYear
        '
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.Location = New System.Drawing.Point(80, 54)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(100, 21)
        Me.cboYear.TabIndex = 3
        Me.cboYear.Tag = "Fiscal Year"
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(56, 54)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(20, 13)
        Me.lblEndDate.TabIndex = 2
        Me.lblEndDate.Text = "To"
        '
        'lblBeginDate
        '
        Me.lblBeginDate.AutoSize = True
        Me.lblBeginDate.Location = New System.Drawing.Point(47, 27)
        Me.lblBeginDate.Name = "lblBeginDate"
        Me.lblBeginDate.Size = New System.Drawing.Size(30, 13)
        Me.lblBeginDate.TabIndex = 0
        Me.lblBeginDate.Text = "From"
        '
        'gbSelectDatesByQuarter
        '
        Me.gbSelectDatesByQuarter.Controls.Add(Me.cboQuarter)
        Me.gbSelectDatesByQuarter.Controls.Add(Me.lblYear)
        Me.gbSelectDatesByQuarter.Controls.Add(Me.lblQuarter)
        Me.gbSelectDatesByQuarter.Controls.Add(Me.cboYear)
        Me.gbSelectDatesByQuarter.Enabled = False
        Me.gbSelectDatesByQuarter.Location = New System.Drawing.Point(12, 107)
        Me.gbSelectDatesByQuarter.Name = "gbSelectDatesByQuarter"
        Me.gbSelectDatesByQuarter.Size = New System.Drawing.Size(262, 87)
        Me.gbSelectDatesByQuarter.TabIndex = 3
        Me.gbSelectDatesByQuarter.TabStop = False
        Me.gbSelectDatesByQuarter.Text = "Select Dates by Quarter (optional)"
        '
        'gbSelectDates
        '
        Me.gbSelectDates.Controls.Add(Me.uccTo)
        Me.gbSelectDates.Controls.Add(Me.uccFrom)
        Me.gbSelectDates.Controls.Add(Me.lblBeginDate)
        Me.gbSelectDates.Controls.Add(Me.lblEndDate)
        Me.gbSelectDates.Enabled = False
        Me.gbSelectDates.Location = New System.Drawing.Point(12, 2)
        Me.gbSelectDates.Name = "gbSelectDates"
        Me.gbSelectDates.Size = New System.Drawing.Size(262, 88)
        Me.gbSelectDates.TabIndex = 2
        Me.gbSelectDates.TabStop = False
        Me.gbSelectDates.Text = "Date Range"
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton1)
        Me.uccTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccTo.Location = New System.Drawing.Point(80, 52)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 24
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(102, 21)
        Me.uccTo.TabIndex = 3
        Me.uccTo.Tag = "To"
        Me.uccTo.Value = resources.GetObject("uccTo.Value")
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton2)
        Me.uccFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFrom.Location = New System.Drawing.Point(80, 25)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 24
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(102, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From"
        Me.uccFrom.Value = resources.GetObject("uccFrom.Value")
        '
        'frmCostNeutralityCriteria
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(286, 302)
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.gbSelectDates)
        Me.Controls.Add(Me.gbSelectDatesByQuarter)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblCurrentStep)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.Goldenrod
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCostNeutralityCriteria"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Cost Neutrality Spreadsheet"
        Me.gbSelectDatesByQuarter.ResumeLayout(False)
        Me.gbSelectDatesByQuarter.PerformLayout()
        Me.gbSelectDates.ResumeLayout(False)
        Me.gbSelectDates.PerformLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblQuarter As System.Windows.Forms.Label
    Friend WithEvents lblCurrentStep As System.Windows.Forms.Label
    Friend WithEvents bwCriteriaWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents cboQuarter As System.Windows.Forms.ComboBox
    Friend WithEvents bwQuartersBasisDateWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblBeginDate As System.Windows.Forms.Label
    Friend WithEvents gbSelectDatesByQuarter As System.Windows.Forms.GroupBox
    Friend WithEvents gbSelectDates As System.Windows.Forms.GroupBox
    Protected WithEvents uccTo As WIC.Windows.Common.CalendarControl
    Protected WithEvents uccFrom As WIC.Windows.Common.CalendarControl
End Class
