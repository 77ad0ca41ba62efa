Partial Class frmChecksApprovedAdjustedPayAmount
    Inherits frmDialogBase

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Friend WithEvents grpApprovedChecks As WIC.Windows.Common.GroupBox
    Protected WithEvents uccDateReceived As WIC.Windows.Common.CalendarControl
    Protected WithEvents uccPrintedFDTU As WIC.Windows.Common.CalendarControl
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ugChecksApproved As Infragistics.Win.UltraWinGrid.UltraGrid
    Private WithEvents dgChecksApproved As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChecksApprovedAdjustedPayAmount))
        DateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpApprovedChecks = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgChecksApproved = New WIC.Windows.Common.DataGrid
        Me.ugChecksApproved = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblDateReceived = New System.Windows.Forms.Label
        Me.uccDateReceived = New WIC.Windows.Common.CalendarControl
        Me.uccPrintedFDTU = New WIC.Windows.Common.CalendarControl
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpApprovedChecks.SuspendLayout()
        CType(Me.dgChecksApproved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugChecksApproved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccPrintedFDTU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpApprovedChecks
        '
        Me.grpApprovedChecks.Controls.Add(Me.dgChecksApproved)
        Me.grpApprovedChecks.Controls.Add(Me.ugChecksApproved)
        Me.grpApprovedChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpApprovedChecks.Location = New System.Drawing.Point(8, 40)
        Me.grpApprovedChecks.Name = "grpApprovedChecks"
        Me.grpApprovedChecks.Size = New System.Drawing.Size(508, 140)
        Me.grpApprovedChecks.TabIndex = 2
        Me.grpApprovedChecks.TabStop = False
        Me.grpApprovedChecks.Text = "Approved Benefits Adjusted Pay Amount"
        '
        'dgChecksApproved
        '
        Me.dgChecksApproved.AllowNavigation = False
        Me.dgChecksApproved.AllowSorting = False
        Me.dgChecksApproved.BackgroundColor = System.Drawing.Color.White
        Me.dgChecksApproved.CaptionVisible = False
        Me.dgChecksApproved.CausesValidation = False
        Me.dgChecksApproved.ColumnHeadersVisible = False
        Me.dgChecksApproved.DataMember = ""
        Me.dgChecksApproved.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgChecksApproved.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgChecksApproved.Location = New System.Drawing.Point(12, 32)
        Me.dgChecksApproved.Mode = Common.SelectionMode.ReadOnly
        Me.dgChecksApproved.Name = "dgChecksApproved"
        Me.dgChecksApproved.ReadOnly = True
        Me.dgChecksApproved.Size = New System.Drawing.Size(228, 80)
        Me.dgChecksApproved.TabIndex = 0
        Me.dgChecksApproved.TabStop = False
        Me.dgChecksApproved.Visible = False
        '
        'ugChecksApproved
        '
        Me.ugChecksApproved.Cursor = System.Windows.Forms.Cursors.Default
        Me.ugChecksApproved.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.ugChecksApproved.Location = New System.Drawing.Point(8, 16)
        Me.ugChecksApproved.Name = "ugChecksApproved"
        Me.ugChecksApproved.Size = New System.Drawing.Size(492, 120)
        Me.ugChecksApproved.TabIndex = 1
        Me.ugChecksApproved.Tag = "ApprovedChecks"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(443, 188)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(363, 188)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'lblDateReceived
        '
        Me.lblDateReceived.Location = New System.Drawing.Point(8, 12)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(80, 23)
        Me.lblDateReceived.TabIndex = 0
        Me.lblDateReceived.Text = "Date Received"
        Me.lblDateReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccDateReceived
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccDateReceived.Appearance = Appearance1
        Me.uccDateReceived.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateReceived.DateButtons.Add(DateButton1)
        Me.uccDateReceived.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccDateReceived.Location = New System.Drawing.Point(92, 12)
        Me.uccDateReceived.MonthScrollChange = 1
        Me.uccDateReceived.Name = "uccDateReceived"
        Me.uccDateReceived.NonAutoSizeHeight = 24
        Me.uccDateReceived.NullDateLabel = ""
        Me.uccDateReceived.Size = New System.Drawing.Size(88, 21)
        Me.uccDateReceived.TabIndex = 1
        Me.uccDateReceived.Tag = "DateReceived"
        Me.uccDateReceived.Value = resources.GetObject("uccDateReceived.Value")
        Me.uccDateReceived.YearScrollChange = 1
        '
        'uccPrintedFDTU
        '
        Me.uccPrintedFDTU.BackColor = System.Drawing.SystemColors.Window
        Me.uccPrintedFDTU.DateButtons.Add(DateButton2)
        Me.uccPrintedFDTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccPrintedFDTU.Location = New System.Drawing.Point(0, 0)
        Me.uccPrintedFDTU.MonthScrollChange = 1
        Me.uccPrintedFDTU.Name = "uccPrintedFDTU"
        Me.uccPrintedFDTU.NonAutoSizeHeight = 24
        Me.uccPrintedFDTU.NullDateLabel = ""
        Me.uccPrintedFDTU.Size = New System.Drawing.Size(88, 21)
        Me.uccPrintedFDTU.TabIndex = 1
        Me.uccPrintedFDTU.Tag = "PrintedFDTU"
        Me.uccPrintedFDTU.Value = Nothing
        Me.uccPrintedFDTU.YearScrollChange = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(443, 188)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(363, 188)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.Visible = False
        '
        'frmChecksApprovedAdjustedPayAmount
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(522, 216)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.uccDateReceived)
        Me.Controls.Add(Me.grpApprovedChecks)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDateReceived)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Approved_Checks_Adjusted_Pay_Amount_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChecksApprovedAdjustedPayAmount"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Approved Benefits Adjusted Pay Amount"
        Me.grpApprovedChecks.ResumeLayout(False)
        CType(Me.dgChecksApproved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugChecksApproved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccPrintedFDTU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
