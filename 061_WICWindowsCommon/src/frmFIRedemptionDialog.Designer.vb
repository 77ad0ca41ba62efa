Partial Class frmFIRedemptionDialog
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents cboPriority As System.Windows.Forms.ComboBox
    Friend WithEvents lblWICStatus As System.Windows.Forms.Label
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents nupYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFIRedemptionDialog))
        Me.lblPriority = New System.Windows.Forms.Label
        Me.cboPriority = New System.Windows.Forms.ComboBox
        Me.lblWICStatus = New System.Windows.Forms.Label
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.lblClinic = New System.Windows.Forms.Label
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.nupYear = New System.Windows.Forms.NumericUpDown
        Me.lblYear = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.pnlOKCancel.SuspendLayout()
        CType(Me.nupYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 208)
        Me.pnlOKCancel.Name = "pnlOKCancel"
        Me.pnlOKCancel.Size = New System.Drawing.Size(406, 64)
        Me.pnlOKCancel.TabIndex = 14
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        '
        'CtlNoticeType
        '
        Me.CtlNoticeType.Name = "CtlNoticeType"
        Me.CtlNoticeType.TabIndex = 15
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 128)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.Size = New System.Drawing.Size(406, 80)
        Me.CtlReportDestination.TabIndex = 12
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(291, 71)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(40, 16)
        Me.lblPriority.TabIndex = 6
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPriority
        '
        Me.cboPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriority.Enabled = False
        Me.cboPriority.ItemHeight = 14
        Me.cboPriority.Location = New System.Drawing.Point(334, 68)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(60, 21)
        Me.cboPriority.TabIndex = 7
        Me.cboPriority.Tag = "Priority"
        '
        'lblWICStatus
        '
        Me.lblWICStatus.Location = New System.Drawing.Point(0, 72)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(72, 16)
        Me.lblWICStatus.TabIndex = 4
        Me.lblWICStatus.Text = "WIC Status"
        Me.lblWICStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.ItemHeight = 14
        Me.cboWICStatus.Location = New System.Drawing.Point(78, 72)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(128, 21)
        Me.cboWICStatus.TabIndex = 5
        Me.cboWICStatus.Tag = "WicStatus"
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(0, 44)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(72, 16)
        Me.lblClinic.TabIndex = 2
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Enabled = False
        Me.cboClinic.ItemHeight = 14
        Me.cboClinic.Location = New System.Drawing.Point(78, 44)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(316, 21)
        Me.cboClinic.TabIndex = 3
        Me.cboClinic.Tag = "Clinic"
        '
        'lblAgency
        '
        Me.lblAgency.AutoSize = True
        Me.lblAgency.Location = New System.Drawing.Point(32, 14)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(42, 16)
        Me.lblAgency.TabIndex = 0
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(78, 14)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(316, 21)
        Me.cboAgency.TabIndex = 1
        Me.cboAgency.Tag = "Agency"
        '
        'nupYear
        '
        Me.nupYear.Location = New System.Drawing.Point(334, 100)
        Me.nupYear.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.nupYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nupYear.Name = "nupYear"
        Me.nupYear.Size = New System.Drawing.Size(60, 20)
        Me.nupYear.TabIndex = 11
        Me.nupYear.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        Me.nupYear.Tag = "Year"
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(295, 100)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(32, 16)
        Me.lblYear.TabIndex = 10
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.DisplayMember = "0"
        Me.cboMonth.Items.AddRange(New Object() {"March", "April", "May", "June", "July", "August", "September"})
        Me.cboMonth.Location = New System.Drawing.Point(78, 99)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(128, 21)
        Me.cboMonth.TabIndex = 9
        Me.cboMonth.Tag = "Month"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(0, 99)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(72, 16)
        Me.lblMonth.TabIndex = 8
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmFIRedemptionDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(406, 272)
        Me.Controls.Add(Me.nupYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lblWICStatus)
        Me.Controls.Add(Me.cboWICStatus)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.lblPriority)
        Me.Controls.Add(Me.cboPriority)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFIRedemptionDialog"
        Me.ShowNoticeType = True
        Me.ShowReportDestination = True
        Me.Text = ""
        Me.Controls.SetChildIndex(Me.cboPriority, 0)
        Me.Controls.SetChildIndex(Me.lblPriority, 0)
        Me.Controls.SetChildIndex(Me.cboAgency, 0)
        Me.Controls.SetChildIndex(Me.lblAgency, 0)
        Me.Controls.SetChildIndex(Me.cboClinic, 0)
        Me.Controls.SetChildIndex(Me.lblClinic, 0)
        Me.Controls.SetChildIndex(Me.cboWICStatus, 0)
        Me.Controls.SetChildIndex(Me.lblWICStatus, 0)
        Me.Controls.SetChildIndex(Me.lblMonth, 0)
        Me.Controls.SetChildIndex(Me.cboMonth, 0)
        Me.Controls.SetChildIndex(Me.lblYear, 0)
        Me.Controls.SetChildIndex(Me.nupYear, 0)
        Me.Controls.SetChildIndex(Me.pnlOKCancel, 0)
        Me.Controls.SetChildIndex(Me.CtlReportDestination, 0)
        Me.pnlOKCancel.ResumeLayout(False)
        CType(Me.nupYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
