<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithReportByAgency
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
    Friend WithEvents lblMonth As WIC.Windows.Common.LabelControl
    Friend WithEvents lblYear As WIC.Windows.Common.LabelControl
    Friend WithEvents nudYear As WIC.Windows.Common.SpinControl
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents lblAgency As WIC.Windows.Common.LabelControl
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoState As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAgency As System.Windows.Forms.RadioButton
    Friend WithEvents grpAgency As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblMonth = New WIC.Windows.Common.LabelControl
        Me.lblYear = New WIC.Windows.Common.LabelControl
        Me.nudYear = New WIC.Windows.Common.SpinControl
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.lblAgency = New WIC.Windows.Common.LabelControl
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.grpReportBy = New System.Windows.Forms.GroupBox
        Me.rdoAll = New System.Windows.Forms.RadioButton
        Me.rdoState = New System.Windows.Forms.RadioButton
        Me.rdoAgency = New System.Windows.Forms.RadioButton
        Me.grpAgency = New System.Windows.Forms.GroupBox
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReportBy.SuspendLayout()
        Me.grpAgency.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(12, 24)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(46, 20)
        Me.lblMonth.TabIndex = 0
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(288, 24)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(42, 20)
        Me.lblYear.TabIndex = 2
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(339, 24)
        Me.nudYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudYear.MaxLength = 4
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(56, 20)
        Me.nudYear.TabIndex = 3
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(64, 24)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(112, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(240, 288)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(320, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(1, 198)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = CType(101, WIC.Reporting.OutputDestination)
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.Size = New System.Drawing.Size(422, 84)
        Me.CtlReportDestination.TabIndex = 10
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(7, 88)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(51, 21)
        Me.lblAgency.TabIndex = 1
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(64, 88)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(320, 21)
        Me.cboAgency.TabIndex = 9
        Me.cboAgency.Tag = "Agency"
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.rdoAll)
        Me.grpReportBy.Controls.Add(Me.rdoState)
        Me.grpReportBy.Controls.Add(Me.rdoAgency)
        Me.grpReportBy.Location = New System.Drawing.Point(16, 16)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(368, 56)
        Me.grpReportBy.TabIndex = 5
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = " Report By"
        '
        'rdoAll
        '
        Me.rdoAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAll.Location = New System.Drawing.Point(304, 24)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(48, 24)
        Me.rdoAll.TabIndex = 8
        Me.rdoAll.Tag = "All"
        Me.rdoAll.Text = "All"
        '
        'rdoState
        '
        Me.rdoState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoState.Location = New System.Drawing.Point(168, 24)
        Me.rdoState.Name = "rdoState"
        Me.rdoState.Size = New System.Drawing.Size(48, 24)
        Me.rdoState.TabIndex = 7
        Me.rdoState.Tag = "State"
        Me.rdoState.Text = "State"
        '
        'rdoAgency
        '
        Me.rdoAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAgency.Location = New System.Drawing.Point(24, 24)
        Me.rdoAgency.Name = "rdoAgency"
        Me.rdoAgency.Size = New System.Drawing.Size(60, 24)
        Me.rdoAgency.TabIndex = 6
        Me.rdoAgency.Tag = "ReportByAgency"
        Me.rdoAgency.Text = "Agency"
        '
        'grpAgency
        '
        Me.grpAgency.Controls.Add(Me.grpReportBy)
        Me.grpAgency.Controls.Add(Me.cboAgency)
        Me.grpAgency.Controls.Add(Me.lblAgency)
        Me.grpAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAgency.Location = New System.Drawing.Point(8, 64)
        Me.grpAgency.Name = "grpAgency"
        Me.grpAgency.Size = New System.Drawing.Size(407, 128)
        Me.grpAgency.TabIndex = 4
        Me.grpAgency.TabStop = False
        '
        'frmReportDialogWithReportByAgency
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(422, 326)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.grpAgency)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithReportByAgency"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportDialogWithReportByAgency"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReportBy.ResumeLayout(False)
        Me.grpAgency.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
