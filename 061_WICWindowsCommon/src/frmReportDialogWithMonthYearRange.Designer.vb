<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithMonthYearRange
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Public WithEvents lblYear As System.Windows.Forms.Label
    Public WithEvents lblMonth As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbBeginingMonth As System.Windows.Forms.GroupBox
    Friend WithEvents gbEndingMonth As System.Windows.Forms.GroupBox
    Public WithEvents cboMonthBegin As System.Windows.Forms.ComboBox
    Public WithEvents nudYearBegin As System.Windows.Forms.NumericUpDown
    Public WithEvents nudYearEnd As System.Windows.Forms.NumericUpDown
    Public WithEvents cboMonthEnd As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReportDialogWithMonthYearRange))
        Me.cboMonthBegin = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.nudYearBegin = New System.Windows.Forms.NumericUpDown
        Me.nudYearEnd = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboMonthEnd = New System.Windows.Forms.ComboBox
        Me.gbBeginingMonth = New System.Windows.Forms.GroupBox
        Me.gbEndingMonth = New System.Windows.Forms.GroupBox
        Me.pnlOKCancel.SuspendLayout()
        CType(Me.nudYearBegin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudYearEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBeginingMonth.SuspendLayout()
        Me.gbEndingMonth.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 11
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 160)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.TabIndex = 8
        '
        'CtlNoticeType
        '
        Me.CtlNoticeType.Name = "CtlNoticeType"
        Me.CtlNoticeType.TabIndex = 9
        Me.CtlNoticeType.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 10
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 240)
        Me.pnlOKCancel.Name = "pnlOKCancel"
        Me.pnlOKCancel.TabIndex = 8
        '
        'cboMonthBegin
        '
        Me.cboMonthBegin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonthBegin.Location = New System.Drawing.Point(56, 24)
        Me.cboMonthBegin.Name = "cboMonthBegin"
        Me.cboMonthBegin.Size = New System.Drawing.Size(121, 21)
        Me.cboMonthBegin.TabIndex = 1
        Me.cboMonthBegin.Tag = "Month"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(232, 24)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 23)
        Me.lblYear.TabIndex = 2
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(8, 24)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(40, 23)
        Me.lblMonth.TabIndex = 0
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYearBegin
        '
        Me.nudYearBegin.Location = New System.Drawing.Point(280, 24)
        Me.nudYearBegin.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYearBegin.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYearBegin.Name = "nudYearBegin"
        Me.nudYearBegin.Size = New System.Drawing.Size(52, 20)
        Me.nudYearBegin.TabIndex = 3
        Me.nudYearBegin.Tag = "Year"
        Me.nudYearBegin.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'nudYearEnd
        '
        Me.nudYearEnd.Location = New System.Drawing.Point(280, 24)
        Me.nudYearEnd.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYearEnd.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYearEnd.Name = "nudYearEnd"
        Me.nudYearEnd.Size = New System.Drawing.Size(52, 20)
        Me.nudYearEnd.TabIndex = 5
        Me.nudYearEnd.Tag = "Year"
        Me.nudYearEnd.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 23)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Month"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(232, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Year"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonthEnd
        '
        Me.cboMonthEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonthEnd.Location = New System.Drawing.Point(56, 24)
        Me.cboMonthEnd.Name = "cboMonthEnd"
        Me.cboMonthEnd.Size = New System.Drawing.Size(121, 21)
        Me.cboMonthEnd.TabIndex = 4
        Me.cboMonthEnd.Tag = "Month"
        '
        'gbBeginingMonth
        '
        Me.gbBeginingMonth.Controls.Add(Me.lblYear)
        Me.gbBeginingMonth.Controls.Add(Me.cboMonthBegin)
        Me.gbBeginingMonth.Controls.Add(Me.nudYearBegin)
        Me.gbBeginingMonth.Controls.Add(Me.lblMonth)
        Me.gbBeginingMonth.Location = New System.Drawing.Point(8, 24)
        Me.gbBeginingMonth.Name = "gbBeginingMonth"
        Me.gbBeginingMonth.Size = New System.Drawing.Size(392, 56)
        Me.gbBeginingMonth.TabIndex = 13
        Me.gbBeginingMonth.TabStop = False
        Me.gbBeginingMonth.Tag = "BeginningMonth"
        Me.gbBeginingMonth.Text = "Beginning Month"
        '
        'gbEndingMonth
        '
        Me.gbEndingMonth.Controls.Add(Me.nudYearEnd)
        Me.gbEndingMonth.Controls.Add(Me.Label1)
        Me.gbEndingMonth.Controls.Add(Me.Label2)
        Me.gbEndingMonth.Controls.Add(Me.cboMonthEnd)
        Me.gbEndingMonth.Location = New System.Drawing.Point(8, 88)
        Me.gbEndingMonth.Name = "gbEndingMonth"
        Me.gbEndingMonth.Size = New System.Drawing.Size(392, 64)
        Me.gbEndingMonth.TabIndex = 14
        Me.gbEndingMonth.TabStop = False
        Me.gbEndingMonth.Tag = "EndingMonth"
        Me.gbEndingMonth.Text = "Ending Month"
        '
        'frmReportDialogWithMonthYearRange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 304)
        Me.Controls.Add(Me.gbEndingMonth)
        Me.Controls.Add(Me.gbBeginingMonth)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportDialogWithMonthYearRange"
        Me.ShowNoticeType = True
        Me.ShowReportDestination = True
        Me.Text = "frmReportDialogWithMonthYear"
        Me.Controls.SetChildIndex(Me.pnlOKCancel, 0)
        Me.Controls.SetChildIndex(Me.CtlReportDestination, 0)
        Me.Controls.SetChildIndex(Me.gbBeginingMonth, 0)
        Me.Controls.SetChildIndex(Me.gbEndingMonth, 0)
        Me.pnlOKCancel.ResumeLayout(False)
        CType(Me.nudYearBegin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudYearEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBeginingMonth.ResumeLayout(False)
        Me.gbEndingMonth.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
