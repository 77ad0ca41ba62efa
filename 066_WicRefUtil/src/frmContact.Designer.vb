<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContact
  Inherits DRALENIA.BPDS.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim uccDateOfBirth_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
    Me.gbName = New System.Windows.Forms.GroupBox()
    Me.cboSuffix = New System.Windows.Forms.ComboBox()
    Me.lblSuffix = New System.Windows.Forms.Label()
    Me.mtbSSN = New System.Windows.Forms.MaskedTextBox()
    Me.lblSSN = New System.Windows.Forms.Label()
    Me.uccDateOfBirth = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
    Me.lblDateOfBirth = New System.Windows.Forms.Label()
    Me.txtLastName = New System.Windows.Forms.TextBox()
    Me.lblLastName = New System.Windows.Forms.Label()
    Me.txtMiddleInitial = New System.Windows.Forms.TextBox()
    Me.lblMiddleInitial = New System.Windows.Forms.Label()
    Me.txtFirstName = New System.Windows.Forms.TextBox()
    Me.lblFirstName = New System.Windows.Forms.Label()
    Me.cboSalutation = New System.Windows.Forms.ComboBox()
    Me.lblSalutation = New System.Windows.Forms.Label()
    Me.gbNumbers = New System.Windows.Forms.GroupBox()
    Me.mtbFaxLine = New System.Windows.Forms.MaskedTextBox()
    Me.mtbCellPhone = New System.Windows.Forms.MaskedTextBox()
    Me.lblExt = New System.Windows.Forms.Label()
    Me.txtExtension = New System.Windows.Forms.TextBox()
    Me.mtbTelephone = New System.Windows.Forms.MaskedTextBox()
    Me.lblFaxLine = New System.Windows.Forms.Label()
    Me.lblCellPhone = New System.Windows.Forms.Label()
    Me.lblTelephone = New System.Windows.Forms.Label()
    Me.gbEMail = New System.Windows.Forms.GroupBox()
    Me.txtEMailAddress2 = New System.Windows.Forms.TextBox()
    Me.lblEMailAddress2 = New System.Windows.Forms.Label()
    Me.txtEMailAddress1 = New System.Windows.Forms.TextBox()
    Me.lblEMailAddress1 = New System.Windows.Forms.Label()
    Me.gbOtherInfo = New System.Windows.Forms.GroupBox()
    Me.txtNumberNonWICStores = New System.Windows.Forms.TextBox()
    Me.lblNumberNonWICStores = New System.Windows.Forms.Label()
    Me.txtNumberWICStores = New System.Windows.Forms.TextBox()
    Me.lblNumberWICStores = New System.Windows.Forms.Label()
    Me.btnOK = New System.Windows.Forms.Button()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.gbName.SuspendLayout()
    CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gbNumbers.SuspendLayout()
    Me.gbEMail.SuspendLayout()
    Me.gbOtherInfo.SuspendLayout()
    Me.SuspendLayout()
    '
    'gbName
    '
    Me.gbName.Controls.Add(Me.cboSuffix)
    Me.gbName.Controls.Add(Me.lblSuffix)
    Me.gbName.Controls.Add(Me.mtbSSN)
    Me.gbName.Controls.Add(Me.lblSSN)
    Me.gbName.Controls.Add(Me.uccDateOfBirth)
    Me.gbName.Controls.Add(Me.lblDateOfBirth)
    Me.gbName.Controls.Add(Me.txtLastName)
    Me.gbName.Controls.Add(Me.lblLastName)
    Me.gbName.Controls.Add(Me.txtMiddleInitial)
    Me.gbName.Controls.Add(Me.lblMiddleInitial)
    Me.gbName.Controls.Add(Me.txtFirstName)
    Me.gbName.Controls.Add(Me.lblFirstName)
    Me.gbName.Controls.Add(Me.cboSalutation)
    Me.gbName.Controls.Add(Me.lblSalutation)
    Me.gbName.Location = New System.Drawing.Point(12, 3)
    Me.gbName.Name = "gbName"
    Me.gbName.Size = New System.Drawing.Size(305, 204)
    Me.gbName.TabIndex = 0
    Me.gbName.TabStop = False
    Me.gbName.Text = "Name"
    '
    'cboSuffix
    '
    Me.cboSuffix.FormattingEnabled = True
    Me.cboSuffix.Items.AddRange(New Object() {"", "JR", "SR", "II", "III", "IV", "V", "PHD"})
    Me.cboSuffix.Location = New System.Drawing.Point(92, 121)
    Me.cboSuffix.Name = "cboSuffix"
    Me.cboSuffix.Size = New System.Drawing.Size(61, 21)
    Me.cboSuffix.TabIndex = 4
    Me.cboSuffix.Tag = "Salutation"
    '
    'lblSuffix
    '
    Me.lblSuffix.Location = New System.Drawing.Point(10, 123)
    Me.lblSuffix.Name = "lblSuffix"
    Me.lblSuffix.Size = New System.Drawing.Size(76, 16)
    Me.lblSuffix.TabIndex = 26
    Me.lblSuffix.Text = "Suffix"
    Me.lblSuffix.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'mtbSSN
    '
    Me.mtbSSN.Location = New System.Drawing.Point(92, 174)
    Me.mtbSSN.Mask = "000-00-0000"
    Me.mtbSSN.Name = "mtbSSN"
    Me.mtbSSN.Size = New System.Drawing.Size(70, 20)
    Me.mtbSSN.TabIndex = 6
    Me.mtbSSN.Tag = "SSN"
    '
    'lblSSN
    '
    Me.lblSSN.Location = New System.Drawing.Point(10, 176)
    Me.lblSSN.Name = "lblSSN"
    Me.lblSSN.Size = New System.Drawing.Size(76, 16)
    Me.lblSSN.TabIndex = 24
    Me.lblSSN.Text = "SSN"
    Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'uccDateOfBirth
    '
    Me.uccDateOfBirth.BackColor = System.Drawing.SystemColors.Window
    Me.uccDateOfBirth.DateButtons.Add(uccDateOfBirth_DateButton1)
    Me.uccDateOfBirth.Format = "MM/dd/yyyy"
    Me.uccDateOfBirth.Location = New System.Drawing.Point(92, 148)
    Me.uccDateOfBirth.Name = "uccDateOfBirth"
    Me.uccDateOfBirth.NonAutoSizeHeight = 24
    Me.uccDateOfBirth.NullDateLabel = ""
    Me.uccDateOfBirth.Size = New System.Drawing.Size(86, 21)
    Me.uccDateOfBirth.TabIndex = 5
    Me.uccDateOfBirth.Tag = "DateOfBirth"
    Me.uccDateOfBirth.Value = ""
    '
    'lblDateOfBirth
    '
    Me.lblDateOfBirth.Location = New System.Drawing.Point(10, 150)
    Me.lblDateOfBirth.Name = "lblDateOfBirth"
    Me.lblDateOfBirth.Size = New System.Drawing.Size(76, 16)
    Me.lblDateOfBirth.TabIndex = 22
    Me.lblDateOfBirth.Text = "Date Of Birth"
    Me.lblDateOfBirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtLastName
    '
    Me.txtLastName.Location = New System.Drawing.Point(92, 95)
    Me.txtLastName.MaxLength = 20
    Me.txtLastName.Name = "txtLastName"
    Me.txtLastName.Size = New System.Drawing.Size(184, 20)
    Me.txtLastName.TabIndex = 3
    Me.txtLastName.Tag = "LastName"
    '
    'lblLastName
    '
    Me.lblLastName.Location = New System.Drawing.Point(10, 97)
    Me.lblLastName.Name = "lblLastName"
    Me.lblLastName.Size = New System.Drawing.Size(76, 16)
    Me.lblLastName.TabIndex = 14
    Me.lblLastName.Text = "Last Name"
    Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtMiddleInitial
    '
    Me.txtMiddleInitial.Location = New System.Drawing.Point(92, 70)
    Me.txtMiddleInitial.MaxLength = 1
    Me.txtMiddleInitial.Name = "txtMiddleInitial"
    Me.txtMiddleInitial.Size = New System.Drawing.Size(24, 20)
    Me.txtMiddleInitial.TabIndex = 2
    Me.txtMiddleInitial.Tag = "MiddleInitial"
    '
    'lblMiddleInitial
    '
    Me.lblMiddleInitial.Location = New System.Drawing.Point(10, 72)
    Me.lblMiddleInitial.Name = "lblMiddleInitial"
    Me.lblMiddleInitial.Size = New System.Drawing.Size(76, 16)
    Me.lblMiddleInitial.TabIndex = 12
    Me.lblMiddleInitial.Text = "Middle Initial"
    Me.lblMiddleInitial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtFirstName
    '
    Me.txtFirstName.Location = New System.Drawing.Point(92, 45)
    Me.txtFirstName.MaxLength = 20
    Me.txtFirstName.Name = "txtFirstName"
    Me.txtFirstName.Size = New System.Drawing.Size(184, 20)
    Me.txtFirstName.TabIndex = 1
    Me.txtFirstName.Tag = "FirstName"
    '
    'lblFirstName
    '
    Me.lblFirstName.Location = New System.Drawing.Point(10, 47)
    Me.lblFirstName.Name = "lblFirstName"
    Me.lblFirstName.Size = New System.Drawing.Size(76, 16)
    Me.lblFirstName.TabIndex = 10
    Me.lblFirstName.Text = "First Name"
    Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cboSalutation
    '
    Me.cboSalutation.FormattingEnabled = True
    Me.cboSalutation.Items.AddRange(New Object() {"", "MR", "MRS", "MS", "DR"})
    Me.cboSalutation.Location = New System.Drawing.Point(92, 19)
    Me.cboSalutation.Name = "cboSalutation"
    Me.cboSalutation.Size = New System.Drawing.Size(61, 21)
    Me.cboSalutation.TabIndex = 0
    Me.cboSalutation.Tag = "Salutation"
    '
    'lblSalutation
    '
    Me.lblSalutation.Location = New System.Drawing.Point(10, 21)
    Me.lblSalutation.Name = "lblSalutation"
    Me.lblSalutation.Size = New System.Drawing.Size(76, 16)
    Me.lblSalutation.TabIndex = 8
    Me.lblSalutation.Text = "Salutation"
    Me.lblSalutation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'gbNumbers
    '
    Me.gbNumbers.Controls.Add(Me.mtbFaxLine)
    Me.gbNumbers.Controls.Add(Me.mtbCellPhone)
    Me.gbNumbers.Controls.Add(Me.lblExt)
    Me.gbNumbers.Controls.Add(Me.txtExtension)
    Me.gbNumbers.Controls.Add(Me.mtbTelephone)
    Me.gbNumbers.Controls.Add(Me.lblFaxLine)
    Me.gbNumbers.Controls.Add(Me.lblCellPhone)
    Me.gbNumbers.Controls.Add(Me.lblTelephone)
    Me.gbNumbers.Location = New System.Drawing.Point(12, 213)
    Me.gbNumbers.Name = "gbNumbers"
    Me.gbNumbers.Size = New System.Drawing.Size(305, 92)
    Me.gbNumbers.TabIndex = 1
    Me.gbNumbers.TabStop = False
    Me.gbNumbers.Text = "Numbers"
    '
    'mtbFaxLine
    '
    Me.mtbFaxLine.Location = New System.Drawing.Point(89, 65)
    Me.mtbFaxLine.Mask = "(999) 000-0000"
    Me.mtbFaxLine.Name = "mtbFaxLine"
    Me.mtbFaxLine.Size = New System.Drawing.Size(86, 20)
    Me.mtbFaxLine.TabIndex = 3
    Me.mtbFaxLine.Tag = "FaxLine"
    '
    'mtbCellPhone
    '
    Me.mtbCellPhone.Location = New System.Drawing.Point(89, 41)
    Me.mtbCellPhone.Mask = "(999) 000-0000"
    Me.mtbCellPhone.Name = "mtbCellPhone"
    Me.mtbCellPhone.Size = New System.Drawing.Size(86, 20)
    Me.mtbCellPhone.TabIndex = 2
    Me.mtbCellPhone.Tag = "CellNumber"
    '
    'lblExt
    '
    Me.lblExt.AutoSize = True
    Me.lblExt.Location = New System.Drawing.Point(185, 19)
    Me.lblExt.Name = "lblExt"
    Me.lblExt.Size = New System.Drawing.Size(22, 13)
    Me.lblExt.TabIndex = 23
    Me.lblExt.Text = "Ext"
    '
    'txtExtension
    '
    Me.txtExtension.Location = New System.Drawing.Point(213, 16)
    Me.txtExtension.MaxLength = 8
    Me.txtExtension.Name = "txtExtension"
    Me.txtExtension.Size = New System.Drawing.Size(60, 20)
    Me.txtExtension.TabIndex = 1
    Me.txtExtension.Tag = "Extension"
    '
    'mtbTelephone
    '
    Me.mtbTelephone.Location = New System.Drawing.Point(89, 17)
    Me.mtbTelephone.Mask = "(999) 000-0000"
    Me.mtbTelephone.Name = "mtbTelephone"
    Me.mtbTelephone.Size = New System.Drawing.Size(86, 20)
    Me.mtbTelephone.TabIndex = 0
    Me.mtbTelephone.Tag = "Telephone"
    '
    'lblFaxLine
    '
    Me.lblFaxLine.Location = New System.Drawing.Point(7, 69)
    Me.lblFaxLine.Name = "lblFaxLine"
    Me.lblFaxLine.Size = New System.Drawing.Size(76, 16)
    Me.lblFaxLine.TabIndex = 20
    Me.lblFaxLine.Text = "Fax Line"
    Me.lblFaxLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblCellPhone
    '
    Me.lblCellPhone.Location = New System.Drawing.Point(7, 43)
    Me.lblCellPhone.Name = "lblCellPhone"
    Me.lblCellPhone.Size = New System.Drawing.Size(76, 16)
    Me.lblCellPhone.TabIndex = 19
    Me.lblCellPhone.Text = "Cell Phone"
    Me.lblCellPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblTelephone
    '
    Me.lblTelephone.Location = New System.Drawing.Point(7, 17)
    Me.lblTelephone.Name = "lblTelephone"
    Me.lblTelephone.Size = New System.Drawing.Size(76, 16)
    Me.lblTelephone.TabIndex = 18
    Me.lblTelephone.Text = "Telephone"
    Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'gbEMail
    '
    Me.gbEMail.Controls.Add(Me.txtEMailAddress2)
    Me.gbEMail.Controls.Add(Me.lblEMailAddress2)
    Me.gbEMail.Controls.Add(Me.txtEMailAddress1)
    Me.gbEMail.Controls.Add(Me.lblEMailAddress1)
    Me.gbEMail.Location = New System.Drawing.Point(12, 311)
    Me.gbEMail.Name = "gbEMail"
    Me.gbEMail.Size = New System.Drawing.Size(305, 69)
    Me.gbEMail.TabIndex = 2
    Me.gbEMail.TabStop = False
    Me.gbEMail.Text = "e-Mail"
    '
    'txtEMailAddress2
    '
    Me.txtEMailAddress2.Location = New System.Drawing.Point(89, 41)
    Me.txtEMailAddress2.MaxLength = 20
    Me.txtEMailAddress2.Name = "txtEMailAddress2"
    Me.txtEMailAddress2.Size = New System.Drawing.Size(207, 20)
    Me.txtEMailAddress2.TabIndex = 1
    '
    'lblEMailAddress2
    '
    Me.lblEMailAddress2.Location = New System.Drawing.Point(7, 42)
    Me.lblEMailAddress2.Name = "lblEMailAddress2"
    Me.lblEMailAddress2.Size = New System.Drawing.Size(76, 16)
    Me.lblEMailAddress2.TabIndex = 18
    Me.lblEMailAddress2.Text = "Address 2"
    Me.lblEMailAddress2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtEMailAddress1
    '
    Me.txtEMailAddress1.Location = New System.Drawing.Point(89, 15)
    Me.txtEMailAddress1.MaxLength = 20
    Me.txtEMailAddress1.Name = "txtEMailAddress1"
    Me.txtEMailAddress1.Size = New System.Drawing.Size(207, 20)
    Me.txtEMailAddress1.TabIndex = 0
    '
    'lblEMailAddress1
    '
    Me.lblEMailAddress1.Location = New System.Drawing.Point(7, 16)
    Me.lblEMailAddress1.Name = "lblEMailAddress1"
    Me.lblEMailAddress1.Size = New System.Drawing.Size(76, 16)
    Me.lblEMailAddress1.TabIndex = 16
    Me.lblEMailAddress1.Text = "Address 1"
    Me.lblEMailAddress1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'gbOtherInfo
    '
    Me.gbOtherInfo.Controls.Add(Me.txtNumberNonWICStores)
    Me.gbOtherInfo.Controls.Add(Me.lblNumberNonWICStores)
    Me.gbOtherInfo.Controls.Add(Me.txtNumberWICStores)
    Me.gbOtherInfo.Controls.Add(Me.lblNumberWICStores)
    Me.gbOtherInfo.Location = New System.Drawing.Point(12, 386)
    Me.gbOtherInfo.Name = "gbOtherInfo"
    Me.gbOtherInfo.Size = New System.Drawing.Size(305, 71)
    Me.gbOtherInfo.TabIndex = 3
    Me.gbOtherInfo.TabStop = False
    Me.gbOtherInfo.Text = "Other Info"
    '
    'txtNumberNonWICStores
    '
    Me.txtNumberNonWICStores.Location = New System.Drawing.Point(108, 45)
    Me.txtNumberNonWICStores.MaxLength = 4
    Me.txtNumberNonWICStores.Name = "txtNumberNonWICStores"
    Me.txtNumberNonWICStores.Size = New System.Drawing.Size(49, 20)
    Me.txtNumberNonWICStores.TabIndex = 1
    '
    'lblNumberNonWICStores
    '
    Me.lblNumberNonWICStores.Location = New System.Drawing.Point(7, 46)
    Me.lblNumberNonWICStores.Name = "lblNumberNonWICStores"
    Me.lblNumberNonWICStores.Size = New System.Drawing.Size(95, 16)
    Me.lblNumberNonWICStores.TabIndex = 20
    Me.lblNumberNonWICStores.Text = "# Non-WIC Stores"
    Me.lblNumberNonWICStores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtNumberWICStores
    '
    Me.txtNumberWICStores.Location = New System.Drawing.Point(108, 19)
    Me.txtNumberWICStores.MaxLength = 4
    Me.txtNumberWICStores.Name = "txtNumberWICStores"
    Me.txtNumberWICStores.Size = New System.Drawing.Size(49, 20)
    Me.txtNumberWICStores.TabIndex = 0
    '
    'lblNumberWICStores
    '
    Me.lblNumberWICStores.Location = New System.Drawing.Point(7, 20)
    Me.lblNumberWICStores.Name = "lblNumberWICStores"
    Me.lblNumberWICStores.Size = New System.Drawing.Size(95, 16)
    Me.lblNumberWICStores.TabIndex = 18
    Me.lblNumberWICStores.Text = "# WIC Stores"
    Me.lblNumberWICStores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'btnOK
    '
    Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnOK.Location = New System.Drawing.Point(154, 483)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 10
    Me.btnOK.Text = "OK"
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnCancel.Location = New System.Drawing.Point(242, 483)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 11
    Me.btnCancel.Text = "Cancel"
    '
    'frmContact
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.ClientSize = New System.Drawing.Size(329, 518)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.gbOtherInfo)
    Me.Controls.Add(Me.gbEMail)
    Me.Controls.Add(Me.gbNumbers)
    Me.Controls.Add(Me.gbName)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmContact"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Contact"
    Me.gbName.ResumeLayout(False)
    Me.gbName.PerformLayout()
    CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gbNumbers.ResumeLayout(False)
    Me.gbNumbers.PerformLayout()
    Me.gbEMail.ResumeLayout(False)
    Me.gbEMail.PerformLayout()
    Me.gbOtherInfo.ResumeLayout(False)
    Me.gbOtherInfo.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents gbName As System.Windows.Forms.GroupBox
  Friend WithEvents txtLastName As System.Windows.Forms.TextBox
  Friend WithEvents lblLastName As System.Windows.Forms.Label
  Friend WithEvents txtMiddleInitial As System.Windows.Forms.TextBox
  Friend WithEvents lblMiddleInitial As System.Windows.Forms.Label
  Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
  Friend WithEvents lblFirstName As System.Windows.Forms.Label
  Friend WithEvents cboSalutation As System.Windows.Forms.ComboBox
  Friend WithEvents lblSalutation As System.Windows.Forms.Label
  Friend WithEvents gbNumbers As System.Windows.Forms.GroupBox
  Friend WithEvents mtbFaxLine As System.Windows.Forms.MaskedTextBox
  Friend WithEvents mtbCellPhone As System.Windows.Forms.MaskedTextBox
  Friend WithEvents lblExt As Label
  Friend WithEvents txtExtension As TextBox
  Friend WithEvents mtbTelephone As MaskedTextBox
  Friend WithEvents lblFaxLine As Label
  Friend WithEvents lblCellPhone As Label
  Friend WithEvents lblTelephone As Label
  Friend WithEvents gbEMail As GroupBox
  Friend WithEvents txtEMailAddress2 As TextBox
  Friend WithEvents lblEMailAddress2 As Label
  Friend WithEvents txtEMailAddress1 As TextBox
  Friend WithEvents lblEMailAddress1 As Label
  Friend WithEvents gbOtherInfo As GroupBox
  Friend WithEvents lblDateOfBirth As Label
  Friend WithEvents mtbSSN As MaskedTextBox
  Friend WithEvents lblSSN As Label
  Friend WithEvents uccDateOfBirth As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
  Friend WithEvents txtNumberWICStores As TextBox
  Friend WithEvents lblNumberWICStores As Label
  Friend WithEvents txtNumberNonWICStores As TextBox
  Friend WithEvents lblNumberNonWICStores As Label
  Friend WithEvents btnOK As Button
  Friend WithEvents btnCancel As Button
  Friend WithEvents cboSuffix As ComboBox
  Friend WithEvents lblSuffix As Label
End Class
