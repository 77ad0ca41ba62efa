Partial Class frmReportDialogWithMonthYear
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public WithEvents lblYear As System.Windows.Forms.Label
    Public WithEvents lblMonth As System.Windows.Forms.Label
    Public WithEvents cboMonth As System.Windows.Forms.ComboBox
    Public WithEvents nudYear As NumericUpDown

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportDialogWithMonthYear))
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.nudYear = New System.Windows.Forms.NumericUpDown()
        Me.pnlOKCancel.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 118)
        Me.pnlOKCancel.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.TabIndex = 6
        '
        'btnCancel
        '
        Me.btnCancel.TabIndex = 7
        '
        'CtlNoticeType
        '
        Me.CtlNoticeType.TabIndex = 5
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 38)
        Me.CtlReportDestination.TabIndex = 4
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(80, 16)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(121, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(256, 16)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 23)
        Me.lblYear.TabIndex = 2
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(32, 16)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(40, 23)
        Me.lblMonth.TabIndex = 0
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(296, 17)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(52, 20)
        Me.nudYear.TabIndex = 3
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'frmReportDialogWithMonthYear
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 182)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportDialogWithMonthYear"
        Me.ShowNoticeType = True
        Me.ShowReportDestination = True
        Me.Text = "frmReportDialogWithMonthYear"
        Me.Controls.SetChildIndex(Me.cboMonth, 0)
        Me.Controls.SetChildIndex(Me.lblYear, 0)
        Me.Controls.SetChildIndex(Me.lblMonth, 0)
        Me.Controls.SetChildIndex(Me.pnlOKCancel, 0)
        Me.Controls.SetChildIndex(Me.CtlReportDestination, 0)
        Me.Controls.SetChildIndex(Me.nudYear, 0)
        Me.pnlOKCancel.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
