Partial Class frmReportDialogWithCategoryAgency
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents grpAgency As System.Windows.Forms.GroupBox
    Friend WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoState As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAgency As System.Windows.Forms.RadioButton
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents GroupBox1 As WIC.Windows.Common.GroupBox
    Friend WithEvents rdoChildren As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInfants As System.Windows.Forms.RadioButton
    Friend WithEvents rdoWomen As System.Windows.Forms.RadioButton
    Friend WithEvents grpCategory As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.nudYear = New System.Windows.Forms.NumericUpDown()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.grpAgency = New System.Windows.Forms.GroupBox()
        Me.grpReportBy = New System.Windows.Forms.GroupBox()
        Me.rdoAll = New System.Windows.Forms.RadioButton()
        Me.rdoState = New System.Windows.Forms.RadioButton()
        Me.rdoAgency = New System.Windows.Forms.RadioButton()
        Me.cboAgency = New System.Windows.Forms.ComboBox()
        Me.lblAgency = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination()
        Me.grpCategory = New System.Windows.Forms.GroupBox()
        Me.rdoChildren = New System.Windows.Forms.RadioButton()
        Me.rdoInfants = New System.Windows.Forms.RadioButton()
        Me.rdoWomen = New System.Windows.Forms.RadioButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAgency.SuspendLayout()
        Me.grpReportBy.SuspendLayout()
        Me.grpCategory.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(48, 16)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(112, 21)
        Me.cboMonth.TabIndex = 0
        Me.cboMonth.Tag = "Month"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(344, 16)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(52, 20)
        Me.nudYear.TabIndex = 1
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'lblYear
        '
        Me.lblYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblYear.Location = New System.Drawing.Point(296, 16)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(40, 16)
        Me.lblYear.TabIndex = 9
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMonth
        '
        Me.lblMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMonth.Location = New System.Drawing.Point(8, 16)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(32, 16)
        Me.lblMonth.TabIndex = 8
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAgency
        '
        Me.grpAgency.Controls.Add(Me.grpReportBy)
        Me.grpAgency.Controls.Add(Me.cboAgency)
        Me.grpAgency.Controls.Add(Me.lblAgency)
        Me.grpAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAgency.Location = New System.Drawing.Point(8, 40)
        Me.grpAgency.Name = "grpAgency"
        Me.grpAgency.Size = New System.Drawing.Size(392, 128)
        Me.grpAgency.TabIndex = 2
        Me.grpAgency.TabStop = False
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.rdoAll)
        Me.grpReportBy.Controls.Add(Me.rdoState)
        Me.grpReportBy.Controls.Add(Me.rdoAgency)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(16, 16)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(368, 56)
        Me.grpReportBy.TabIndex = 0
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = " Report By        "
        '
        'rdoAll
        '
        Me.rdoAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rdoAll.Location = New System.Drawing.Point(304, 24)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(48, 24)
        Me.rdoAll.TabIndex = 2
        Me.rdoAll.Tag = "ReportByAll"
        Me.rdoAll.Text = "All"
        '
        'rdoState
        '
        Me.rdoState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoState.Location = New System.Drawing.Point(168, 24)
        Me.rdoState.Name = "rdoState"
        Me.rdoState.Size = New System.Drawing.Size(48, 24)
        Me.rdoState.TabIndex = 1
        Me.rdoState.Tag = "ReportByState"
        Me.rdoState.Text = "State"
        '
        'rdoAgency
        '
        Me.rdoAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAgency.Location = New System.Drawing.Point(24, 24)
        Me.rdoAgency.Name = "rdoAgency"
        Me.rdoAgency.Size = New System.Drawing.Size(60, 24)
        Me.rdoAgency.TabIndex = 0
        Me.rdoAgency.Tag = "ReportByAgency"
        Me.rdoAgency.Text = "Agency"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(64, 88)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(320, 21)
        Me.cboAgency.TabIndex = 1
        Me.cboAgency.Tag = "Agency"
        '
        'lblAgency
        '
        Me.lblAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAgency.Location = New System.Drawing.Point(16, 88)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(40, 23)
        Me.lblAgency.TabIndex = 1
        Me.lblAgency.Text = "Agency"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(320, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(240, 320)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 232)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.Size = New System.Drawing.Size(404, 84)
        Me.CtlReportDestination.TabIndex = 4
        '
        'grpCategory
        '
        Me.grpCategory.Controls.Add(Me.rdoChildren)
        Me.grpCategory.Controls.Add(Me.rdoInfants)
        Me.grpCategory.Controls.Add(Me.rdoWomen)
        Me.grpCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCategory.Location = New System.Drawing.Point(8, 176)
        Me.grpCategory.Name = "grpCategory"
        Me.grpCategory.Size = New System.Drawing.Size(392, 56)
        Me.grpCategory.TabIndex = 3
        Me.grpCategory.TabStop = False
        Me.grpCategory.Text = "Category        "
        '
        'rdoChildren
        '
        Me.rdoChildren.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoChildren.Location = New System.Drawing.Point(304, 24)
        Me.rdoChildren.Name = "rdoChildren"
        Me.rdoChildren.Size = New System.Drawing.Size(64, 24)
        Me.rdoChildren.TabIndex = 2
        Me.rdoChildren.Tag = "Children"
        Me.rdoChildren.Text = "Children"
        '
        'rdoInfants
        '
        Me.rdoInfants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoInfants.Location = New System.Drawing.Point(168, 24)
        Me.rdoInfants.Name = "rdoInfants"
        Me.rdoInfants.Size = New System.Drawing.Size(56, 24)
        Me.rdoInfants.TabIndex = 1
        Me.rdoInfants.Tag = "Infants"
        Me.rdoInfants.Text = "Infants"
        '
        'rdoWomen
        '
        Me.rdoWomen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoWomen.Location = New System.Drawing.Point(24, 24)
        Me.rdoWomen.Name = "rdoWomen"
        Me.rdoWomen.Size = New System.Drawing.Size(60, 24)
        Me.rdoWomen.TabIndex = 0
        Me.rdoWomen.Tag = "Women"
        Me.rdoWomen.Text = "Women"
        '
        'frmReportDialogWithCategoryAgency
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 350)
        Me.Controls.Add(Me.grpCategory)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpAgency)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblMonth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithCategoryAgency"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportDialogWithCategoryAgency"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAgency.ResumeLayout(False)
        Me.grpReportBy.ResumeLayout(False)
        Me.grpCategory.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
