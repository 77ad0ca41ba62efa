<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddBloodwork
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents lblEP As System.Windows.Forms.Label
    Friend WithEvents lblLead As System.Windows.Forms.Label
    Friend WithEvents lblHematocrit As System.Windows.Forms.Label
    Friend WithEvents lblHemoglbin As System.Windows.Forms.Label
    Friend WithEvents lblAgeText As System.Windows.Forms.Label
    Protected WithEvents uccMeasurementDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblAgeValue As System.Windows.Forms.Label
    Friend WithEvents chkDelayedBloodwork As System.Windows.Forms.CheckBox
    Protected WithEvents umeHemoglobin As WIC.Windows.Common.UltraMaskedEditControl
    Protected WithEvents umeHematocrit As WIC.Windows.Common.UltraMaskedEditControl
    Protected WithEvents umeLead As WIC.Windows.Common.UltraMaskedEditControl
    Protected WithEvents umeEP As WIC.Windows.Common.UltraMaskedEditControl
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Protected WithEvents cboNotCollectedReason As System.Windows.Forms.ComboBox
    'REQUIRED BY THE WINDOWS FORM DESIGNER
    Private components As System.ComponentModel.IContainer

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SpinButtonTool1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddBloodwork))
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblReason = New System.Windows.Forms.Label
        Me.lblEP = New System.Windows.Forms.Label
        Me.lblLead = New System.Windows.Forms.Label
        Me.lblHematocrit = New System.Windows.Forms.Label
        Me.lblHemoglbin = New System.Windows.Forms.Label
        Me.lblAgeText = New System.Windows.Forms.Label
        Me.chkDelayedBloodwork = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblAgeValue = New System.Windows.Forms.Label
        Me.cboNotCollectedReason = New System.Windows.Forms.ComboBox
        Me.uccMeasurementDate = New WIC.Windows.Common.CalendarControl
        Me.umeHemoglobin = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeHematocrit = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeLead = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeEP = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccMeasurementDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(2, 18)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(120, 16)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Measurement Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(10, 192)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(112, 32)
        Me.lblReason.TabIndex = 13
        Me.lblReason.Text = "Reason Blood Work Was Not Collected"
        Me.lblReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEP
        '
        Me.lblEP.Location = New System.Drawing.Point(2, 145)
        Me.lblEP.Name = "lblEP"
        Me.lblEP.Size = New System.Drawing.Size(120, 16)
        Me.lblEP.TabIndex = 10
        Me.lblEP.Text = "E.P. (ug/dl)"
        Me.lblEP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLead
        '
        Me.lblLead.Location = New System.Drawing.Point(2, 119)
        Me.lblLead.Name = "lblLead"
        Me.lblLead.Size = New System.Drawing.Size(120, 16)
        Me.lblLead.TabIndex = 8
        Me.lblLead.Text = "Lead (ug/dl)"
        Me.lblLead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHematocrit
        '
        Me.lblHematocrit.Location = New System.Drawing.Point(2, 93)
        Me.lblHematocrit.Name = "lblHematocrit"
        Me.lblHematocrit.Size = New System.Drawing.Size(120, 16)
        Me.lblHematocrit.TabIndex = 6
        Me.lblHematocrit.Text = "Hematocrit (%)"
        Me.lblHematocrit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHemoglbin
        '
        Me.lblHemoglbin.Location = New System.Drawing.Point(2, 67)
        Me.lblHemoglbin.Name = "lblHemoglbin"
        Me.lblHemoglbin.Size = New System.Drawing.Size(120, 16)
        Me.lblHemoglbin.TabIndex = 4
        Me.lblHemoglbin.Text = "Hemoglobin (gm/dl)"
        Me.lblHemoglbin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAgeText
        '
        Me.lblAgeText.Location = New System.Drawing.Point(2, 43)
        Me.lblAgeText.Name = "lblAgeText"
        Me.lblAgeText.Size = New System.Drawing.Size(120, 16)
        Me.lblAgeText.TabIndex = 2
        Me.lblAgeText.Text = "Age at Measurement"
        Me.lblAgeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDelayedBloodwork
        '
        Me.chkDelayedBloodwork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDelayedBloodwork.Location = New System.Drawing.Point(128, 169)
        Me.chkDelayedBloodwork.Name = "chkDelayedBloodwork"
        Me.chkDelayedBloodwork.Size = New System.Drawing.Size(128, 24)
        Me.chkDelayedBloodwork.TabIndex = 5
        Me.chkDelayedBloodwork.Tag = "DelayedBloodWork"
        Me.chkDelayedBloodwork.Text = "Delayed Blood Work"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(193, 238)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(281, 238)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'lblAgeValue
        '
        Me.lblAgeValue.Location = New System.Drawing.Point(128, 43)
        Me.lblAgeValue.Name = "lblAgeValue"
        Me.lblAgeValue.Size = New System.Drawing.Size(208, 16)
        Me.lblAgeValue.TabIndex = 3
        '
        'cboNotCollectedReason
        '
        Me.cboNotCollectedReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNotCollectedReason.Location = New System.Drawing.Point(128, 199)
        Me.cboNotCollectedReason.Name = "cboNotCollectedReason"
        Me.cboNotCollectedReason.Size = New System.Drawing.Size(228, 21)
        Me.cboNotCollectedReason.TabIndex = 6
        Me.cboNotCollectedReason.Tag = "ReasonBloodworkNotCollected"
        '
        'uccMeasurementDate
        '
        Me.uccMeasurementDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccMeasurementDate.CausesValidation = False
        Me.uccMeasurementDate.DateButtons.Add(SpinButtonTool1)
        Me.uccMeasurementDate.Location = New System.Drawing.Point(128, 16)
        Me.uccMeasurementDate.Name = "uccMeasurementDate"
        Me.uccMeasurementDate.NonAutoSizeHeight = 24
        Me.uccMeasurementDate.NullDateLabel = ""
        Me.uccMeasurementDate.Size = New System.Drawing.Size(88, 21)
        Me.uccMeasurementDate.TabIndex = 0
        Me.uccMeasurementDate.Tag = "MeasurementDate"
        Me.uccMeasurementDate.Value = CType(resources1.GetObject("uccMeasurementDate.Value"), Object)
        '
        'umeHemoglobin
        '
        Me.umeHemoglobin.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Decimal
        Me.umeHemoglobin.InputMask = "99.9"
        Me.umeHemoglobin.Location = New System.Drawing.Point(128, 65)
        Me.umeHemoglobin.Name = "umeHemoglobin"
        Me.umeHemoglobin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHemoglobin.Size = New System.Drawing.Size(36, 20)
        Me.umeHemoglobin.TabIndex = 1
        Me.umeHemoglobin.Tag = "Hemoglobin"
        Me.umeHemoglobin.Text = "."
        '
        'umeHematocrit
        '
        Me.umeHematocrit.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Decimal
        Me.umeHematocrit.InputMask = "99.9"
        Me.umeHematocrit.Location = New System.Drawing.Point(128, 91)
        Me.umeHematocrit.Name = "umeHematocrit"
        Me.umeHematocrit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeHematocrit.Size = New System.Drawing.Size(36, 20)
        Me.umeHematocrit.TabIndex = 2
        Me.umeHematocrit.Tag = "Hematocrit"
        Me.umeHematocrit.Text = "."
        '
        'umeLead
        '
        Me.umeLead.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Decimal
        Me.umeLead.InputMask = "999"
        Me.umeLead.Location = New System.Drawing.Point(128, 117)
        Me.umeLead.Name = "umeLead"
        Me.umeLead.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLead.Size = New System.Drawing.Size(36, 20)
        Me.umeLead.TabIndex = 3
        Me.umeLead.Tag = "Lead"
        '
        'umeEP
        '
        Me.umeEP.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Decimal
        Me.umeEP.InputMask = "999"
        Me.umeEP.Location = New System.Drawing.Point(128, 143)
        Me.umeEP.Name = "umeEP"
        Me.umeEP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeEP.Size = New System.Drawing.Size(36, 20)
        Me.umeEP.TabIndex = 4
        Me.umeEP.Tag = "EP"
        '
        'frmAddBloodwork
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(366, 269)
        Me.Controls.Add(Me.umeEP)
        Me.Controls.Add(Me.umeLead)
        Me.Controls.Add(Me.umeHematocrit)
        Me.Controls.Add(Me.umeHemoglobin)
        Me.Controls.Add(Me.uccMeasurementDate)
        Me.Controls.Add(Me.cboNotCollectedReason)
        Me.Controls.Add(Me.lblAgeValue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkDelayedBloodwork)
        Me.Controls.Add(Me.lblAgeText)
        Me.Controls.Add(Me.lblHemoglbin)
        Me.Controls.Add(Me.lblHematocrit)
        Me.Controls.Add(Me.lblLead)
        Me.Controls.Add(Me.lblEP)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.lblDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Blood_Measurement_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddBloodwork"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.uccMeasurementDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
