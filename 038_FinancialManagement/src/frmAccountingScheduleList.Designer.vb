Partial Class frmAccountingScheduleList
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpAccountingScheduleList As System.Windows.Forms.GroupBox
    Friend WithEvents dgAccountingPeriods As WIC.Windows.Common.DataGrid
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grpAccountingScheduleList = New System.Windows.Forms.GroupBox
        Me.dgAccountingPeriods = New WIC.Windows.Common.DataGrid
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAccountingScheduleList.SuspendLayout()
        CType(Me.dgAccountingPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAccountingScheduleList
        '
        Me.grpAccountingScheduleList.Controls.Add(Me.btnEdit)
        Me.grpAccountingScheduleList.Controls.Add(Me.btnDetails)
        Me.grpAccountingScheduleList.Controls.Add(Me.dgAccountingPeriods)
        Me.grpAccountingScheduleList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAccountingScheduleList.Location = New System.Drawing.Point(8, 12)
        Me.grpAccountingScheduleList.Name = "grpAccountingScheduleList"
        Me.grpAccountingScheduleList.Size = New System.Drawing.Size(656, 400)
        Me.grpAccountingScheduleList.TabIndex = 0
        Me.grpAccountingScheduleList.TabStop = False
        Me.grpAccountingScheduleList.Text = "Accounting Periods"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(480, 368)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnDetails
        '
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(568, 368)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 3
        Me.btnDetails.Text = "De&tails"
        '
        'dgAccountingPeriods
        '
        Me.dgAccountingPeriods.AllowNavigation = False
        Me.dgAccountingPeriods.AllowSorting = False
        Me.dgAccountingPeriods.BackgroundColor = System.Drawing.Color.White
        Me.dgAccountingPeriods.CaptionVisible = False
        Me.dgAccountingPeriods.DataMember = ""
        Me.dgAccountingPeriods.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAccountingPeriods.Location = New System.Drawing.Point(8, 16)
        Me.dgAccountingPeriods.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgAccountingPeriods.Name = "dgAccountingPeriods"
        Me.dgAccountingPeriods.ReadOnly = True
        Me.dgAccountingPeriods.RowHeadersVisible = False
        Me.dgAccountingPeriods.Size = New System.Drawing.Size(640, 344)
        Me.dgAccountingPeriods.TabIndex = 1
        Me.dgAccountingPeriods.Tag = "AccountingScheduleList"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(589, 428)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmAccountingScheduleList
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(670, 457)
        Me.Controls.Add(Me.grpAccountingScheduleList)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Accounting_Schedule_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccountingScheduleList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accounting Schedule List"
        Me.grpAccountingScheduleList.ResumeLayout(False)
        CType(Me.dgAccountingPeriods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
