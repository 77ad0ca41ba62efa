<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithTwoMonthsTwoYears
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

    Public WithEvents grpMonths As System.Windows.Forms.GroupBox
    Public WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents cboFromMonth As System.Windows.Forms.ComboBox
    Public WithEvents nudFromYear As System.Windows.Forms.NumericUpDown
    Public WithEvents lblTo As System.Windows.Forms.Label
    Public WithEvents cboToMonth As System.Windows.Forms.ComboBox
    Public WithEvents nudToYear As System.Windows.Forms.NumericUpDown
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpMonths = New System.Windows.Forms.GroupBox
        Me.lblFrom = New System.Windows.Forms.Label
        Me.cboFromMonth = New System.Windows.Forms.ComboBox
        Me.nudFromYear = New System.Windows.Forms.NumericUpDown
        Me.lblTo = New System.Windows.Forms.Label
        Me.cboToMonth = New System.Windows.Forms.ComboBox
        Me.nudToYear = New System.Windows.Forms.NumericUpDown
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpMonths.SuspendLayout()
        CType(Me.nudFromYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudToYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpMonths
        '
        Me.grpMonths.Controls.Add(Me.lblFrom)
        Me.grpMonths.Controls.Add(Me.cboFromMonth)
        Me.grpMonths.Controls.Add(Me.nudFromYear)
        Me.grpMonths.Controls.Add(Me.lblTo)
        Me.grpMonths.Controls.Add(Me.cboToMonth)
        Me.grpMonths.Controls.Add(Me.nudToYear)
        Me.grpMonths.Location = New System.Drawing.Point(8, 8)
        Me.grpMonths.Name = "grpMonths"
        Me.grpMonths.Size = New System.Drawing.Size(392, 80)
        Me.grpMonths.TabIndex = 0
        Me.grpMonths.TabStop = False
        Me.grpMonths.Text = "Months"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(8, 20)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(48, 21)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFromMonth
        '
        Me.cboFromMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromMonth.Location = New System.Drawing.Point(64, 20)
        Me.cboFromMonth.Name = "cboFromMonth"
        Me.cboFromMonth.Size = New System.Drawing.Size(120, 21)
        Me.cboFromMonth.TabIndex = 1
        Me.cboFromMonth.Tag = "From"
        '
        'nudFromYear
        '
        Me.nudFromYear.Location = New System.Drawing.Point(192, 20)
        Me.nudFromYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudFromYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudFromYear.Name = "nudFromYear"
        Me.nudFromYear.Size = New System.Drawing.Size(64, 20)
        Me.nudFromYear.TabIndex = 2
        Me.nudFromYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(8, 48)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(48, 21)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboToMonth
        '
        Me.cboToMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToMonth.Location = New System.Drawing.Point(64, 48)
        Me.cboToMonth.Name = "cboToMonth"
        Me.cboToMonth.Size = New System.Drawing.Size(120, 21)
        Me.cboToMonth.TabIndex = 4
        Me.cboToMonth.Tag = "To"
        '
        'nudToYear
        '
        Me.nudToYear.Location = New System.Drawing.Point(192, 48)
        Me.nudToYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudToYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudToYear.Name = "nudToYear"
        Me.nudToYear.Size = New System.Drawing.Size(64, 20)
        Me.nudToYear.TabIndex = 5
        Me.nudToYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(8, 96)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.Size = New System.Drawing.Size(392, 72)
        Me.CtlReportDestination.TabIndex = 1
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
        Me.btnCancel.Location = New System.Drawing.Point(325, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmReportDialogWithTwoMonthsTwoYears
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 208)
        Me.Controls.Add(Me.grpMonths)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithTwoMonthsTwoYears"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpMonths.ResumeLayout(False)
        CType(Me.nudFromYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudToYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
