Partial Class frmViolation
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDateIdentified As System.Windows.Forms.Label
    Friend WithEvents lblDateOccurred As System.Windows.Forms.Label
    Friend WithEvents lblTypeOfViolation As System.Windows.Forms.Label
    Friend WithEvents lblSourceOfViolation As System.Windows.Forms.Label
    Friend WithEvents txtSourceOfViolation As System.Windows.Forms.TextBox
    Friend WithEvents lblStaffInitiatingAction As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblNumberofPointsTxt As System.Windows.Forms.Label
    Friend WithEvents uccDateIdentified As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccDateOccurred As WIC.Windows.Common.CalendarControl
    Friend WithEvents cboViolationType As System.Windows.Forms.ComboBox
    Friend WithEvents cboStaffMember As System.Windows.Forms.ComboBox
    Friend WithEvents txtNumberOfPoints As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViolation))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblDateIdentified = New System.Windows.Forms.Label
        Me.lblDateOccurred = New System.Windows.Forms.Label
        Me.lblTypeOfViolation = New System.Windows.Forms.Label
        Me.cboViolationType = New System.Windows.Forms.ComboBox
        Me.lblNumberofPointsTxt = New System.Windows.Forms.Label
        Me.lblSourceOfViolation = New System.Windows.Forms.Label
        Me.txtSourceOfViolation = New System.Windows.Forms.TextBox
        Me.lblStaffInitiatingAction = New System.Windows.Forms.Label
        Me.cboStaffMember = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccDateIdentified = New WIC.Windows.Common.CalendarControl
        Me.uccDateOccurred = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.txtNumberOfPoints = New System.Windows.Forms.MaskedTextBox
        CType(Me.uccDateIdentified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateOccurred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateIdentified
        '
        Me.lblDateIdentified.Location = New System.Drawing.Point(8, 12)
        Me.lblDateIdentified.Name = "lblDateIdentified"
        Me.lblDateIdentified.Size = New System.Drawing.Size(108, 23)
        Me.lblDateIdentified.TabIndex = 0
        Me.lblDateIdentified.Text = "Date Identified"
        Me.lblDateIdentified.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOccurred
        '
        Me.lblDateOccurred.Location = New System.Drawing.Point(288, 12)
        Me.lblDateOccurred.Name = "lblDateOccurred"
        Me.lblDateOccurred.Size = New System.Drawing.Size(80, 23)
        Me.lblDateOccurred.TabIndex = 0
        Me.lblDateOccurred.Text = "Date Occurred"
        Me.lblDateOccurred.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTypeOfViolation
        '
        Me.lblTypeOfViolation.Location = New System.Drawing.Point(8, 40)
        Me.lblTypeOfViolation.Name = "lblTypeOfViolation"
        Me.lblTypeOfViolation.Size = New System.Drawing.Size(108, 23)
        Me.lblTypeOfViolation.TabIndex = 0
        Me.lblTypeOfViolation.Text = "Type of Violation"
        Me.lblTypeOfViolation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboViolationType
        '
        Me.cboViolationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboViolationType.Location = New System.Drawing.Point(120, 40)
        Me.cboViolationType.Name = "cboViolationType"
        Me.cboViolationType.Size = New System.Drawing.Size(320, 21)
        Me.cboViolationType.TabIndex = 3
        Me.cboViolationType.Tag = "ViolationType"
        '
        'lblNumberofPointsTxt
        '
        Me.lblNumberofPointsTxt.Location = New System.Drawing.Point(444, 40)
        Me.lblNumberofPointsTxt.Name = "lblNumberofPointsTxt"
        Me.lblNumberofPointsTxt.Size = New System.Drawing.Size(92, 23)
        Me.lblNumberofPointsTxt.TabIndex = 0
        Me.lblNumberofPointsTxt.Text = "Number of Points"
        Me.lblNumberofPointsTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSourceOfViolation
        '
        Me.lblSourceOfViolation.Location = New System.Drawing.Point(8, 68)
        Me.lblSourceOfViolation.Name = "lblSourceOfViolation"
        Me.lblSourceOfViolation.Size = New System.Drawing.Size(108, 23)
        Me.lblSourceOfViolation.TabIndex = 0
        Me.lblSourceOfViolation.Text = "Source of Violation"
        Me.lblSourceOfViolation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSourceOfViolation
        '
        Me.txtSourceOfViolation.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSourceOfViolation.Location = New System.Drawing.Point(120, 68)
        Me.txtSourceOfViolation.MaxLength = 50
        Me.txtSourceOfViolation.Name = "txtSourceOfViolation"
        Me.txtSourceOfViolation.Size = New System.Drawing.Size(320, 20)
        Me.txtSourceOfViolation.TabIndex = 5
        Me.txtSourceOfViolation.Tag = "SourceOfViolation"
        '
        'lblStaffInitiatingAction
        '
        Me.lblStaffInitiatingAction.Location = New System.Drawing.Point(8, 96)
        Me.lblStaffInitiatingAction.Name = "lblStaffInitiatingAction"
        Me.lblStaffInitiatingAction.Size = New System.Drawing.Size(108, 23)
        Me.lblStaffInitiatingAction.TabIndex = 0
        Me.lblStaffInitiatingAction.Text = "Staff Initiating Action"
        Me.lblStaffInitiatingAction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStaffMember
        '
        Me.cboStaffMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMember.Location = New System.Drawing.Point(120, 96)
        Me.cboStaffMember.Name = "cboStaffMember"
        Me.cboStaffMember.Size = New System.Drawing.Size(148, 21)
        Me.cboStaffMember.TabIndex = 6
        Me.cboStaffMember.Tag = "Staff"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(500, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(420, 132)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'uccDateIdentified
        '
        Me.uccDateIdentified.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateIdentified.DateButtons.Add(DateButton1)
        Me.uccDateIdentified.Format = "MM/dd/yyyy"
        Me.uccDateIdentified.Location = New System.Drawing.Point(120, 12)
        Me.uccDateIdentified.Name = "uccDateIdentified"
        Me.uccDateIdentified.NonAutoSizeHeight = 23
        Me.uccDateIdentified.NullDateLabel = ""
        Me.uccDateIdentified.Size = New System.Drawing.Size(104, 21)
        Me.uccDateIdentified.SpinButtonIncrementValue = 0
        Me.uccDateIdentified.TabIndex = 1
        Me.uccDateIdentified.Tag = "DateIdentified"
        Me.uccDateIdentified.Value = CType(resources.GetObject("uccDateIdentified.Value"), Object)
        '
        'uccDateOccurred
        '
        Me.uccDateOccurred.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOccurred.DateButtons.Add(DateButton2)
        Me.uccDateOccurred.Format = "MM/dd/yyyy"
        Me.uccDateOccurred.Location = New System.Drawing.Point(372, 12)
        Me.uccDateOccurred.Name = "uccDateOccurred"
        Me.uccDateOccurred.NonAutoSizeHeight = 23
        Me.uccDateOccurred.NullDateLabel = ""
        Me.uccDateOccurred.Size = New System.Drawing.Size(104, 21)
        Me.uccDateOccurred.SpinButtonIncrementValue = 0
        Me.uccDateOccurred.TabIndex = 2
        Me.uccDateOccurred.Tag = "DateOccurred"
        Me.uccDateOccurred.Value = CType(resources.GetObject("uccDateOccurred.Value"), Object)
        '
        'txtNumberOfPoints
        '
        Me.txtNumberOfPoints.Enabled = True
        Me.txtNumberOfPoints.Location = New System.Drawing.Point(540, 40)
        Me.txtNumberOfPoints.Mask = "99"
        Me.txtNumberOfPoints.Name = "txtNumberOfPoints"
        Me.txtNumberOfPoints.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNumberOfPoints.Size = New System.Drawing.Size(32, 20)
        Me.txtNumberOfPoints.TabIndex = 4
        '
        'frmViolation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 162)
        Me.Controls.Add(Me.txtNumberOfPoints)
        Me.Controls.Add(Me.uccDateIdentified)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboStaffMember)
        Me.Controls.Add(Me.lblStaffInitiatingAction)
        Me.Controls.Add(Me.txtSourceOfViolation)
        Me.Controls.Add(Me.lblSourceOfViolation)
        Me.Controls.Add(Me.lblNumberofPointsTxt)
        Me.Controls.Add(Me.cboViolationType)
        Me.Controls.Add(Me.lblTypeOfViolation)
        Me.Controls.Add(Me.lblDateOccurred)
        Me.Controls.Add(Me.lblDateIdentified)
        Me.Controls.Add(Me.uccDateOccurred)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViolation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.uccDateIdentified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateOccurred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
