Partial Class frmCivilMoneyPenalties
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

    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label

    Friend WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Friend WithEvents rdoSendToPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDisplayOnScreen As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSaveAsPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSaveAsExcel As System.Windows.Forms.RadioButton

    ' Access the help provider object
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    Friend WithEvents sfdSavePWPCFileDialog As System.Windows.Forms.SaveFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rdoDisplayOnScreen = New System.Windows.Forms.RadioButton
        Me.rdoSendToPrinter = New System.Windows.Forms.RadioButton
        Me.rdoSaveAsPDF = New System.Windows.Forms.RadioButton
        Me.rdoSaveAsExcel = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportDestination.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.Location = New System.Drawing.Point(8, 8)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(529, 56)
        Me.grpDateRange.TabIndex = 0
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(283, 24)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(32, 16)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = "To"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(57, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(40, 16)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = "From"
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton1)
        Me.uccFrom.Location = New System.Drawing.Point(113, 19)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 23
        Me.uccFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccFrom.TabIndex = 2
        Me.uccFrom.Tag = "From Date"
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton2)
        Me.uccTo.Location = New System.Drawing.Point(323, 19)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 23
        Me.uccTo.Size = New System.Drawing.Size(88, 21)
        Me.uccTo.TabIndex = 4
        Me.uccTo.Tag = "To Date"
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.rdoDisplayOnScreen)
        Me.grpReportDestination.Controls.Add(Me.rdoSendToPrinter)
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsPDF)
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsExcel)
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(8, 67)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(529, 67)
        Me.grpReportDestination.TabIndex = 5
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'rdoDisplayOnScreen
        '
        Me.rdoDisplayOnScreen.Checked = True
        Me.rdoDisplayOnScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoDisplayOnScreen.Location = New System.Drawing.Point(32, 24)
        Me.rdoDisplayOnScreen.Name = "rdoDisplayOnScreen"
        Me.rdoDisplayOnScreen.Size = New System.Drawing.Size(120, 24)
        Me.rdoDisplayOnScreen.TabIndex = 6
        Me.rdoDisplayOnScreen.TabStop = True
        Me.rdoDisplayOnScreen.Text = "Display on Screen"
        '
        'rdoSendToPrinter
        '
        Me.rdoSendToPrinter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSendToPrinter.Location = New System.Drawing.Point(167, 24)
        Me.rdoSendToPrinter.Name = "rdoSendToPrinter"
        Me.rdoSendToPrinter.Size = New System.Drawing.Size(120, 24)
        Me.rdoSendToPrinter.TabIndex = 7
        Me.rdoSendToPrinter.Text = "Send to Printer"
        '
        'rdoSaveAsPDF
        '
        Me.rdoSaveAsPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsPDF.Location = New System.Drawing.Point(288, 24)
        Me.rdoSaveAsPDF.Name = "rdoSaveAsPDF"
        Me.rdoSaveAsPDF.Size = New System.Drawing.Size(96, 24)
        Me.rdoSaveAsPDF.TabIndex = 8
        Me.rdoSaveAsPDF.Text = "Save as PDF"
        '
        'rdoSaveAsExcel
        '
        Me.rdoSaveAsExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsExcel.Location = New System.Drawing.Point(400, 24)
        Me.rdoSaveAsExcel.Name = "rdoSaveAsExcel"
        Me.rdoSaveAsExcel.Size = New System.Drawing.Size(107, 24)
        Me.rdoSaveAsExcel.TabIndex = 9
        Me.rdoSaveAsExcel.Text = "Save to Excel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(369, 153)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(457, 153)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'frmCivilMoneyPenalties
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(547, 202)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpReportDestination)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCivilMoneyPenalties"
        Me.Text = "frmCivilMoneyPenalties"
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportDestination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
