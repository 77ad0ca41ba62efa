<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateIntegrityProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butBrowse As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents sfdSaveTIPFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents grpOutputPathAndFileName As System.Windows.Forms.GroupBox
    Friend WithEvents txtOutputFileName As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblFederalFiscalYear As System.Windows.Forms.Label
    Friend WithEvents grpHighRiskMethod As System.Windows.Forms.GroupBox
    Friend WithEvents rbHighRiskAnalysis As System.Windows.Forms.RadioButton
    Friend WithEvents rbMonthend As System.Windows.Forms.RadioButton
    Friend WithEvents nudFederalFiscalYear As System.Windows.Forms.NumericUpDown

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.butOK = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpHighRiskMethod = New System.Windows.Forms.GroupBox
        Me.rbHighRiskAnalysis = New System.Windows.Forms.RadioButton
        Me.rbMonthend = New System.Windows.Forms.RadioButton
        Me.nudFederalFiscalYear = New System.Windows.Forms.NumericUpDown
        Me.lblFederalFiscalYear = New System.Windows.Forms.Label
        Me.grpOutputPathAndFileName = New System.Windows.Forms.GroupBox
        Me.butBrowse = New System.Windows.Forms.Button
        Me.txtOutputFileName = New System.Windows.Forms.TextBox
        Me.butCancel = New System.Windows.Forms.Button
        Me.sfdSaveTIPFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.grpHighRiskMethod.SuspendLayout()
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOutputPathAndFileName.SuspendLayout()
        Me.SuspendLayout()
        '
        'butOK
        '
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOK.Location = New System.Drawing.Point(298, 192)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 5
        Me.butOK.Text = "OK"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grpHighRiskMethod)
        Me.Panel1.Controls.Add(Me.nudFederalFiscalYear)
        Me.Panel1.Controls.Add(Me.lblFederalFiscalYear)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(450, 102)
        Me.Panel1.TabIndex = 3
        '
        'grpHighRiskMethod
        '
        Me.grpHighRiskMethod.Controls.Add(Me.rbHighRiskAnalysis)
        Me.grpHighRiskMethod.Controls.Add(Me.rbMonthend)
        Me.grpHighRiskMethod.Location = New System.Drawing.Point(208, 8)
        Me.grpHighRiskMethod.Name = "grpHighRiskMethod"
        Me.grpHighRiskMethod.Size = New System.Drawing.Size(229, 81)
        Me.grpHighRiskMethod.TabIndex = 9
        Me.grpHighRiskMethod.TabStop = False
        Me.grpHighRiskMethod.Text = "High Risk Method"
        '
        'rbHighRiskAnalysis
        '
        Me.rbHighRiskAnalysis.AutoSize = True
        Me.rbHighRiskAnalysis.Location = New System.Drawing.Point(35, 49)
        Me.rbHighRiskAnalysis.Name = "rbHighRiskAnalysis"
        Me.rbHighRiskAnalysis.Size = New System.Drawing.Size(112, 17)
        Me.rbHighRiskAnalysis.TabIndex = 1
        Me.rbHighRiskAnalysis.TabStop = True
        Me.rbHighRiskAnalysis.Text = "High Risk Analysis"
        Me.rbHighRiskAnalysis.UseVisualStyleBackColor = True
        '
        'rbMonthend
        '
        Me.rbMonthend.AutoSize = True
        Me.rbMonthend.Checked = True
        Me.rbMonthend.Location = New System.Drawing.Point(35, 23)
        Me.rbMonthend.Name = "rbMonthend"
        Me.rbMonthend.Size = New System.Drawing.Size(122, 17)
        Me.rbMonthend.TabIndex = 0
        Me.rbMonthend.TabStop = True
        Me.rbMonthend.Text = "Month-end Reporting"
        Me.rbMonthend.UseVisualStyleBackColor = True
        '
        'nudFederalFiscalYear
        '
        Me.nudFederalFiscalYear.Location = New System.Drawing.Point(114, 10)
        Me.nudFederalFiscalYear.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.nudFederalFiscalYear.Name = "nudFederalFiscalYear"
        Me.nudFederalFiscalYear.Size = New System.Drawing.Size(52, 20)
        Me.nudFederalFiscalYear.TabIndex = 7
        Me.nudFederalFiscalYear.Tag = "FederalFiscalYear"
        Me.nudFederalFiscalYear.Value = New Decimal(New Integer() {2002, 0, 0, 0})
        '
        'lblFederalFiscalYear
        '
        Me.lblFederalFiscalYear.AutoSize = True
        Me.lblFederalFiscalYear.Location = New System.Drawing.Point(11, 14)
        Me.lblFederalFiscalYear.Name = "lblFederalFiscalYear"
        Me.lblFederalFiscalYear.Size = New System.Drawing.Size(97, 13)
        Me.lblFederalFiscalYear.TabIndex = 8
        Me.lblFederalFiscalYear.Text = "Federal Fiscal Year"
        Me.lblFederalFiscalYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpOutputPathAndFileName
        '
        Me.grpOutputPathAndFileName.Controls.Add(Me.butBrowse)
        Me.grpOutputPathAndFileName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOutputPathAndFileName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpOutputPathAndFileName.Location = New System.Drawing.Point(8, 116)
        Me.grpOutputPathAndFileName.Name = "grpOutputPathAndFileName"
        Me.grpOutputPathAndFileName.Size = New System.Drawing.Size(450, 58)
        Me.grpOutputPathAndFileName.TabIndex = 4
        Me.grpOutputPathAndFileName.TabStop = False
        Me.grpOutputPathAndFileName.Text = "Output Path and File Name"
        '
        'butBrowse
        '
        Me.butBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butBrowse.Location = New System.Drawing.Point(350, 20)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(88, 24)
        Me.butBrowse.TabIndex = 4
        Me.butBrowse.Text = "&Browse..."
        '
        'txtOutputFileName
        '
        Me.txtOutputFileName.Location = New System.Drawing.Point(22, 139)
        Me.txtOutputFileName.Name = "txtOutputFileName"
        Me.txtOutputFileName.Size = New System.Drawing.Size(330, 20)
        Me.txtOutputFileName.TabIndex = 3
        Me.txtOutputFileName.Tag = "txtOutputFileName"
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Location = New System.Drawing.Point(379, 192)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 6
        Me.butCancel.Text = "Cancel"
        '
        'sfdSaveTIPFileDialog
        '
        Me.sfdSaveTIPFileDialog.DefaultExt = "txt"
        Me.sfdSaveTIPFileDialog.Filter = "TIP Files|*.txt|All files|*.*"
        Me.sfdSaveTIPFileDialog.Title = "The Integrity File (TIP) Name"
        '
        'frmGenerateIntegrityProfile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(466, 236)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.txtOutputFileName)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grpOutputPathAndFileName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Generate_The_Integrity_Profile_(TIP)_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateIntegrityProfile"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate The Integrity File (TIP)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpHighRiskMethod.ResumeLayout(False)
        Me.grpHighRiskMethod.PerformLayout()
        CType(Me.nudFederalFiscalYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOutputPathAndFileName.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
