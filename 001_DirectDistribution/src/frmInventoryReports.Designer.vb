<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryReports
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents uccStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cboSelectedCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestination
        Me.uccStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.cboSelectedCode = New System.Windows.Forms.ComboBox
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(360, 214)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(264, 214)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 23
        Me.btnOK.Text = "&OK"
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlReportDestination1.Location = New System.Drawing.Point(47, 120)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.OutputDestination = WIC.Reporting.OutputDestination.MultipleFileFormats
        Me.CtlReportDestination1.Size = New System.Drawing.Size(364, 64)
        Me.CtlReportDestination1.TabIndex = 25
        '
        'uccStartDate
        '
        Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccStartDate.DateButtons.Add(DateButton1)
        Me.uccStartDate.Location = New System.Drawing.Point(120, 72)
        Me.uccStartDate.Name = "uccStartDate"
        Me.uccStartDate.NonAutoSizeHeight = 23
        Me.uccStartDate.Size = New System.Drawing.Size(88, 21)
        Me.uccStartDate.TabIndex = 26
        Me.uccStartDate.Tag = "StartDate"
        '
        'uccEndDate
        '
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(DateButton2)
        Me.uccEndDate.Location = New System.Drawing.Point(312, 72)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 23
        Me.uccEndDate.Size = New System.Drawing.Size(88, 21)
        Me.uccEndDate.TabIndex = 27
        Me.uccEndDate.Tag = "EndDate"
        '
        'cboSelectedCode
        '
        Me.cboSelectedCode.Location = New System.Drawing.Point(128, 16)
        Me.cboSelectedCode.Name = "cboSelectedCode"
        Me.cboSelectedCode.Size = New System.Drawing.Size(208, 21)
        Me.cboSelectedCode.TabIndex = 28
        Me.cboSelectedCode.Text = "ComboBox1"
        '
        'lblStartDate
        '
        Me.lblStartDate.Location = New System.Drawing.Point(24, 72)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(80, 24)
        Me.lblStartDate.TabIndex = 30
        Me.lblStartDate.Text = "Start Date"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(216, 72)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(80, 24)
        Me.lblEndDate.TabIndex = 31
        Me.lblEndDate.Text = "End Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "UPC / PLU Code"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(352, 16)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(72, 24)
        Me.btnSearch.TabIndex = 33
        Me.btnSearch.Text = "&Search..."
        '
        'frmInventoryReports
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(458, 255)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.cboSelectedCode)
        Me.Controls.Add(Me.uccEndDate)
        Me.Controls.Add(Me.uccStartDate)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInventoryReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmInventoryReports"
        CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
