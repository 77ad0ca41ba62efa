<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogDayorMonthYear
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents grpPeriod As System.Windows.Forms.GroupBox
    Public WithEvents rbDate As System.Windows.Forms.RadioButton
    Public WithEvents dtpDay As System.Windows.Forms.DateTimePicker
    Public WithEvents rbMonth As System.Windows.Forms.RadioButton
    Public WithEvents cboMonth As System.Windows.Forms.ComboBox
    Public WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Public WithEvents CtlReportDestination1 As WIC.Windows.Common.ctlReportDestination
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpPeriod = New System.Windows.Forms.GroupBox
        Me.rbDate = New System.Windows.Forms.RadioButton
        Me.dtpDay = New System.Windows.Forms.DateTimePicker
        Me.rbMonth = New System.Windows.Forms.RadioButton
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestination
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpPeriod.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpPeriod
        '
        Me.grpPeriod.Controls.Add(Me.rbDate)
        Me.grpPeriod.Controls.Add(Me.dtpDay)
        Me.grpPeriod.Controls.Add(Me.rbMonth)
        Me.grpPeriod.Controls.Add(Me.cboMonth)
        Me.grpPeriod.Controls.Add(Me.nudYear)
        Me.grpPeriod.Location = New System.Drawing.Point(8, 8)
        Me.grpPeriod.Name = "grpPeriod"
        Me.grpPeriod.Size = New System.Drawing.Size(392, 80)
        Me.grpPeriod.TabIndex = 0
        Me.grpPeriod.TabStop = False
        Me.grpPeriod.Text = "Period"
        '
        'rbDate
        '
        Me.rbDate.Location = New System.Drawing.Point(8, 20)
        Me.rbDate.Name = "rbDate"
        Me.rbDate.Size = New System.Drawing.Size(72, 21)
        Me.rbDate.TabIndex = 0
        Me.rbDate.Text = "Day"
        '
        'dtpDay
        '
        Me.dtpDay.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDay.Location = New System.Drawing.Point(88, 20)
        Me.dtpDay.Name = "dtpDay"
        Me.dtpDay.Size = New System.Drawing.Size(100, 20)
        Me.dtpDay.TabIndex = 1
        '
        'rbMonth
        '
        Me.rbMonth.Location = New System.Drawing.Point(8, 48)
        Me.rbMonth.Name = "rbMonth"
        Me.rbMonth.Size = New System.Drawing.Size(72, 21)
        Me.rbMonth.TabIndex = 2
        Me.rbMonth.Text = "Month"
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(88, 48)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(120, 21)
        Me.cboMonth.TabIndex = 3
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(216, 48)
        Me.nudYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(64, 20)
        Me.nudYear.TabIndex = 4
        Me.nudYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Location = New System.Drawing.Point(8, 96)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.Size = New System.Drawing.Size(392, 72)
        Me.CtlReportDestination1.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(244, 176)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(325, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmReportDialogDayorMonthYear
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 208)
        Me.Controls.Add(Me.grpPeriod)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogDayorMonthYear"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpPeriod.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
