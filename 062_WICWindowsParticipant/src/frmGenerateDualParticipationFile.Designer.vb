Imports WIC.Common

Partial Class frmGenerateDualParticipationFile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butBrowse As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents sfdSaveDualPartFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents grpFFYMonth As System.Windows.Forms.GroupBox
    Friend WithEvents grpOutputPathAndFileName As System.Windows.Forms.GroupBox
    Friend WithEvents txtOutputFileName As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Public WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Public WithEvents lblMonth As System.Windows.Forms.Label
    Public WithEvents lblYear As System.Windows.Forms.Label
    Public WithEvents cboMonth As System.Windows.Forms.ComboBox
    Public WithEvents nudQtr As System.Windows.Forms.NumericUpDown
    Public WithEvents lbQtr As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.butOK = New System.Windows.Forms.Button
        Me.grpFFYMonth = New System.Windows.Forms.GroupBox
        Me.nudQtr = New System.Windows.Forms.NumericUpDown
        Me.lbQtr = New System.Windows.Forms.Label
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.grpOutputPathAndFileName = New System.Windows.Forms.GroupBox
        Me.butBrowse = New System.Windows.Forms.Button
        Me.txtOutputFileName = New System.Windows.Forms.TextBox
        Me.butCancel = New System.Windows.Forms.Button
        Me.sfdSaveDualPartFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFFYMonth.SuspendLayout()
        CType(Me.nudQtr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOutputPathAndFileName.SuspendLayout()
        Me.SuspendLayout()
        '
        'butOK
        '
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOK.Location = New System.Drawing.Point(300, 176)
        Me.butOK.Name = "butOK"
        Me.butOK.TabIndex = 5
        Me.butOK.Text = "OK"
        '
        'grpFFYMonth
        '
        Me.grpFFYMonth.Controls.Add(Me.nudQtr)
        Me.grpFFYMonth.Controls.Add(Me.lbQtr)
        Me.grpFFYMonth.Controls.Add(Me.nudYear)
        Me.grpFFYMonth.Controls.Add(Me.lblMonth)
        Me.grpFFYMonth.Controls.Add(Me.lblYear)
        Me.grpFFYMonth.Controls.Add(Me.cboMonth)
        Me.grpFFYMonth.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpFFYMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFFYMonth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpFFYMonth.Location = New System.Drawing.Point(8, 8)
        Me.grpFFYMonth.Name = "grpFFYMonth"
        Me.grpFFYMonth.Size = New System.Drawing.Size(450, 104)
        Me.grpFFYMonth.TabIndex = 2
        Me.grpFFYMonth.TabStop = False
        Me.grpFFYMonth.Text = "FFY / Month"
        '
        'nudQtr
        '
        Me.nudQtr.Location = New System.Drawing.Point(344, 16)
        Me.nudQtr.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudQtr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQtr.Name = "nudQtr"
        Me.nudQtr.Size = New System.Drawing.Size(32, 20)
        Me.nudQtr.TabIndex = 9
        Me.nudQtr.Tag = "Quarter"
        Me.nudQtr.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lbQtr
        '
        Me.lbQtr.Location = New System.Drawing.Point(224, 16)
        Me.lbQtr.Name = "lbQtr"
        Me.lbQtr.Size = New System.Drawing.Size(112, 23)
        Me.lbQtr.TabIndex = 8
        Me.lbQtr.Text = "Quarter No."
        Me.lbQtr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(168, 16)
        Me.nudYear.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1999, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(52, 20)
        Me.nudYear.TabIndex = 7
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(120, 64)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(96, 23)
        Me.lblMonth.TabIndex = 4
        Me.lblMonth.Text = "Reference Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(48, 16)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(112, 23)
        Me.lblYear.TabIndex = 6
        Me.lblYear.Text = "Federal Fiscal Year"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(224, 64)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(85, 21)
        Me.cboMonth.TabIndex = 5
        Me.cboMonth.Tag = "Month"
        '
        'grpOutputPathAndFileName
        '
        Me.grpOutputPathAndFileName.Controls.Add(Me.butBrowse)
        Me.grpOutputPathAndFileName.Controls.Add(Me.txtOutputFileName)
        Me.grpOutputPathAndFileName.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpOutputPathAndFileName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOutputPathAndFileName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutputPathAndFileName.Location = New System.Drawing.Point(8, 112)
        Me.grpOutputPathAndFileName.Name = "grpOutputPathAndFileName"
        Me.grpOutputPathAndFileName.Size = New System.Drawing.Size(450, 56)
        Me.grpOutputPathAndFileName.TabIndex = 4
        Me.grpOutputPathAndFileName.TabStop = False
        Me.grpOutputPathAndFileName.Text = "Output Path and File Name"
        '
        'butBrowse
        '
        Me.butBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butBrowse.Location = New System.Drawing.Point(352, 24)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(88, 24)
        Me.butBrowse.TabIndex = 4
        Me.butBrowse.Text = "&Browse..."
        '
        'txtOutputFileName
        '
        Me.txtOutputFileName.Location = New System.Drawing.Point(8, 24)
        Me.txtOutputFileName.Name = "txtOutputFileName"
        Me.txtOutputFileName.Size = New System.Drawing.Size(336, 20)
        Me.txtOutputFileName.TabIndex = 3
        Me.txtOutputFileName.Tag = "txtOutputFileName"
        Me.txtOutputFileName.Text = ""
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Location = New System.Drawing.Point(380, 176)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 6
        Me.butCancel.Text = "Cancel"
        '
        'sfdSaveDualPartFileDialog
        '
        Me.sfdSaveDualPartFileDialog.AddExtension = False
        Me.sfdSaveDualPartFileDialog.Filter = "DP Files|*.txt|All files|*.*"
        Me.sfdSaveDualPartFileDialog.Title = "Generate Dual Participation File"
        '
        'frmGenerateDualParticipationFile
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(466, 199)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.grpOutputPathAndFileName)
        Me.Controls.Add(Me.grpFFYMonth)
        Me.Controls.Add(Me.butOK)
        Me.DockPadding.All = 8
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Generate_The_Integrity_Profile_(TIP)_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateDualParticipationFile"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Dual Participation File"
        Me.grpFFYMonth.ResumeLayout(False)
        CType(Me.nudQtr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOutputPathAndFileName.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
