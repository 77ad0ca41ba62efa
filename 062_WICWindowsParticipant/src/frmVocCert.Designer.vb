Partial Class frmVocCert
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblWICStatus As System.Windows.Forms.Label
    Friend WithEvents lblCertEndDate As System.Windows.Forms.Label
    Friend WithEvents cboWicStatus As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnInitialContact As System.Windows.Forms.Button
    Friend WithEvents uccCertificationEndDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents uccLMPStartDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccExpectedDeliveryDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblExpectedDelivery As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLMPStartDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uccActualDeliveryDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblActualDeliveryDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboBreastfeedAmount As System.Windows.Forms.ComboBox
    Friend WithEvents grpNewPregnancy As System.Windows.Forms.GroupBox
    Friend WithEvents radNo As System.Windows.Forms.RadioButton
    Friend WithEvents radYes As System.Windows.Forms.RadioButton
    Friend WithEvents ultratxtPriority As System.Windows.Forms.TextBox
    Friend WithEvents ultraLblPriority As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBreastfeedAmount As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CalendarCombo1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CalendarCombo2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CalendarCombo3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CalendarCombo4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVocCert))
        Me.lblWICStatus = New System.Windows.Forms.Label()
        Me.lblCertEndDate = New System.Windows.Forms.Label()
        Me.cboWicStatus = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnInitialContact = New System.Windows.Forms.Button()
        Me.uccCertificationEndDate = New WIC.Windows.Common.CalendarControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.uccLMPStartDate = New WIC.Windows.Common.CalendarControl()
        Me.uccExpectedDeliveryDate = New WIC.Windows.Common.CalendarControl()
        Me.lblExpectedDelivery = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLMPStartDate = New Infragistics.Win.Misc.UltraLabel()
        Me.uccActualDeliveryDate = New WIC.Windows.Common.CalendarControl()
        Me.lblActualDeliveryDate = New Infragistics.Win.Misc.UltraLabel()
        Me.cboBreastfeedAmount = New System.Windows.Forms.ComboBox()
        Me.lblBreastfeedAmount = New Infragistics.Win.Misc.UltraLabel()
        Me.grpNewPregnancy = New System.Windows.Forms.GroupBox()
        Me.radNo = New System.Windows.Forms.RadioButton()
        Me.radYes = New System.Windows.Forms.RadioButton()
        Me.ultratxtPriority = New System.Windows.Forms.TextBox()
        Me.ultraLblPriority = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.uccCertificationEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccLMPStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccExpectedDeliveryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccActualDeliveryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNewPregnancy.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWICStatus
        '
        Me.lblWICStatus.Location = New System.Drawing.Point(8, 18)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(116, 16)
        Me.lblWICStatus.TabIndex = 20
        Me.lblWICStatus.Text = "WIC Category"
        Me.lblWICStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCertEndDate
        '
        Me.lblCertEndDate.Location = New System.Drawing.Point(8, 44)
        Me.lblCertEndDate.Name = "lblCertEndDate"
        Me.lblCertEndDate.Size = New System.Drawing.Size(116, 16)
        Me.lblCertEndDate.TabIndex = 21
        Me.lblCertEndDate.Text = "Certification End Date"
        Me.lblCertEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWicStatus
        '
        Me.cboWicStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWicStatus.Location = New System.Drawing.Point(128, 16)
        Me.cboWicStatus.Name = "cboWicStatus"
        Me.cboWicStatus.Size = New System.Drawing.Size(144, 21)
        Me.cboWicStatus.TabIndex = 1
        Me.cboWicStatus.Tag = "WicStatusCode"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(197, 258)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(116, 258)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 11
        Me.btnOk.Text = "OK"
        '
        'btnInitialContact
        '
        Me.btnInitialContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnInitialContact.Location = New System.Drawing.Point(8, 258)
        Me.btnInitialContact.Name = "btnInitialContact"
        Me.btnInitialContact.Size = New System.Drawing.Size(90, 23)
        Me.btnInitialContact.TabIndex = 10
        Me.btnInitialContact.Tag = "InitialContact"
        Me.btnInitialContact.Text = "&Initial Contact"
        '
        'uccCertificationEndDate
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccCertificationEndDate.Appearance = Appearance1
        Me.uccCertificationEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccCertificationEndDate.DateButtons.Add(CalendarCombo1)
        Me.uccCertificationEndDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccCertificationEndDate.Location = New System.Drawing.Point(128, 41)
        Me.uccCertificationEndDate.MonthScrollChange = 1
        Me.uccCertificationEndDate.Name = "uccCertificationEndDate"
        Me.uccCertificationEndDate.NonAutoSizeHeight = 24
        Me.uccCertificationEndDate.NullDateLabel = ""
        Me.uccCertificationEndDate.Size = New System.Drawing.Size(88, 21)
        Me.uccCertificationEndDate.TabIndex = 2
        Me.uccCertificationEndDate.Tag = "CertificationEndDate"
        Me.uccCertificationEndDate.Value = resources.GetObject("uccCertificationEndDate.Value")
        Me.uccCertificationEndDate.YearScrollChange = 1
        '
        'uccLMPStartDate
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccLMPStartDate.Appearance = Appearance2
        Me.uccLMPStartDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccLMPStartDate.DateButtons.Add(CalendarCombo2)
        Me.uccLMPStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccLMPStartDate.Location = New System.Drawing.Point(128, 88)
        Me.uccLMPStartDate.MonthScrollChange = 1
        Me.uccLMPStartDate.Name = "uccLMPStartDate"
        Me.uccLMPStartDate.NonAutoSizeHeight = 24
        Me.uccLMPStartDate.NullDateLabel = ""
        Me.uccLMPStartDate.Size = New System.Drawing.Size(88, 21)
        Me.uccLMPStartDate.TabIndex = 4
        Me.uccLMPStartDate.Tag = "LMPStartDate"
        Me.uccLMPStartDate.Value = resources.GetObject("uccLMPStartDate.Value")
        Me.uccLMPStartDate.YearScrollChange = 1
        '
        'uccExpectedDeliveryDate
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccExpectedDeliveryDate.Appearance = Appearance3
        Me.uccExpectedDeliveryDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccExpectedDeliveryDate.DateButtons.Add(CalendarCombo3)
        Me.uccExpectedDeliveryDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccExpectedDeliveryDate.Location = New System.Drawing.Point(128, 64)
        Me.uccExpectedDeliveryDate.MonthScrollChange = 1
        Me.uccExpectedDeliveryDate.Name = "uccExpectedDeliveryDate"
        Me.uccExpectedDeliveryDate.NonAutoSizeHeight = 24
        Me.uccExpectedDeliveryDate.NullDateLabel = ""
        Me.uccExpectedDeliveryDate.Size = New System.Drawing.Size(88, 21)
        Me.uccExpectedDeliveryDate.TabIndex = 3
        Me.uccExpectedDeliveryDate.Tag = "ExpectedDeliveryDate"
        Me.uccExpectedDeliveryDate.Value = resources.GetObject("uccExpectedDeliveryDate.Value")
        Me.uccExpectedDeliveryDate.YearScrollChange = 1
        '
        'lblExpectedDelivery
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.lblExpectedDelivery.Appearance = Appearance4
        Me.lblExpectedDelivery.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblExpectedDelivery.Location = New System.Drawing.Point(8, 68)
        Me.lblExpectedDelivery.Name = "lblExpectedDelivery"
        Me.lblExpectedDelivery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExpectedDelivery.Size = New System.Drawing.Size(116, 20)
        Me.lblExpectedDelivery.TabIndex = 22
        Me.lblExpectedDelivery.Text = "Expected Delivery"
        '
        'lblLMPStartDate
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.lblLMPStartDate.Appearance = Appearance5
        Me.lblLMPStartDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLMPStartDate.Location = New System.Drawing.Point(8, 92)
        Me.lblLMPStartDate.Name = "lblLMPStartDate"
        Me.lblLMPStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLMPStartDate.Size = New System.Drawing.Size(116, 23)
        Me.lblLMPStartDate.TabIndex = 23
        Me.lblLMPStartDate.Text = "LMP Start Date"
        '
        'uccActualDeliveryDate
        '
        Appearance8.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance8.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccActualDeliveryDate.Appearance = Appearance8
        Me.uccActualDeliveryDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccActualDeliveryDate.DateButtons.Add(CalendarCombo4)
        Me.uccActualDeliveryDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccActualDeliveryDate.Location = New System.Drawing.Point(128, 112)
        Me.uccActualDeliveryDate.MonthScrollChange = 1
        Me.uccActualDeliveryDate.Name = "uccActualDeliveryDate"
        Me.uccActualDeliveryDate.NonAutoSizeHeight = 24
        Me.uccActualDeliveryDate.NullDateLabel = ""
        Me.uccActualDeliveryDate.Size = New System.Drawing.Size(88, 21)
        Me.uccActualDeliveryDate.TabIndex = 5
        Me.uccActualDeliveryDate.Tag = "ActualDeliveryDate"
        Me.uccActualDeliveryDate.Value = resources.GetObject("uccActualDeliveryDate.Value")
        Me.uccActualDeliveryDate.YearScrollChange = 1
        '
        'lblActualDeliveryDate
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.lblActualDeliveryDate.Appearance = Appearance7
        Me.lblActualDeliveryDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblActualDeliveryDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActualDeliveryDate.Location = New System.Drawing.Point(8, 116)
        Me.lblActualDeliveryDate.Name = "lblActualDeliveryDate"
        Me.lblActualDeliveryDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblActualDeliveryDate.Size = New System.Drawing.Size(116, 18)
        Me.lblActualDeliveryDate.TabIndex = 24
        Me.lblActualDeliveryDate.Text = "Actual Delivery Date"
        '
        'cboBreastfeedAmount
        '
        Me.cboBreastfeedAmount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreastfeedAmount.Enabled = False
        Me.cboBreastfeedAmount.Location = New System.Drawing.Point(128, 136)
        Me.cboBreastfeedAmount.Name = "cboBreastfeedAmount"
        Me.cboBreastfeedAmount.Size = New System.Drawing.Size(144, 21)
        Me.cboBreastfeedAmount.TabIndex = 6
        Me.cboBreastfeedAmount.Tag = "BreastfeedingAmount"
        '
        'lblBreastfeedAmount
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.lblBreastfeedAmount.Appearance = Appearance6
        Me.lblBreastfeedAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBreastfeedAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBreastfeedAmount.Location = New System.Drawing.Point(-8, 140)
        Me.lblBreastfeedAmount.Name = "lblBreastfeedAmount"
        Me.lblBreastfeedAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBreastfeedAmount.Size = New System.Drawing.Size(132, 18)
        Me.lblBreastfeedAmount.TabIndex = 28
        Me.lblBreastfeedAmount.Text = "Breastfeeding Amount"
        '
        'grpNewPregnancy
        '
        Me.grpNewPregnancy.Controls.Add(Me.radNo)
        Me.grpNewPregnancy.Controls.Add(Me.radYes)
        Me.grpNewPregnancy.Location = New System.Drawing.Point(8, 188)
        Me.grpNewPregnancy.Name = "grpNewPregnancy"
        Me.grpNewPregnancy.Size = New System.Drawing.Size(264, 64)
        Me.grpNewPregnancy.TabIndex = 8
        Me.grpNewPregnancy.TabStop = False
        Me.grpNewPregnancy.Tag = "Id This a New Pregnancy"
        Me.grpNewPregnancy.Text = "Were you on WIC in this state during the pregnancy related to this postpartum cer" & _
            "tification?"
        '
        'radNo
        '
        Me.radNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radNo.Location = New System.Drawing.Point(152, 40)
        Me.radNo.Name = "radNo"
        Me.radNo.Size = New System.Drawing.Size(56, 16)
        Me.radNo.TabIndex = 10
        Me.radNo.TabStop = True
        Me.radNo.Text = "No"
        '
        'radYes
        '
        Me.radYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radYes.Location = New System.Drawing.Point(52, 40)
        Me.radYes.Name = "radYes"
        Me.radYes.Size = New System.Drawing.Size(64, 16)
        Me.radYes.TabIndex = 9
        Me.radYes.TabStop = True
        Me.radYes.Text = "Yes"
        '
        'ultratxtPriority
        '
        Me.ultratxtPriority.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ultratxtPriority.Location = New System.Drawing.Point(128, 160)
        Me.ultratxtPriority.MaxLength = 1
        Me.ultratxtPriority.Name = "ultratxtPriority"
        Me.ultratxtPriority.Size = New System.Drawing.Size(88, 20)
        Me.ultratxtPriority.TabIndex = 7
        Me.ultratxtPriority.Tag = "Priority"
        '
        'ultraLblPriority
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.ultraLblPriority.Appearance = Appearance9
        Me.ultraLblPriority.BackColorInternal = System.Drawing.Color.Transparent
        Me.ultraLblPriority.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraLblPriority.Location = New System.Drawing.Point(8, 164)
        Me.ultraLblPriority.Name = "ultraLblPriority"
        Me.ultraLblPriority.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ultraLblPriority.Size = New System.Drawing.Size(116, 18)
        Me.ultraLblPriority.TabIndex = 30
        Me.ultraLblPriority.Text = "Priority"
        '
        'frmVocCert
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(278, 290)
        Me.Controls.Add(Me.ultratxtPriority)
        Me.Controls.Add(Me.ultraLblPriority)
        Me.Controls.Add(Me.grpNewPregnancy)
        Me.Controls.Add(Me.lblBreastfeedAmount)
        Me.Controls.Add(Me.cboBreastfeedAmount)
        Me.Controls.Add(Me.uccActualDeliveryDate)
        Me.Controls.Add(Me.lblActualDeliveryDate)
        Me.Controls.Add(Me.lblLMPStartDate)
        Me.Controls.Add(Me.uccLMPStartDate)
        Me.Controls.Add(Me.uccExpectedDeliveryDate)
        Me.Controls.Add(Me.lblExpectedDelivery)
        Me.Controls.Add(Me.uccCertificationEndDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnInitialContact)
        Me.Controls.Add(Me.cboWicStatus)
        Me.Controls.Add(Me.lblCertEndDate)
        Me.Controls.Add(Me.lblWICStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\VOC_Certification_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVocCert"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VOC Certification"
        CType(Me.uccCertificationEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccLMPStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccExpectedDeliveryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccActualDeliveryDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNewPregnancy.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
