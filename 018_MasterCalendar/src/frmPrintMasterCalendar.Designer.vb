Partial Class frmPrintMasterCalendar
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblToSvcSite As System.Windows.Forms.Label
    Friend WithEvents lblCopyScheduleFrom As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents umeNumberOfMonths As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents nudNumberOfMonths As System.Windows.Forms.NumericUpDown
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintMasterCalendar))
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblToSvcSite = New System.Windows.Forms.Label
        Me.lblCopyScheduleFrom = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.umeNumberOfMonths = New WIC.Windows.Common.UltraMaskedEditControl
        Me.nudNumberOfMonths = New System.Windows.Forms.NumericUpDown
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNumberOfMonths, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(156, 84)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(236, 84)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'lblToSvcSite
        '
        Me.lblToSvcSite.Location = New System.Drawing.Point(8, 48)
        Me.lblToSvcSite.Name = "lblToSvcSite"
        Me.lblToSvcSite.Size = New System.Drawing.Size(136, 21)
        Me.lblToSvcSite.TabIndex = 3
        Me.lblToSvcSite.Text = "Number of Months to Print"
        Me.lblToSvcSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyScheduleFrom
        '
        Me.lblCopyScheduleFrom.Location = New System.Drawing.Point(8, 16)
        Me.lblCopyScheduleFrom.Name = "lblCopyScheduleFrom"
        Me.lblCopyScheduleFrom.Size = New System.Drawing.Size(124, 20)
        Me.lblCopyScheduleFrom.TabIndex = 0
        Me.lblCopyScheduleFrom.Text = "Month to Begin Printing"
        Me.lblCopyScheduleFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(140, 16)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(104, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(260, 16)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(52, 20)
        Me.nudYear.TabIndex = 2
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'umeNumberOfMonths
        '
        Me.umeNumberOfMonths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Numeric
        Me.umeNumberOfMonths.InputMask = "99"
        Me.umeNumberOfMonths.Location = New System.Drawing.Point(144, 48)
        Me.umeNumberOfMonths.Name = "umeNumberOfMonths"
        Me.umeNumberOfMonths.PromptChar = " "c
        Me.umeNumberOfMonths.Size = New System.Drawing.Size(36, 20)
        Me.umeNumberOfMonths.TabIndex = 4
        Me.umeNumberOfMonths.Tag = "NumberOfMonths"
        '
        'nudNumberOfMonths
        '
        Me.nudNumberOfMonths.Location = New System.Drawing.Point(180, 48)
        Me.nudNumberOfMonths.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudNumberOfMonths.Name = "nudNumberOfMonths"
        Me.nudNumberOfMonths.Size = New System.Drawing.Size(20, 20)
        Me.nudNumberOfMonths.TabIndex = 0
        Me.nudNumberOfMonths.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmPrintMasterCalendar
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(318, 116)
        Me.Controls.Add(Me.umeNumberOfMonths)
        Me.Controls.Add(Me.nudNumberOfMonths)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblCopyScheduleFrom)
        Me.Controls.Add(Me.lblToSvcSite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Print_Master_Calendar_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintMasterCalendar"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNumberOfMonths, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
