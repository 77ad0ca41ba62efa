Partial Class frmMARManagement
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
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents miApproveNewMARs As System.Windows.Forms.MenuItem
    Friend WithEvents miOverrideMARs As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRecalculate As System.Windows.Forms.Button
    Friend WithEvents lblLastCalculationDate As System.Windows.Forms.Label
    Friend WithEvents lblNextCalculationDate As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents umeInterval As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeSpan As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeNumOfClaims As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeNumStdDev As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents btnSaveVariables As System.Windows.Forms.Button
    Friend WithEvents btnResetDefault As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents umePercentTollerance As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblMinNumClaims As System.Windows.Forms.Label
    Friend WithEvents lblSpan As System.Windows.Forms.Label
    Friend WithEvents miSetInitialMarValues As System.Windows.Forms.MenuItem
    Friend WithEvents miMARCalcMethod As System.Windows.Forms.MenuItem
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.miApproveNewMARs = New System.Windows.Forms.MenuItem
        Me.miOverrideMARs = New System.Windows.Forms.MenuItem
        Me.miMARCalcMethod = New System.Windows.Forms.MenuItem
        Me.miSetInitialMarValues = New System.Windows.Forms.MenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblNextCalculationDate = New System.Windows.Forms.Label
        Me.lblLastCalculationDate = New System.Windows.Forms.Label
        Me.btnRecalculate = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnResetDefault = New System.Windows.Forms.Button
        Me.btnSaveVariables = New System.Windows.Forms.Button
        Me.umeNumStdDev = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umePercentTollerance = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeNumOfClaims = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeSpan = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeInterval = New WIC.Windows.Common.UltraMaskedEditControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblMinNumClaims = New System.Windows.Forms.Label
        Me.lblSpan = New System.Windows.Forms.Label
        Me.lblInterval = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miApproveNewMARs, Me.miOverrideMARs, Me.miMARCalcMethod, Me.miSetInitialMarValues})
        Me.MenuItem1.Text = "&Management"
        '
        'miApproveNewMARs
        '
        Me.miApproveNewMARs.Index = 0
        Me.miApproveNewMARs.Text = "&Approve New MAR Prices"
        '
        'miOverrideMARs
        '
        Me.miOverrideMARs.Index = 1
        Me.miOverrideMARs.Text = "&Override MAR Prices"
        '
        'miMARCalcMethod
        '
        Me.miMARCalcMethod.Index = 2
        Me.miMARCalcMethod.Text = "&MAR Calculation Method"
        '
        'miSetInitialMarValues
        '
        Me.miSetInitialMarValues.Index = 3
        Me.miSetInitialMarValues.Text = "&Set Initial MAR Values"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblNextCalculationDate)
        Me.GroupBox1.Controls.Add(Me.lblLastCalculationDate)
        Me.GroupBox1.Controls.Add(Me.btnRecalculate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(432, 112)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "MAR Calculation Schedule"
        '
        'lblNextCalculationDate
        '
        Me.lblNextCalculationDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNextCalculationDate.Location = New System.Drawing.Point(144, 48)
        Me.lblNextCalculationDate.Name = "lblNextCalculationDate"
        Me.lblNextCalculationDate.Size = New System.Drawing.Size(120, 23)
        Me.lblNextCalculationDate.TabIndex = 7
        Me.lblNextCalculationDate.Text = "CalcDate"
        '
        'lblLastCalculationDate
        '
        Me.lblLastCalculationDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastCalculationDate.Location = New System.Drawing.Point(144, 24)
        Me.lblLastCalculationDate.Name = "lblLastCalculationDate"
        Me.lblLastCalculationDate.Size = New System.Drawing.Size(120, 23)
        Me.lblLastCalculationDate.TabIndex = 6
        Me.lblLastCalculationDate.Text = "CalcDate"
        '
        'btnRecalculate
        '
        Me.btnRecalculate.Location = New System.Drawing.Point(48, 80)
        Me.btnRecalculate.Name = "btnRecalculate"
        Me.btnRecalculate.Size = New System.Drawing.Size(120, 23)
        Me.btnRecalculate.TabIndex = 7
        Me.btnRecalculate.Text = "Re&calculate"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Next Calculation Date"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Last Calculation Date"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnResetDefault)
        Me.GroupBox2.Controls.Add(Me.btnSaveVariables)
        Me.GroupBox2.Controls.Add(Me.umeNumStdDev)
        Me.GroupBox2.Controls.Add(Me.umePercentTollerance)
        Me.GroupBox2.Controls.Add(Me.umeNumOfClaims)
        Me.GroupBox2.Controls.Add(Me.umeSpan)
        Me.GroupBox2.Controls.Add(Me.umeInterval)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblMinNumClaims)
        Me.GroupBox2.Controls.Add(Me.lblSpan)
        Me.GroupBox2.Controls.Add(Me.lblInterval)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(432, 368)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MAR Calculation Variables"
        '
        'btnResetDefault
        '
        Me.btnResetDefault.Location = New System.Drawing.Point(224, 328)
        Me.btnResetDefault.Name = "btnResetDefault"
        Me.btnResetDefault.Size = New System.Drawing.Size(128, 23)
        Me.btnResetDefault.TabIndex = 6
        Me.btnResetDefault.Text = "&Reset Default Values"
        '
        'btnSaveVariables
        '
        Me.btnSaveVariables.Location = New System.Drawing.Point(80, 328)
        Me.btnSaveVariables.Name = "btnSaveVariables"
        Me.btnSaveVariables.Size = New System.Drawing.Size(104, 23)
        Me.btnSaveVariables.TabIndex = 5
        Me.btnSaveVariables.Text = "&Save Variables"
        '
        'umeNumStdDev
        '
        Me.umeNumStdDev.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeNumStdDev.InputMask = "n.nn"
        Me.umeNumStdDev.Location = New System.Drawing.Point(32, 296)
        Me.umeNumStdDev.Name = "umeNumStdDev"
        Me.umeNumStdDev.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumStdDev.Size = New System.Drawing.Size(64, 20)
        Me.umeNumStdDev.TabIndex = 4
        Me.umeNumStdDev.Tag = "NumStdDev"
        '
        'umePercentTollerance
        '
        Me.umePercentTollerance.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Percent
        Me.umePercentTollerance.InputMask = "nn%"
        Me.umePercentTollerance.Location = New System.Drawing.Point(32, 232)
        Me.umePercentTollerance.Name = "umePercentTollerance"
        Me.umePercentTollerance.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePercentTollerance.Size = New System.Drawing.Size(64, 20)
        Me.umePercentTollerance.TabIndex = 3
        Me.umePercentTollerance.Tag = "MaxPctTolerance"
        Me.umePercentTollerance.Text = "%"
        '
        'umeNumOfClaims
        '
        Me.umeNumOfClaims.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Percent
        Me.umeNumOfClaims.InputMask = "nnn"
        Me.umeNumOfClaims.Location = New System.Drawing.Point(32, 168)
        Me.umeNumOfClaims.Name = "umeNumOfClaims"
        Me.umeNumOfClaims.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumOfClaims.Size = New System.Drawing.Size(64, 20)
        Me.umeNumOfClaims.TabIndex = 2
        Me.umeNumOfClaims.Tag = "MinNumClaims"
        '
        'umeSpan
        '
        Me.umeSpan.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Percent
        Me.umeSpan.InputMask = "nnn"
        Me.umeSpan.Location = New System.Drawing.Point(32, 104)
        Me.umeSpan.Name = "umeSpan"
        Me.umeSpan.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSpan.Size = New System.Drawing.Size(64, 20)
        Me.umeSpan.TabIndex = 1
        Me.umeSpan.Tag = "Span"
        '
        'umeInterval
        '
        Me.umeInterval.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Percent
        Me.umeInterval.InputMask = "nnn"
        Me.umeInterval.Location = New System.Drawing.Point(32, 48)
        Me.umeInterval.Name = "umeInterval"
        Me.umeInterval.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeInterval.Size = New System.Drawing.Size(64, 20)
        Me.umeInterval.TabIndex = 0
        Me.umeInterval.Tag = "Interval"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 264)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(384, 32)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Number of Standard Deviations above the Mean Used to Automatically Establish the " & _
            "MAR"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(376, 32)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Maximum Percent Tolerance, If the New Price Jumps or Dips More Than This Value It" & _
            " Will Not Be Automatically Saved"
        '
        'lblMinNumClaims
        '
        Me.lblMinNumClaims.Location = New System.Drawing.Point(16, 136)
        Me.lblMinNumClaims.Name = "lblMinNumClaims"
        Me.lblMinNumClaims.Size = New System.Drawing.Size(384, 32)
        Me.lblMinNumClaims.TabIndex = 6
        Me.lblMinNumClaims.Text = "Minimum Number of Claims before the UPC MAR Is Automatically Accepted"
        '
        'lblSpan
        '
        Me.lblSpan.Location = New System.Drawing.Point(16, 80)
        Me.lblSpan.Name = "lblSpan"
        Me.lblSpan.Size = New System.Drawing.Size(352, 23)
        Me.lblSpan.TabIndex = 5
        Me.lblSpan.Text = "Number of Days in the Past to Evaluate (Span)"
        '
        'lblInterval
        '
        Me.lblInterval.Location = New System.Drawing.Point(16, 24)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(352, 23)
        Me.lblInterval.TabIndex = 4
        Me.lblInterval.Text = "Number of Days between Recalculations (Interval)"
        '
        'frmMARManagement
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(464, 521)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMARManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage UPC MAR"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
