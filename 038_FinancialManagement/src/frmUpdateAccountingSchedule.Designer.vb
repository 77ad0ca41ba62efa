Partial Public Class frmUpdateAccountingSchedule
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblOpenForAdjustment As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblPeriodName As System.Windows.Forms.Label
    Friend WithEvents lblPeriodValue As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPeriodNameValue As System.Windows.Forms.Label
    Friend WithEvents lblSTartDateValue As System.Windows.Forms.Label
    Friend WithEvents lblEndDateValue As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents grpAccountingScheduleList As System.Windows.Forms.GroupBox
    Friend WithEvents chkOpenForAdjustment As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdateAccountingSchedule))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpAccountingScheduleList = New System.Windows.Forms.GroupBox()
        Me.chkOpenForAdjustment = New System.Windows.Forms.CheckBox()
        Me.lblEndDateValue = New System.Windows.Forms.Label()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.lblSTartDateValue = New System.Windows.Forms.Label()
        Me.lblPeriodNameValue = New System.Windows.Forms.Label()
        Me.lblOpenForAdjustment = New System.Windows.Forms.Label()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.lblPeriodName = New System.Windows.Forms.Label()
        Me.lblPeriodValue = New System.Windows.Forms.Label()
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpAccountingScheduleList.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(274, 104)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'grpAccountingScheduleList
        '
        Me.grpAccountingScheduleList.Controls.Add(Me.chkOpenForAdjustment)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblEndDateValue)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblEndDate)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblSTartDateValue)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblPeriodNameValue)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblOpenForAdjustment)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblStartDate)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblPeriodName)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblPeriodValue)
        Me.grpAccountingScheduleList.Controls.Add(Me.lblPeriod)
        Me.grpAccountingScheduleList.Location = New System.Drawing.Point(8, 12)
        Me.grpAccountingScheduleList.Name = "grpAccountingScheduleList"
        Me.grpAccountingScheduleList.Size = New System.Drawing.Size(424, 76)
        Me.grpAccountingScheduleList.TabIndex = 3
        Me.grpAccountingScheduleList.TabStop = False
        '
        'chkOpenForAdjustment
        '
        Me.chkOpenForAdjustment.Checked = True
        Me.chkOpenForAdjustment.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpenForAdjustment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOpenForAdjustment.Location = New System.Drawing.Point(343, 45)
        Me.chkOpenForAdjustment.Name = "chkOpenForAdjustment"
        Me.chkOpenForAdjustment.Size = New System.Drawing.Size(18, 16)
        Me.chkOpenForAdjustment.TabIndex = 9
        Me.chkOpenForAdjustment.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEndDateValue
        '
        Me.lblEndDateValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEndDateValue.Location = New System.Drawing.Point(227, 45)
        Me.lblEndDateValue.Name = "lblEndDateValue"
        Me.lblEndDateValue.Size = New System.Drawing.Size(67, 16)
        Me.lblEndDateValue.TabIndex = 8
        Me.lblEndDateValue.Text = "10/10/2001"
        Me.lblEndDateValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEndDate
        '
        Me.lblEndDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEndDate.Location = New System.Drawing.Point(227, 24)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(67, 16)
        Me.lblEndDate.TabIndex = 7
        Me.lblEndDate.Text = "End Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSTartDateValue
        '
        Me.lblSTartDateValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSTartDateValue.Location = New System.Drawing.Point(153, 45)
        Me.lblSTartDateValue.Name = "lblSTartDateValue"
        Me.lblSTartDateValue.Size = New System.Drawing.Size(67, 16)
        Me.lblSTartDateValue.TabIndex = 6
        Me.lblSTartDateValue.Text = "10/10/2001"
        Me.lblSTartDateValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPeriodNameValue
        '
        Me.lblPeriodNameValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPeriodNameValue.Location = New System.Drawing.Point(76, 45)
        Me.lblPeriodNameValue.Name = "lblPeriodNameValue"
        Me.lblPeriodNameValue.Size = New System.Drawing.Size(60, 16)
        Me.lblPeriodNameValue.TabIndex = 5
        Me.lblPeriodNameValue.Text = "September"
        Me.lblPeriodNameValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOpenForAdjustment
        '
        Me.lblOpenForAdjustment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblOpenForAdjustment.Location = New System.Drawing.Point(298, 24)
        Me.lblOpenForAdjustment.Name = "lblOpenForAdjustment"
        Me.lblOpenForAdjustment.Size = New System.Drawing.Size(108, 16)
        Me.lblOpenForAdjustment.TabIndex = 4
        Me.lblOpenForAdjustment.Text = "Open for Adjustment"
        Me.lblOpenForAdjustment.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStartDate
        '
        Me.lblStartDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStartDate.Location = New System.Drawing.Point(153, 24)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(67, 16)
        Me.lblStartDate.TabIndex = 3
        Me.lblStartDate.Text = "Start Date"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPeriodName
        '
        Me.lblPeriodName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPeriodName.Location = New System.Drawing.Point(76, 24)
        Me.lblPeriodName.Name = "lblPeriodName"
        Me.lblPeriodName.Size = New System.Drawing.Size(60, 16)
        Me.lblPeriodName.TabIndex = 2
        Me.lblPeriodName.Text = "Name"
        Me.lblPeriodName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPeriodValue
        '
        Me.lblPeriodValue.AutoSize = True
        Me.lblPeriodValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPeriodValue.Location = New System.Drawing.Point(21, 45)
        Me.lblPeriodValue.Name = "lblPeriodValue"
        Me.lblPeriodValue.Size = New System.Drawing.Size(17, 16)
        Me.lblPeriodValue.TabIndex = 1
        Me.lblPeriodValue.Text = "12"
        Me.lblPeriodValue.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPeriod
        '
        Me.lblPeriod.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPeriod.Location = New System.Drawing.Point(11, 24)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(37, 16)
        Me.lblPeriod.TabIndex = 0
        Me.lblPeriod.Text = "Period"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(355, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmUpdateAccountingSchedule
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 136)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpAccountingScheduleList)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Accounting_Schedule_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateAccountingSchedule"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Accounting Schedule"
        Me.grpAccountingScheduleList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
