<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSanction
    Inherits WIC.Windows.Vendor.frmDialogBase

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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSanction))
        Me.lblDateSanctionOccurred = New System.Windows.Forms.Label
        Me.cboSanctionType = New System.Windows.Forms.ComboBox
        Me.lblSanctionType = New System.Windows.Forms.Label
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.lblStaffInitiatingSanction = New System.Windows.Forms.Label
        Me.lblAmountAssessed = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccDateSanctionOccurred = New WIC.Windows.Common.CalendarControl
        Me.umeAmountAssessed = New WIC.Windows.Common.UltraNumericEditorControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblSanctionCategory = New System.Windows.Forms.Label
        Me.cboSanctionCategory = New System.Windows.Forms.ComboBox
        Me.lblApply = New System.Windows.Forms.Label
        Me.mtbSanctionPoints = New System.Windows.Forms.MaskedTextBox
        Me.lblSanctionPointsFor = New System.Windows.Forms.Label
        Me.mtbSanctionDays = New System.Windows.Forms.MaskedTextBox
        Me.lblDays = New System.Windows.Forms.Label
        CType(Me.uccDateSanctionOccurred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umeAmountAssessed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateSanctionOccurred
        '
        Me.lblDateSanctionOccurred.Location = New System.Drawing.Point(12, 42)
        Me.lblDateSanctionOccurred.Name = "lblDateSanctionOccurred"
        Me.lblDateSanctionOccurred.Size = New System.Drawing.Size(128, 23)
        Me.lblDateSanctionOccurred.TabIndex = 0
        Me.lblDateSanctionOccurred.Text = "Date Sanction Occurred"
        Me.lblDateSanctionOccurred.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSanctionType
        '
        Me.cboSanctionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSanctionType.Location = New System.Drawing.Point(144, 70)
        Me.cboSanctionType.Name = "cboSanctionType"
        Me.cboSanctionType.Size = New System.Drawing.Size(228, 21)
        Me.cboSanctionType.TabIndex = 2
        Me.cboSanctionType.Tag = "SanctionType"
        '
        'lblSanctionType
        '
        Me.lblSanctionType.Location = New System.Drawing.Point(12, 70)
        Me.lblSanctionType.Name = "lblSanctionType"
        Me.lblSanctionType.Size = New System.Drawing.Size(128, 23)
        Me.lblSanctionType.TabIndex = 2
        Me.lblSanctionType.Text = "Sanction Type"
        Me.lblSanctionType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStaffMember
        '
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.Location = New System.Drawing.Point(144, 98)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(128, 21)
        Me.cboStaffMember.TabIndex = 3
        Me.cboStaffMember.Tag = "Staff"
        '
        'lblStaffInitiatingSanction
        '
        Me.lblStaffInitiatingSanction.Location = New System.Drawing.Point(12, 98)
        Me.lblStaffInitiatingSanction.Name = "lblStaffInitiatingSanction"
        Me.lblStaffInitiatingSanction.Size = New System.Drawing.Size(128, 23)
        Me.lblStaffInitiatingSanction.TabIndex = 4
        Me.lblStaffInitiatingSanction.Text = "Staff Initiating Sanction"
        Me.lblStaffInitiatingSanction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAmountAssessed
        '
        Me.lblAmountAssessed.Location = New System.Drawing.Point(12, 126)
        Me.lblAmountAssessed.Name = "lblAmountAssessed"
        Me.lblAmountAssessed.Size = New System.Drawing.Size(128, 23)
        Me.lblAmountAssessed.TabIndex = 6
        Me.lblAmountAssessed.Text = "Claim Assessed"
        Me.lblAmountAssessed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(297, 191)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(217, 191)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'uccDateSanctionOccurred
        '
        Me.uccDateSanctionOccurred.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateSanctionOccurred.DateButtons.Add(DateButton1)
        Me.uccDateSanctionOccurred.Location = New System.Drawing.Point(144, 42)
        Me.uccDateSanctionOccurred.Name = "uccDateSanctionOccurred"
        Me.uccDateSanctionOccurred.NonAutoSizeHeight = 23
        Me.uccDateSanctionOccurred.NullDateLabel = ""
        Me.uccDateSanctionOccurred.Size = New System.Drawing.Size(100, 21)
        Me.uccDateSanctionOccurred.TabIndex = 1
        Me.uccDateSanctionOccurred.Tag = "DateOccurred"
        Me.uccDateSanctionOccurred.Value = resources.GetObject("uccDateSanctionOccurred.Value")
        '
        'umeAmountAssessed
        '
        Me.umeAmountAssessed.Location = New System.Drawing.Point(144, 126)
        Me.umeAmountAssessed.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.umeAmountAssessed.MaskInput = "$nn,nnn.nn"
        Me.umeAmountAssessed.Name = "umeAmountAssessed"
        Me.umeAmountAssessed.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.umeAmountAssessed.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAmountAssessed.Size = New System.Drawing.Size(96, 21)
        Me.umeAmountAssessed.TabIndex = 4
        Me.umeAmountAssessed.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeAmountAssessed.Tag = "Amount"
        '
        'lblSanctionCategory
        '
        Me.lblSanctionCategory.Location = New System.Drawing.Point(12, 15)
        Me.lblSanctionCategory.Name = "lblSanctionCategory"
        Me.lblSanctionCategory.Size = New System.Drawing.Size(128, 23)
        Me.lblSanctionCategory.TabIndex = 7
        Me.lblSanctionCategory.Text = "Sanction Category"
        Me.lblSanctionCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSanctionCategory
        '
        Me.cboSanctionCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSanctionCategory.Location = New System.Drawing.Point(144, 15)
        Me.cboSanctionCategory.Name = "cboSanctionCategory"
        Me.cboSanctionCategory.Size = New System.Drawing.Size(128, 21)
        Me.cboSanctionCategory.TabIndex = 0
        Me.cboSanctionCategory.Tag = "Sanction Category"
        '
        'lblApply
        '
        Me.lblApply.Location = New System.Drawing.Point(12, 152)
        Me.lblApply.Name = "lblApply"
        Me.lblApply.Size = New System.Drawing.Size(128, 23)
        Me.lblApply.TabIndex = 8
        Me.lblApply.Text = "Apply"
        Me.lblApply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mtbSanctionPoints
        '
        Me.mtbSanctionPoints.Location = New System.Drawing.Point(144, 154)
        Me.mtbSanctionPoints.Mask = "99"
        Me.mtbSanctionPoints.Name = "mtbSanctionPoints"
        Me.mtbSanctionPoints.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtbSanctionPoints.Size = New System.Drawing.Size(23, 20)
        Me.mtbSanctionPoints.TabIndex = 5
        Me.mtbSanctionPoints.Tag = "SanctionPoints"
        Me.mtbSanctionPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSanctionPointsFor
        '
        Me.lblSanctionPointsFor.AutoSize = True
        Me.lblSanctionPointsFor.Location = New System.Drawing.Point(173, 157)
        Me.lblSanctionPointsFor.Name = "lblSanctionPointsFor"
        Me.lblSanctionPointsFor.Size = New System.Drawing.Size(96, 13)
        Me.lblSanctionPointsFor.TabIndex = 10
        Me.lblSanctionPointsFor.Text = "Sanction Points for"
        '
        'mtbSanctionDays
        '
        Me.mtbSanctionDays.Enabled = False
        Me.mtbSanctionDays.Location = New System.Drawing.Point(275, 154)
        Me.mtbSanctionDays.Mask = "999"
        Me.mtbSanctionDays.Name = "mtbSanctionDays"
        Me.mtbSanctionDays.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtbSanctionDays.Size = New System.Drawing.Size(25, 20)
        Me.mtbSanctionDays.TabIndex = 6
        Me.mtbSanctionDays.Tag = "SanctionDays"
        Me.mtbSanctionDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(306, 157)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(31, 13)
        Me.lblDays.TabIndex = 12
        Me.lblDays.Text = "Days"
        '
        'frmSanction
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(380, 222)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.mtbSanctionDays)
        Me.Controls.Add(Me.lblSanctionPointsFor)
        Me.Controls.Add(Me.mtbSanctionPoints)
        Me.Controls.Add(Me.lblApply)
        Me.Controls.Add(Me.cboSanctionCategory)
        Me.Controls.Add(Me.lblSanctionCategory)
        Me.Controls.Add(Me.umeAmountAssessed)
        Me.Controls.Add(Me.uccDateSanctionOccurred)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblAmountAssessed)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.lblStaffInitiatingSanction)
        Me.Controls.Add(Me.cboSanctionType)
        Me.Controls.Add(Me.lblSanctionType)
        Me.Controls.Add(Me.lblDateSanctionOccurred)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSanction"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.uccDateSanctionOccurred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umeAmountAssessed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDateSanctionOccurred As System.Windows.Forms.Label
    Friend WithEvents cboSanctionType As System.Windows.Forms.ComboBox
    Friend WithEvents lblSanctionType As System.Windows.Forms.Label
    Friend WithEvents lblStaffInitiatingSanction As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblAmountAssessed As System.Windows.Forms.Label
    Friend WithEvents uccDateSanctionOccurred As WIC.Windows.Common.CalendarControl
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents umeAmountAssessed As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblSanctionCategory As System.Windows.Forms.Label
    Friend WithEvents cboSanctionCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblApply As System.Windows.Forms.Label
    Friend WithEvents mtbSanctionPoints As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblSanctionPointsFor As System.Windows.Forms.Label
    Friend WithEvents mtbSanctionDays As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
