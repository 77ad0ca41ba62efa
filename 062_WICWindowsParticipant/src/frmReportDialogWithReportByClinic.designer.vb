<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithReportByClinic
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.nudYear = New System.Windows.Forms.NumericUpDown()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.grpAgency = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboGrantee = New System.Windows.Forms.ComboBox()
        Me.lblGrantee = New System.Windows.Forms.Label()
        Me.cboClinic = New System.Windows.Forms.ComboBox()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.grpReportBy = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rdoGrantee = New System.Windows.Forms.RadioButton()
        Me.rdoAll = New System.Windows.Forms.RadioButton()
        Me.rdoState = New System.Windows.Forms.RadioButton()
        Me.rdoAgency = New System.Windows.Forms.RadioButton()
        Me.rdoClinic = New System.Windows.Forms.RadioButton()
        Me.cboAgency = New System.Windows.Forms.ComboBox()
        Me.lblAgency = New System.Windows.Forms.Label()
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestinationWithExcel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lbClinics = New System.Windows.Forms.ListBox()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAgency.SuspendLayout()
        Me.grpReportBy.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(64, 24)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(112, 21)
        Me.cboMonth.TabIndex = 0
        Me.cboMonth.Tag = "Month"
        '
        'lblMonth
        '
        Me.lblMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMonth.Location = New System.Drawing.Point(8, 24)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(48, 16)
        Me.lblMonth.TabIndex = 0
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(240, 24)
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
        Me.lblYear.Location = New System.Drawing.Point(192, 23)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(40, 17)
        Me.lblYear.TabIndex = 5
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAgency
        '
        Me.grpAgency.Controls.Add(Me.cboGrantee)
        Me.grpAgency.Controls.Add(Me.lblGrantee)
        Me.grpAgency.Controls.Add(Me.cboClinic)
        Me.grpAgency.Controls.Add(Me.lblClinic)
        Me.grpAgency.Controls.Add(Me.grpReportBy)
        Me.grpAgency.Controls.Add(Me.cboAgency)
        Me.grpAgency.Controls.Add(Me.lblAgency)
        Me.grpAgency.Controls.Add(Me.lbClinics)
        Me.grpAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAgency.Location = New System.Drawing.Point(8, 56)
        Me.grpAgency.Name = "grpAgency"
        Me.grpAgency.Size = New System.Drawing.Size(449, 183)
        Me.grpAgency.TabIndex = 2
        Me.grpAgency.TabStop = False
        '
        'cboGrantee
        '
        Me.cboGrantee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGrantee.Location = New System.Drawing.Point(119, 86)
        Me.cboGrantee.Name = "cboGrantee"
        Me.cboGrantee.Size = New System.Drawing.Size(320, 21)
        Me.cboGrantee.TabIndex = 1
        Me.cboGrantee.Tag = "Grantee"
        '
        'lblGrantee
        '
        Me.lblGrantee.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGrantee.Location = New System.Drawing.Point(6, 85)
        Me.lblGrantee.Name = "lblGrantee"
        Me.lblGrantee.Size = New System.Drawing.Size(105, 24)
        Me.lblGrantee.TabIndex = 5
        Me.lblGrantee.Text = "Grantee"
        Me.lblGrantee.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(119, 153)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(320, 21)
        Me.cboClinic.TabIndex = 3
        Me.cboClinic.Tag = "Clinic"
        '
        'lblClinic
        '
        Me.lblClinic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblClinic.Location = New System.Drawing.Point(71, 153)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(40, 23)
        Me.lblClinic.TabIndex = 4
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.rdoGrantee)
        Me.grpReportBy.Controls.Add(Me.rdoAll)
        Me.grpReportBy.Controls.Add(Me.rdoState)
        Me.grpReportBy.Controls.Add(Me.rdoAgency)
        Me.grpReportBy.Controls.Add(Me.rdoClinic)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(16, 16)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(423, 56)
        Me.grpReportBy.TabIndex = 0
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = " Report By "
        '
        'rdoGrantee
        '
        Me.rdoGrantee.AutoSize = True
        Me.rdoGrantee.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoGrantee.Location = New System.Drawing.Point(134, 21)
        Me.rdoGrantee.Name = "rdoGrantee"
        Me.rdoGrantee.Size = New System.Drawing.Size(69, 31)
        Me.rdoGrantee.TabIndex = 2
        Me.rdoGrantee.Text = "Grantee" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'rdoAll
        '
        Me.rdoAll.AutoSize = True
        Me.rdoAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAll.Location = New System.Drawing.Point(365, 27)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(42, 18)
        Me.rdoAll.TabIndex = 4
        Me.rdoAll.Text = "All"
        '
        'rdoState
        '
        Me.rdoState.AutoSize = True
        Me.rdoState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoState.Location = New System.Drawing.Point(294, 27)
        Me.rdoState.Name = "rdoState"
        Me.rdoState.Size = New System.Drawing.Size(56, 18)
        Me.rdoState.TabIndex = 3
        Me.rdoState.Text = "State"
        '
        'rdoAgency
        '
        Me.rdoAgency.AutoSize = True
        Me.rdoAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAgency.Location = New System.Drawing.Point(61, 27)
        Me.rdoAgency.Name = "rdoAgency"
        Me.rdoAgency.Size = New System.Drawing.Size(67, 18)
        Me.rdoAgency.TabIndex = 1
        Me.rdoAgency.Text = "Agency"
        '
        'rdoClinic
        '
        Me.rdoClinic.AutoSize = True
        Me.rdoClinic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoClinic.Location = New System.Drawing.Point(15, 27)
        Me.rdoClinic.Name = "rdoClinic"
        Me.rdoClinic.Size = New System.Drawing.Size(56, 18)
        Me.rdoClinic.TabIndex = 0
        Me.rdoClinic.Text = "Clinic"
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(119, 121)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(320, 21)
        Me.cboAgency.TabIndex = 2
        Me.cboAgency.Tag = "Agency"
        '
        'lblAgency
        '
        Me.lblAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAgency.Location = New System.Drawing.Point(71, 121)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(40, 23)
        Me.lblAgency.TabIndex = 1
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(8, 245)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.PDF
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.Size = New System.Drawing.Size(449, 103)
        Me.CtlReportDestination.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(328, 354)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(248, 354)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'lbClinics
        '
        Me.lbClinics.FormattingEnabled = True
        Me.lbClinics.Location = New System.Drawing.Point(132, 153)
        Me.lbClinics.Name = "lbClinics"
        Me.lbClinics.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lbClinics.Size = New System.Drawing.Size(120, 30)
        Me.lbClinics.TabIndex = 6
        Me.lbClinics.Tag = "ClinicLb"
        Me.lbClinics.Visible = False
        '
        'frmReportDialogWithReportByClinic
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(462, 389)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.grpAgency)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithReportByClinic"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportDialogWithReportByClinic"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAgency.ResumeLayout(False)
        Me.grpReportBy.ResumeLayout(False)
        Me.grpReportBy.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents grpAgency As WIC.Windows.Common.GroupBox
    Friend WithEvents grpReportBy As WIC.Windows.Common.GroupBox
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoState As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAgency As System.Windows.Forms.RadioButton
    Friend WithEvents rdoClinic As System.Windows.Forms.RadioButton
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents cboGrantee As System.Windows.Forms.ComboBox
    Friend WithEvents lblGrantee As System.Windows.Forms.Label
    Friend WithEvents rdoGrantee As System.Windows.Forms.RadioButton
    Friend WithEvents lbClinics As System.Windows.Forms.ListBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
