<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateHighRiskVolumeScore
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblHighAmount As System.Windows.Forms.Label
    Friend WithEvents lblVolumeScore As System.Windows.Forms.Label
    Friend WithEvents lblLowAmount As System.Windows.Forms.Label
    Friend WithEvents umeHighAmount As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeVolumeScore As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeLowAmount As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Friend WithEvents uccEffectiveDate As WIC.Windows.Common.CalendarControl
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ButtonTool2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateHighRiskVolumeScore))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblHighAmount = New System.Windows.Forms.Label
        Me.lblVolumeScore = New System.Windows.Forms.Label
        Me.lblLowAmount = New System.Windows.Forms.Label
        Me.umeLowAmount = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeHighAmount = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeVolumeScore = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblEffectiveDate = New System.Windows.Forms.Label
        Me.uccEffectiveDate = New WIC.Windows.Common.CalendarControl
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(152, 144)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(72, 144)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'lblHighAmount
        '
        Me.lblHighAmount.Location = New System.Drawing.Point(16, 112)
        Me.lblHighAmount.Name = "lblHighAmount"
        Me.lblHighAmount.Size = New System.Drawing.Size(88, 16)
        Me.lblHighAmount.TabIndex = 15
        Me.lblHighAmount.Text = "High Amount"
        Me.lblHighAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVolumeScore
        '
        Me.lblVolumeScore.Location = New System.Drawing.Point(16, 48)
        Me.lblVolumeScore.Name = "lblVolumeScore"
        Me.lblVolumeScore.Size = New System.Drawing.Size(88, 16)
        Me.lblVolumeScore.TabIndex = 14
        Me.lblVolumeScore.Text = "Volume Score"
        Me.lblVolumeScore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowAmount
        '
        Me.lblLowAmount.Location = New System.Drawing.Point(16, 80)
        Me.lblLowAmount.Name = "lblLowAmount"
        Me.lblLowAmount.Size = New System.Drawing.Size(88, 16)
        Me.lblLowAmount.TabIndex = 8
        Me.lblLowAmount.Text = "Low Amount"
        Me.lblLowAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeLowAmount
        '
        Me.umeLowAmount.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeLowAmount.InputMask = "99999"
        Me.umeLowAmount.Location = New System.Drawing.Point(112, 80)
        Me.umeLowAmount.Name = "umeLowAmount"
        Me.umeLowAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLowAmount.Size = New System.Drawing.Size(120, 20)
        Me.umeLowAmount.TabIndex = 2
        Me.umeLowAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeLowAmount.Tag = "Lowamount"
        '
        'umeHighAmount
        '
        Me.umeHighAmount.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeHighAmount.InputMask = "99999"
        Me.umeHighAmount.Location = New System.Drawing.Point(112, 112)
        Me.umeHighAmount.Name = "umeHighAmount"
        Me.umeHighAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHighAmount.Size = New System.Drawing.Size(120, 20)
        Me.umeHighAmount.TabIndex = 3
        Me.umeHighAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeHighAmount.Tag = "HIGHAMOUNT"
        '
        'umeVolumeScore
        '
        Me.umeVolumeScore.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeVolumeScore.InputMask = "99"
        Me.umeVolumeScore.Location = New System.Drawing.Point(112, 48)
        Me.umeVolumeScore.Name = "umeVolumeScore"
        Me.umeVolumeScore.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeVolumeScore.Size = New System.Drawing.Size(120, 20)
        Me.umeVolumeScore.TabIndex = 1
        Me.umeVolumeScore.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeVolumeScore.Tag = "VOLUMESCORE"
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Location = New System.Drawing.Point(16, 18)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(88, 16)
        Me.lblEffectiveDate.TabIndex = 16
        Me.lblEffectiveDate.Text = "Effective Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccEffectiveDate
        '
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(ButtonTool2)
        Me.uccEffectiveDate.Location = New System.Drawing.Point(112, 16)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 23
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(120, 21)
        Me.uccEffectiveDate.TabIndex = 0
        Me.uccEffectiveDate.Tag = "Effective"
        Me.uccEffectiveDate.Value = resources.GetObject("uccEffectiveDate.Value")
        '
        'frmUpdateHighRiskVolumeScore
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(248, 182)
        Me.Controls.Add(Me.uccEffectiveDate)
        Me.Controls.Add(Me.lblEffectiveDate)
        Me.Controls.Add(Me.umeVolumeScore)
        Me.Controls.Add(Me.umeHighAmount)
        Me.Controls.Add(Me.umeLowAmount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblHighAmount)
        Me.Controls.Add(Me.lblVolumeScore)
        Me.Controls.Add(Me.lblLowAmount)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateHighRiskVolumeScore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmUpdateHighRiskVolumeScore"
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
