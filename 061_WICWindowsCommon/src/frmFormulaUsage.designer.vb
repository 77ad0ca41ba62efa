<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormulaUsage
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
    Public WithEvents chkShowDetails As System.Windows.Forms.CheckBox
    Public WithEvents lblFormula As System.Windows.Forms.Label
    Public WithEvents cboFormula As System.Windows.Forms.ComboBox
    Public WithEvents lblWICStatus As System.Windows.Forms.Label
    Public WithEvents lblClinic As System.Windows.Forms.Label
    Public WithEvents cboLocalAgency As System.Windows.Forms.ComboBox
    Public WithEvents lblMonth As System.Windows.Forms.Label
    Public WithEvents cboMonth As System.Windows.Forms.ComboBox
    Public WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Public WithEvents lblYear As System.Windows.Forms.Label
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Public WithEvents GroupBox1 As GroupBox
    Public WithEvents cboServiceSite As System.Windows.Forms.ComboBox
    Public WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Public WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblFormula = New System.Windows.Forms.Label
        Me.cboFormula = New System.Windows.Forms.ComboBox
        Me.chkShowDetails = New System.Windows.Forms.CheckBox
        Me.lblWICStatus = New System.Windows.Forms.Label
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.lblClinic = New System.Windows.Forms.Label
        Me.cboServiceSite = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.cboLocalAgency = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblYear = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.GroupBox1 = New GroupBox(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CtlReportDestination.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFormula
        '
        Me.lblFormula.Location = New System.Drawing.Point(40, 108)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Size = New System.Drawing.Size(47, 16)
        Me.lblFormula.TabIndex = 13
        Me.lblFormula.Text = "Formula"
        '
        'cboFormula
        '
        Me.cboFormula.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormula.ItemHeight = 14
        Me.cboFormula.Location = New System.Drawing.Point(92, 104)
        Me.cboFormula.Name = "cboFormula"
        Me.cboFormula.Size = New System.Drawing.Size(320, 21)
        Me.cboFormula.TabIndex = 3
        Me.cboFormula.Tag = "Formula"
        '
        'chkShowDetails
        '
        Me.chkShowDetails.Checked = True
        Me.chkShowDetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowDetails.Location = New System.Drawing.Point(156, 136)
        Me.chkShowDetails.Name = "chkShowDetails"
        Me.chkShowDetails.Size = New System.Drawing.Size(88, 20)
        Me.chkShowDetails.TabIndex = 4
        Me.chkShowDetails.Text = "Show Details"
        '
        'lblWICStatus
        '
        Me.lblWICStatus.Location = New System.Drawing.Point(21, 80)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(64, 16)
        Me.lblWICStatus.TabIndex = 12
        Me.lblWICStatus.Text = "WIC Status"
        Me.lblWICStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.ItemHeight = 14
        Me.cboWICStatus.Location = New System.Drawing.Point(92, 76)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(320, 21)
        Me.cboWICStatus.TabIndex = 2
        Me.cboWICStatus.Tag = "WicStatus"
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(20, 52)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(64, 16)
        Me.lblClinic.TabIndex = 11
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboServiceSite
        '
        Me.cboServiceSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceSite.ItemHeight = 14
        Me.cboServiceSite.Location = New System.Drawing.Point(92, 48)
        Me.cboServiceSite.Name = "cboServiceSite"
        Me.cboServiceSite.Size = New System.Drawing.Size(320, 21)
        Me.cboServiceSite.TabIndex = 1
        Me.cboServiceSite.Tag = "Clinic"
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(8, 20)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(76, 16)
        Me.lblAgency.TabIndex = 10
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLocalAgency
        '
        Me.cboLocalAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalAgency.ItemHeight = 14
        Me.cboLocalAgency.Location = New System.Drawing.Point(92, 16)
        Me.cboLocalAgency.Name = "cboLocalAgency"
        Me.cboLocalAgency.Size = New System.Drawing.Size(320, 21)
        Me.cboLocalAgency.TabIndex = 0
        Me.cboLocalAgency.Tag = "LocalAgency"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(11, 174)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(76, 20)
        Me.lblMonth.TabIndex = 14
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.ItemHeight = 14
        Me.cboMonth.Location = New System.Drawing.Point(93, 173)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(85, 21)
        Me.cboMonth.TabIndex = 5
        Me.cboMonth.Tag = "Month"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(296, 174)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(52, 20)
        Me.nudYear.TabIndex = 6
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'lblYear
        '
        Me.lblYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblYear.Location = New System.Drawing.Point(250, 174)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(40, 20)
        Me.lblYear.TabIndex = 15
        Me.lblYear.Text = "Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(336, 308)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(256, 308)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Controls.Add(Me.GroupBox1)
        Me.CtlReportDestination.Location = New System.Drawing.Point(8, 208)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Display
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.Size = New System.Drawing.Size(404, 84)
        Me.CtlReportDestination.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(388, 68)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Destination"
        '
        'frmFormulaUsage
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(422, 344)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.cboLocalAgency)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.cboServiceSite)
        Me.Controls.Add(Me.lblWICStatus)
        Me.Controls.Add(Me.cboWICStatus)
        Me.Controls.Add(Me.chkShowDetails)
        Me.Controls.Add(Me.lblFormula)
        Me.Controls.Add(Me.cboFormula)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Generate_Formula_Usage_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFormulaUsage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CtlReportDestination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
