Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common.Framework.MessageLookup
Imports DRALENIA.BPDS.Constants
Imports WIC.ServiceAgents
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateIncomeEligibilityAmount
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

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblFiscalYear As System.Windows.Forms.Label
    Friend WithEvents lblAnnualAmount As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdSize As System.Windows.Forms.Label
    Friend WithEvents lblWeeklyAmount As System.Windows.Forms.Label
    Friend WithEvents umeYear As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeHouseholdSize As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblMonthly As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents uneAnnual As Wic.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneMonthly As Wic.Windows.Common.UltraNumericEditorControl
    Friend WithEvents uneWeekly As Wic.Windows.Common.UltraNumericEditorControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdateIncomeEligibilityAmount))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblAnnualAmount = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblFiscalYear = New System.Windows.Forms.Label
        Me.lblHouseholdSize = New System.Windows.Forms.Label
        Me.lblWeeklyAmount = New System.Windows.Forms.Label
        Me.lblMonthly = New System.Windows.Forms.Label
        Me.umeYear = New Wic.Windows.Common.UltraMaskedEditControl
        Me.umeHouseholdSize = New Wic.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.uneAnnual = New Wic.Windows.Common.UltraNumericEditorControl
        Me.uneMonthly = New Wic.Windows.Common.UltraNumericEditorControl
        Me.uneWeekly = New Wic.Windows.Common.UltraNumericEditorControl
        CType(Me.uneAnnual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeekly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(284, 140)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'lblAnnualAmount
        '
        Me.lblAnnualAmount.Location = New System.Drawing.Point(8, 60)
        Me.lblAnnualAmount.Name = "lblAnnualAmount"
        Me.lblAnnualAmount.Size = New System.Drawing.Size(92, 20)
        Me.lblAnnualAmount.TabIndex = 0
        Me.lblAnnualAmount.Text = "Annual Amount"
        Me.lblAnnualAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(204, 140)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'lblFiscalYear
        '
        Me.lblFiscalYear.Location = New System.Drawing.Point(8, 12)
        Me.lblFiscalYear.Name = "lblFiscalYear"
        Me.lblFiscalYear.Size = New System.Drawing.Size(92, 20)
        Me.lblFiscalYear.TabIndex = 0
        Me.lblFiscalYear.Text = "Fiscal Year"
        Me.lblFiscalYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHouseholdSize
        '
        Me.lblHouseholdSize.Location = New System.Drawing.Point(8, 36)
        Me.lblHouseholdSize.Name = "lblHouseholdSize"
        Me.lblHouseholdSize.Size = New System.Drawing.Size(92, 20)
        Me.lblHouseholdSize.TabIndex = 0
        Me.lblHouseholdSize.Text = "Household Size"
        Me.lblHouseholdSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWeeklyAmount
        '
        Me.lblWeeklyAmount.Location = New System.Drawing.Point(8, 108)
        Me.lblWeeklyAmount.Name = "lblWeeklyAmount"
        Me.lblWeeklyAmount.Size = New System.Drawing.Size(92, 20)
        Me.lblWeeklyAmount.TabIndex = 0
        Me.lblWeeklyAmount.Text = "Weekly Amount"
        Me.lblWeeklyAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMonthly
        '
        Me.lblMonthly.Location = New System.Drawing.Point(8, 84)
        Me.lblMonthly.Name = "lblMonthly"
        Me.lblMonthly.Size = New System.Drawing.Size(92, 20)
        Me.lblMonthly.TabIndex = 0
        Me.lblMonthly.Text = "Monthly Amount"
        Me.lblMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeYear
        '
        Me.umeYear.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeYear.InputMask = "####"
        Me.umeYear.Location = New System.Drawing.Point(108, 12)
        Me.umeYear.Name = "umeYear"
        Me.umeYear.NullText = ""
        Me.umeYear.Size = New System.Drawing.Size(32, 20)
        Me.umeYear.TabIndex = 1
        Me.umeYear.Tag = "FiscalYear"
        '
        'umeHouseholdSize
        '
        Me.umeHouseholdSize.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeHouseholdSize.InputMask = "99"
        Me.umeHouseholdSize.Location = New System.Drawing.Point(108, 36)
        Me.umeHouseholdSize.Name = "umeHouseholdSize"
        Me.umeHouseholdSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHouseholdSize.Size = New System.Drawing.Size(24, 20)
        Me.umeHouseholdSize.TabIndex = 2
        Me.umeHouseholdSize.Tag = "HouseholdSize"
        '
        'uneAnnual
        '
        Me.uneAnnual.Location = New System.Drawing.Point(108, 60)
        Me.uneAnnual.MaskInput = "$nnn,nnn"
        Me.uneAnnual.Name = "uneAnnual"
        Me.uneAnnual.Nullable = True
        Me.uneAnnual.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAnnual.Size = New System.Drawing.Size(64, 21)
        Me.uneAnnual.TabIndex = 3
        Me.uneAnnual.Tag = "Annual"
        Me.uneAnnual.Value = Nothing
        '
        'uneMonthly
        '
        Me.uneMonthly.Location = New System.Drawing.Point(108, 84)
        Me.uneMonthly.MaskInput = "$nn,nnn"
        Me.uneMonthly.Name = "uneMonthly"
        Me.uneMonthly.Nullable = True
        Me.uneMonthly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMonthly.Size = New System.Drawing.Size(64, 21)
        Me.uneMonthly.TabIndex = 4
        Me.uneMonthly.Tag = "Monthly"
        Me.uneMonthly.Value = Nothing
        '
        'uneWeekly
        '
        Me.uneWeekly.Location = New System.Drawing.Point(108, 108)
        Me.uneWeekly.MaskInput = "$nn,nnn"
        Me.uneWeekly.Name = "uneWeekly"
        Me.uneWeekly.Nullable = True
        Me.uneWeekly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly.Size = New System.Drawing.Size(64, 21)
        Me.uneWeekly.TabIndex = 5
        Me.uneWeekly.Tag = "Weekly"
        Me.uneWeekly.Value = Nothing
        '
        'frmUpdateIncomeEligibilityAmount
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(366, 172)
        Me.Controls.Add(Me.uneWeekly)
        Me.Controls.Add(Me.uneMonthly)
        Me.Controls.Add(Me.uneAnnual)
        Me.Controls.Add(Me.umeHouseholdSize)
        Me.Controls.Add(Me.umeYear)
        Me.Controls.Add(Me.lblWeeklyAmount)
        Me.Controls.Add(Me.lblMonthly)
        Me.Controls.Add(Me.lblFiscalYear)
        Me.Controls.Add(Me.lblAnnualAmount)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblHouseholdSize)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Income_Eligibility_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateIncomeEligibilityAmount"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Income Eligibility"
        CType(Me.uneAnnual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeekly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
