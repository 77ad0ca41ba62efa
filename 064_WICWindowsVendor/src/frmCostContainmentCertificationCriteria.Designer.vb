<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCostContainmentCertificationCriteria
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
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostContainmentCertificationCriteria))
        DateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.bwCriteriaWorker = New System.ComponentModel.BackgroundWorker
        Me.pbProgress = New System.Windows.Forms.ProgressBar
        Me.lblCurrentStep = New System.Windows.Forms.Label
        Me.gbSelectDates = New System.Windows.Forms.GroupBox
        Me.uccTo = New WIC.Windows.Common.CalendarControl
        Me.uccFrom = New WIC.Windows.Common.CalendarControl
        Me.lblBeginDate = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.gbSelectDates.SuspendLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(271, 127)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(190, 127)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'bwCriteriaWorker
        '
        Me.bwCriteriaWorker.WorkerReportsProgress = True
        '
        'pbProgress
        '
        Me.pbProgress.Location = New System.Drawing.Point(12, 105)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(335, 12)
        Me.pbProgress.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbProgress.TabIndex = 40
        Me.pbProgress.Visible = False
        '
        'lblCurrentStep
        '
        Me.lblCurrentStep.AutoSize = True
        Me.lblCurrentStep.Location = New System.Drawing.Point(12, 87)
        Me.lblCurrentStep.Name = "lblCurrentStep"
        Me.lblCurrentStep.Size = New System.Drawing.Size(64, 13)
        Me.lblCurrentStep.TabIndex = 39
        Me.lblCurrentStep.Text = "Current step"
        Me.lblCurrentStep.Visible = False
        '
        'gbSelectDates
        '
        Me.gbSelectDates.Controls.Add(Me.uccTo)
        Me.gbSelectDates.Controls.Add(Me.uccFrom)
        Me.gbSelectDates.Controls.Add(Me.lblBeginDate)
        Me.gbSelectDates.Controls.Add(Me.lblEndDate)
        Me.gbSelectDates.Location = New System.Drawing.Point(12, 12)
        Me.gbSelectDates.Name = "gbSelectDates"
        Me.gbSelectDates.Size = New System.Drawing.Size(335, 53)
        Me.gbSelectDates.TabIndex = 0
        Me.gbSelectDates.TabStop = False
        Me.gbSelectDates.Text = "Date Range"
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton1)
        Me.uccTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccTo.Location = New System.Drawing.Point(208, 23)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 24
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(102, 21)
        Me.uccTo.TabIndex = 3
        Me.uccTo.Tag = "To "
        Me.uccTo.Value = resources.GetObject("uccTo.Value")
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton2)
        Me.uccFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFrom.Location = New System.Drawing.Point(62, 23)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 24
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(102, 21)
        Me.uccFrom.TabIndex = 2
        Me.uccFrom.Tag = "From"
        Me.uccFrom.Value = resources.GetObject("uccFrom.Value")
        '
        'lblBeginDate
        '
        Me.lblBeginDate.AutoSize = True
        Me.lblBeginDate.Location = New System.Drawing.Point(26, 26)
        Me.lblBeginDate.Name = "lblBeginDate"
        Me.lblBeginDate.Size = New System.Drawing.Size(30, 13)
        Me.lblBeginDate.TabIndex = 0
        Me.lblBeginDate.Text = "From"
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(180, 27)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(20, 13)
        Me.lblEndDate.TabIndex = 1
        Me.lblEndDate.Text = "To"
        '
        'frmCostContainmentCertificationCriteria
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(359, 159)
        Me.Controls.Add(Me.pbProgress)
        Me.Controls.Add(Me.gbSelectDates)
        Me.Controls.Add(Me.lblCurrentStep)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.Goldenrod
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCostContainmentCertificationCriteria"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Cost Containment Certification Spreadsheet"
        Me.gbSelectDates.ResumeLayout(False)
        Me.gbSelectDates.PerformLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents bwCriteriaWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCurrentStep As System.Windows.Forms.Label
    Friend WithEvents gbSelectDates As System.Windows.Forms.GroupBox
    Friend WithEvents lblBeginDate As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Protected WithEvents uccTo As WIC.Windows.Common.CalendarControl
    Protected WithEvents uccFrom As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
