<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMIMETOReportCriteria2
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
        Me.components = New System.ComponentModel.Container
        Dim UltraDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim UltraDateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMIMETOReportCriteria2))
        UltraDateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.uccFrom = New WIC.Windows.Common.CalendarControl
        Me.uccTo = New WIC.Windows.Common.CalendarControl
        Me.lblFrom = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rdoSaveAsExcel = New System.Windows.Forms.RadioButton
        Me.rdoSaveAsPDF = New System.Windows.Forms.RadioButton
        Me.rdoSendToPrinter = New System.Windows.Forms.RadioButton
        Me.rdoDisplayOnScreen = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportDestination.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.Label6)
        Me.grpDateRange.Location = New System.Drawing.Point(12, 12)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(343, 52)
        Me.grpDateRange.TabIndex = 3
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(UltraDateButton1)
        Me.uccFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFrom.Location = New System.Drawing.Point(54, 19)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 23
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(103, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From Date"
        Me.uccFrom.Value = resources.GetObject("uccFrom.Value")
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(UltraDateButton2)
        Me.uccTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccTo.Location = New System.Drawing.Point(210, 19)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 23
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(103, 21)
        Me.uccTo.TabIndex = 3
        Me.uccTo.Tag = "To Date"
        Me.uccTo.Value = resources.GetObject("uccTo.Value")
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(19, 22)
        Me.lblFrom.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(30, 13)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(186, 22)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "To"
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsExcel)
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsPDF)
        Me.grpReportDestination.Controls.Add(Me.rdoSendToPrinter)
        Me.grpReportDestination.Controls.Add(Me.rdoDisplayOnScreen)
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(11, 81)
        Me.grpReportDestination.Margin = New System.Windows.Forms.Padding(2)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Padding = New System.Windows.Forms.Padding(2)
        Me.grpReportDestination.Size = New System.Drawing.Size(343, 61)
        Me.grpReportDestination.TabIndex = 12
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'rdoSaveAsExcel
        '
        Me.rdoSaveAsExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsExcel.Location = New System.Drawing.Point(167, 36)
        Me.rdoSaveAsExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoSaveAsExcel.Name = "rdoSaveAsExcel"
        Me.rdoSaveAsExcel.Size = New System.Drawing.Size(92, 20)
        Me.rdoSaveAsExcel.TabIndex = 3
        Me.rdoSaveAsExcel.Text = "Save to Excel"
        '
        'rdoSaveAsPDF
        '
        Me.rdoSaveAsPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsPDF.Location = New System.Drawing.Point(167, 17)
        Me.rdoSaveAsPDF.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoSaveAsPDF.Name = "rdoSaveAsPDF"
        Me.rdoSaveAsPDF.Size = New System.Drawing.Size(92, 20)
        Me.rdoSaveAsPDF.TabIndex = 2
        Me.rdoSaveAsPDF.Text = "Save as PDF"
        '
        'rdoSendToPrinter
        '
        Me.rdoSendToPrinter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSendToPrinter.Location = New System.Drawing.Point(12, 35)
        Me.rdoSendToPrinter.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoSendToPrinter.Name = "rdoSendToPrinter"
        Me.rdoSendToPrinter.Size = New System.Drawing.Size(90, 20)
        Me.rdoSendToPrinter.TabIndex = 1
        Me.rdoSendToPrinter.Text = "Send to Printer"
        '
        'rdoDisplayOnScreen
        '
        Me.rdoDisplayOnScreen.Checked = True
        Me.rdoDisplayOnScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoDisplayOnScreen.Location = New System.Drawing.Point(12, 17)
        Me.rdoDisplayOnScreen.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoDisplayOnScreen.Name = "rdoDisplayOnScreen"
        Me.rdoDisplayOnScreen.Size = New System.Drawing.Size(117, 20)
        Me.rdoDisplayOnScreen.TabIndex = 0
        Me.rdoDisplayOnScreen.TabStop = True
        Me.rdoDisplayOnScreen.Text = "Display on Screen"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(280, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(174, 160)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 13
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmMIMETOReportCriteria2
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(363, 195)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpReportDestination)
        Me.Controls.Add(Me.grpDateRange)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMIMETOReportCriteria2"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate MIMETO Checkout Summary Report"
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportDestination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents uccFrom As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccTo As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Public WithEvents rdoSaveAsExcel As System.Windows.Forms.RadioButton
    Public WithEvents rdoSaveAsPDF As System.Windows.Forms.RadioButton
    Public WithEvents rdoSendToPrinter As System.Windows.Forms.RadioButton
    Public WithEvents rdoDisplayOnScreen As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
