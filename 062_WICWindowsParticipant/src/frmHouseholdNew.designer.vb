Partial Class frmHouseholdNew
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
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHouseholdNew))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpHouseholdLanguage = New System.Windows.Forms.GroupBox
        Me.chkLanguage2Spoken = New System.Windows.Forms.CheckBox
        Me.chkLanguage2Read = New System.Windows.Forms.CheckBox
        Me.chkLanguage1Spoken = New System.Windows.Forms.CheckBox
        Me.chkLanguage1Read = New System.Windows.Forms.CheckBox
        Me.cboLanguage2 = New System.Windows.Forms.ComboBox
        Me.cboLanguage1 = New System.Windows.Forms.ComboBox
        Me.lblLanguage2 = New System.Windows.Forms.Label
        Me.lblLanguage1 = New System.Windows.Forms.Label
        Me.chkNeedInterpreter = New System.Windows.Forms.CheckBox
        Me.cboReason = New System.Windows.Forms.ComboBox
        Me.lblReason = New System.Windows.Forms.Label
        Me.lblResidenceState = New System.Windows.Forms.Label
        Me.grpMailAddr = New System.Windows.Forms.GroupBox
        Me.umeMailingZip = New Wic.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeMailingState = New Wic.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.lblMailZip = New System.Windows.Forms.Label
        Me.lblMailState = New System.Windows.Forms.Label
        Me.txtMailingCity = New System.Windows.Forms.TextBox
        Me.lblMailCity = New System.Windows.Forms.Label
        Me.txtMailingAddress = New System.Windows.Forms.TextBox
        Me.lblMailAddr = New System.Windows.Forms.Label
        Me.btnSameAsResidence = New System.Windows.Forms.Button
        Me.cboResidenceCity = New System.Windows.Forms.ComboBox
        Me.cboResidenceCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.lblResidenceZip = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtResidenceAddress = New System.Windows.Forms.TextBox
        Me.lblResidenceAddr = New System.Windows.Forms.Label
        Me.txtComment2 = New System.Windows.Forms.TextBox
        Me.lblTelephone1 = New System.Windows.Forms.Label
        Me.txtComment1 = New System.Windows.Forms.TextBox
        Me.lblComment2 = New System.Windows.Forms.Label
        Me.lblComment1 = New System.Windows.Forms.Label
        Me.lblTelephone2 = New System.Windows.Forms.Label
        Me.lblHeardaboutWIC = New System.Windows.Forms.Label
        Me.umeResidenceState = New Wic.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeResidenceZip = New Wic.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeTelephone1 = New Wic.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.umeTelephone2 = New Wic.Windows.Common.UltraMaskedEditControl(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ucboHeardAboutWIC = New Wic.Windows.Common.HaloSafe.UltraCombo
        Me.grpAuthorizedRepresentative = New System.Windows.Forms.GroupBox
        Me.ucboRegisterToVote = New Wic.Windows.Common.HaloSafe.UltraCombo
        Me.lblRegisterToVote = New Infragistics.Win.Misc.UltraLabel
        Me.ucboEducationLevel = New Wic.Windows.Common.HaloSafe.UltraCombo
        Me.lblEduLevel = New Infragistics.Win.Misc.UltraLabel
        Me.ucboMaritalStatus = New Wic.Windows.Common.HaloSafe.UltraCombo
        Me.lblMaritalStatus = New Infragistics.Win.Misc.UltraLabel
        Me.ucboRelationship = New Wic.Windows.Common.HaloSafe.UltraCombo
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepMI = New System.Windows.Forms.TextBox
        Me.txtAuthRepFirst = New System.Windows.Forms.TextBox
        Me.lblAuthRepMI = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepFirst = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepLast = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepLast = New System.Windows.Forms.TextBox
        Me.grpHouseholdLanguage.SuspendLayout()
        Me.grpMailAddr.SuspendLayout()
        CType(Me.ucboHeardAboutWIC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAuthorizedRepresentative.SuspendLayout()
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(680, 572)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(600, 572)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        '
        'grpHouseholdLanguage
        '
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage2Spoken)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage2Read)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage1Spoken)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage1Read)
        Me.grpHouseholdLanguage.Controls.Add(Me.cboLanguage2)
        Me.grpHouseholdLanguage.Controls.Add(Me.cboLanguage1)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblLanguage2)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblLanguage1)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkNeedInterpreter)
        Me.grpHouseholdLanguage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholdLanguage.Location = New System.Drawing.Point(8, 408)
        Me.grpHouseholdLanguage.Name = "grpHouseholdLanguage"
        Me.grpHouseholdLanguage.Size = New System.Drawing.Size(344, 112)
        Me.grpHouseholdLanguage.TabIndex = 11
        Me.grpHouseholdLanguage.TabStop = False
        Me.grpHouseholdLanguage.Text = "Household Language"
        '
        'chkLanguage2Spoken
        '
        Me.chkLanguage2Spoken.Enabled = False
        Me.chkLanguage2Spoken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage2Spoken.Location = New System.Drawing.Point(272, 48)
        Me.chkLanguage2Spoken.Name = "chkLanguage2Spoken"
        Me.chkLanguage2Spoken.Size = New System.Drawing.Size(60, 24)
        Me.chkLanguage2Spoken.TabIndex = 5
        Me.chkLanguage2Spoken.Text = "Spoken"
        '
        'chkLanguage2Read
        '
        Me.chkLanguage2Read.Enabled = False
        Me.chkLanguage2Read.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage2Read.Location = New System.Drawing.Point(220, 48)
        Me.chkLanguage2Read.Name = "chkLanguage2Read"
        Me.chkLanguage2Read.Size = New System.Drawing.Size(48, 24)
        Me.chkLanguage2Read.TabIndex = 4
        Me.chkLanguage2Read.Text = "Read"
        '
        'chkLanguage1Spoken
        '
        Me.chkLanguage1Spoken.Enabled = False
        Me.chkLanguage1Spoken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage1Spoken.Location = New System.Drawing.Point(272, 20)
        Me.chkLanguage1Spoken.Name = "chkLanguage1Spoken"
        Me.chkLanguage1Spoken.Size = New System.Drawing.Size(60, 24)
        Me.chkLanguage1Spoken.TabIndex = 2
        Me.chkLanguage1Spoken.Text = "Spoken"
        '
        'chkLanguage1Read
        '
        Me.chkLanguage1Read.Enabled = False
        Me.chkLanguage1Read.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage1Read.Location = New System.Drawing.Point(220, 20)
        Me.chkLanguage1Read.Name = "chkLanguage1Read"
        Me.chkLanguage1Read.Size = New System.Drawing.Size(48, 24)
        Me.chkLanguage1Read.TabIndex = 1
        Me.chkLanguage1Read.Text = "Read"
        '
        'cboLanguage2
        '
        Me.cboLanguage2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage2.Items.AddRange(New Object() {"English", "Chinese"})
        Me.cboLanguage2.Location = New System.Drawing.Point(80, 48)
        Me.cboLanguage2.Name = "cboLanguage2"
        Me.cboLanguage2.Size = New System.Drawing.Size(136, 21)
        Me.cboLanguage2.TabIndex = 3
        '
        'cboLanguage1
        '
        Me.cboLanguage1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage1.Items.AddRange(New Object() {"English", "Chinese"})
        Me.cboLanguage1.Location = New System.Drawing.Point(80, 20)
        Me.cboLanguage1.Name = "cboLanguage1"
        Me.cboLanguage1.Size = New System.Drawing.Size(136, 21)
        Me.cboLanguage1.TabIndex = 0
        '
        'lblLanguage2
        '
        Me.lblLanguage2.Location = New System.Drawing.Point(12, 48)
        Me.lblLanguage2.Name = "lblLanguage2"
        Me.lblLanguage2.Size = New System.Drawing.Size(64, 23)
        Me.lblLanguage2.TabIndex = 13
        Me.lblLanguage2.Text = "Language2"
        Me.lblLanguage2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLanguage1
        '
        Me.lblLanguage1.Location = New System.Drawing.Point(12, 20)
        Me.lblLanguage1.Name = "lblLanguage1"
        Me.lblLanguage1.Size = New System.Drawing.Size(64, 23)
        Me.lblLanguage1.TabIndex = 9
        Me.lblLanguage1.Text = "Language1"
        Me.lblLanguage1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkNeedInterpreter
        '
        Me.chkNeedInterpreter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNeedInterpreter.Location = New System.Drawing.Point(12, 76)
        Me.chkNeedInterpreter.Name = "chkNeedInterpreter"
        Me.chkNeedInterpreter.Size = New System.Drawing.Size(120, 24)
        Me.chkNeedInterpreter.TabIndex = 6
        Me.chkNeedInterpreter.Text = "Need Interpreter"
        '
        'cboReason
        '
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.Location = New System.Drawing.Point(132, 528)
        Me.cboReason.Name = "cboReason"
        Me.cboReason.Size = New System.Drawing.Size(256, 21)
        Me.cboReason.TabIndex = 12
        Me.cboReason.Tag = "Reason"
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(12, 528)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(116, 23)
        Me.lblReason.TabIndex = 20
        Me.lblReason.Text = "Reason for ID Change"
        Me.lblReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceState
        '
        Me.lblResidenceState.Location = New System.Drawing.Point(360, 40)
        Me.lblResidenceState.Name = "lblResidenceState"
        Me.lblResidenceState.Size = New System.Drawing.Size(32, 23)
        Me.lblResidenceState.TabIndex = 63
        Me.lblResidenceState.Text = "State"
        Me.lblResidenceState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMailAddr
        '
        Me.grpMailAddr.Controls.Add(Me.umeMailingZip)
        Me.grpMailAddr.Controls.Add(Me.umeMailingState)
        Me.grpMailAddr.Controls.Add(Me.lblMailZip)
        Me.grpMailAddr.Controls.Add(Me.lblMailState)
        Me.grpMailAddr.Controls.Add(Me.txtMailingCity)
        Me.grpMailAddr.Controls.Add(Me.lblMailCity)
        Me.grpMailAddr.Controls.Add(Me.txtMailingAddress)
        Me.grpMailAddr.Controls.Add(Me.lblMailAddr)
        Me.grpMailAddr.Controls.Add(Me.btnSameAsResidence)
        Me.grpMailAddr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMailAddr.Location = New System.Drawing.Point(8, 96)
        Me.grpMailAddr.Name = "grpMailAddr"
        Me.grpMailAddr.Size = New System.Drawing.Size(520, 80)
        Me.grpMailAddr.TabIndex = 5
        Me.grpMailAddr.TabStop = False
        Me.grpMailAddr.Text = "Mail"
        '
        'umeMailingZip
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeMailingZip.Appearance = Appearance1
        Me.umeMailingZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeMailingZip.InputMask = "#####-9999"
        Me.umeMailingZip.Location = New System.Drawing.Point(440, 48)
        Me.umeMailingZip.Name = "umeMailingZip"
        Me.umeMailingZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeMailingZip.Size = New System.Drawing.Size(68, 20)
        Me.umeMailingZip.TabIndex = 4
        Me.umeMailingZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeMailingZip.Tag = "MailZip"
        Me.umeMailingZip.Text = "-"
        '
        'umeMailingState
        '
        Appearance2.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance2.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeMailingState.Appearance = Appearance2
        Me.umeMailingState.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeMailingState.InputMask = ">AA"
        Me.umeMailingState.Location = New System.Drawing.Point(376, 48)
        Me.umeMailingState.Name = "umeMailingState"
        Me.umeMailingState.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeMailingState.Size = New System.Drawing.Size(28, 20)
        Me.umeMailingState.TabIndex = 3
        Me.umeMailingState.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeMailingState.Tag = "MailState"
        '
        'lblMailZip
        '
        Me.lblMailZip.Location = New System.Drawing.Point(412, 48)
        Me.lblMailZip.Name = "lblMailZip"
        Me.lblMailZip.Size = New System.Drawing.Size(24, 23)
        Me.lblMailZip.TabIndex = 7
        Me.lblMailZip.Text = "ZIP"
        Me.lblMailZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMailState
        '
        Me.lblMailState.Location = New System.Drawing.Point(344, 48)
        Me.lblMailState.Name = "lblMailState"
        Me.lblMailState.Size = New System.Drawing.Size(32, 23)
        Me.lblMailState.TabIndex = 5
        Me.lblMailState.Text = "State"
        Me.lblMailState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingCity
        '
        Me.txtMailingCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingCity.Location = New System.Drawing.Point(136, 48)
        Me.txtMailingCity.MaxLength = 30
        Me.txtMailingCity.Name = "txtMailingCity"
        Me.txtMailingCity.Size = New System.Drawing.Size(204, 20)
        Me.txtMailingCity.TabIndex = 2
        Me.txtMailingCity.Tag = "MailCity"
        '
        'lblMailCity
        '
        Me.lblMailCity.Location = New System.Drawing.Point(84, 48)
        Me.lblMailCity.Name = "lblMailCity"
        Me.lblMailCity.Size = New System.Drawing.Size(48, 23)
        Me.lblMailCity.TabIndex = 3
        Me.lblMailCity.Text = "City"
        Me.lblMailCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMailingAddress
        '
        Me.txtMailingAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMailingAddress.Location = New System.Drawing.Point(136, 20)
        Me.txtMailingAddress.MaxLength = 50
        Me.txtMailingAddress.Name = "txtMailingAddress"
        Me.txtMailingAddress.Size = New System.Drawing.Size(372, 20)
        Me.txtMailingAddress.TabIndex = 1
        Me.txtMailingAddress.Tag = "MailAddress"
        '
        'lblMailAddr
        '
        Me.lblMailAddr.Location = New System.Drawing.Point(84, 20)
        Me.lblMailAddr.Name = "lblMailAddr"
        Me.lblMailAddr.Size = New System.Drawing.Size(48, 23)
        Me.lblMailAddr.TabIndex = 1
        Me.lblMailAddr.Text = "Address"
        Me.lblMailAddr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSameAsResidence
        '
        Me.btnSameAsResidence.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSameAsResidence.Location = New System.Drawing.Point(12, 24)
        Me.btnSameAsResidence.Name = "btnSameAsResidence"
        Me.btnSameAsResidence.Size = New System.Drawing.Size(64, 44)
        Me.btnSameAsResidence.TabIndex = 0
        Me.btnSameAsResidence.Text = "Same as Residence"
        '
        'cboResidenceCity
        '
        Me.cboResidenceCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResidenceCity.Enabled = False
        Me.cboResidenceCity.Items.AddRange(New Object() {"Carmel", "Indianapolis"})
        Me.cboResidenceCity.Location = New System.Drawing.Point(60, 40)
        Me.cboResidenceCity.Name = "cboResidenceCity"
        Me.cboResidenceCity.Size = New System.Drawing.Size(276, 21)
        Me.cboResidenceCity.TabIndex = 1
        Me.cboResidenceCity.Tag = "ResidenceCity"
        '
        'cboResidenceCounty
        '
        Me.cboResidenceCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResidenceCounty.Items.AddRange(New Object() {"ESSEX"})
        Me.cboResidenceCounty.Location = New System.Drawing.Point(60, 70)
        Me.cboResidenceCounty.Name = "cboResidenceCounty"
        Me.cboResidenceCounty.Size = New System.Drawing.Size(216, 21)
        Me.cboResidenceCounty.TabIndex = 4
        Me.cboResidenceCounty.Tag = "ResidenceCounty"
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(8, 70)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(48, 23)
        Me.lblCounty.TabIndex = 56
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResidenceZip
        '
        Me.lblResidenceZip.Location = New System.Drawing.Point(428, 40)
        Me.lblResidenceZip.Name = "lblResidenceZip"
        Me.lblResidenceZip.Size = New System.Drawing.Size(24, 23)
        Me.lblResidenceZip.TabIndex = 60
        Me.lblResidenceZip.Text = "ZIP"
        Me.lblResidenceZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Enabled = False
        Me.lblCity.Location = New System.Drawing.Point(32, 40)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 23)
        Me.lblCity.TabIndex = 58
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtResidenceAddress
        '
        Me.txtResidenceAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtResidenceAddress.Location = New System.Drawing.Point(60, 12)
        Me.txtResidenceAddress.MaxLength = 50
        Me.txtResidenceAddress.Name = "txtResidenceAddress"
        Me.txtResidenceAddress.Size = New System.Drawing.Size(468, 20)
        Me.txtResidenceAddress.TabIndex = 0
        Me.txtResidenceAddress.Tag = "ResidenceAddress"
        '
        'lblResidenceAddr
        '
        Me.lblResidenceAddr.Location = New System.Drawing.Point(8, 12)
        Me.lblResidenceAddr.Name = "lblResidenceAddr"
        Me.lblResidenceAddr.Size = New System.Drawing.Size(48, 23)
        Me.lblResidenceAddr.TabIndex = 54
        Me.lblResidenceAddr.Text = "Address"
        Me.lblResidenceAddr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComment2
        '
        Me.txtComment2.Location = New System.Drawing.Point(228, 380)
        Me.txtComment2.MaxLength = 30
        Me.txtComment2.Name = "txtComment2"
        Me.txtComment2.Size = New System.Drawing.Size(212, 20)
        Me.txtComment2.TabIndex = 10
        '
        'lblTelephone1
        '
        Me.lblTelephone1.Location = New System.Drawing.Point(12, 352)
        Me.lblTelephone1.Name = "lblTelephone1"
        Me.lblTelephone1.Size = New System.Drawing.Size(68, 23)
        Me.lblTelephone1.TabIndex = 65
        Me.lblTelephone1.Text = "Telephone 1"
        Me.lblTelephone1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComment1
        '
        Me.txtComment1.Location = New System.Drawing.Point(228, 352)
        Me.txtComment1.MaxLength = 30
        Me.txtComment1.Name = "txtComment1"
        Me.txtComment1.Size = New System.Drawing.Size(212, 20)
        Me.txtComment1.TabIndex = 8
        '
        'lblComment2
        '
        Me.lblComment2.Location = New System.Drawing.Point(168, 352)
        Me.lblComment2.Name = "lblComment2"
        Me.lblComment2.Size = New System.Drawing.Size(56, 23)
        Me.lblComment2.TabIndex = 67
        Me.lblComment2.Text = "Comment"
        Me.lblComment2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblComment1
        '
        Me.lblComment1.Location = New System.Drawing.Point(168, 380)
        Me.lblComment1.Name = "lblComment1"
        Me.lblComment1.Size = New System.Drawing.Size(56, 23)
        Me.lblComment1.TabIndex = 71
        Me.lblComment1.Text = "Comment"
        Me.lblComment1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelephone2
        '
        Me.lblTelephone2.Location = New System.Drawing.Point(12, 380)
        Me.lblTelephone2.Name = "lblTelephone2"
        Me.lblTelephone2.Size = New System.Drawing.Size(68, 23)
        Me.lblTelephone2.TabIndex = 69
        Me.lblTelephone2.Text = "Telephone 2"
        Me.lblTelephone2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHeardaboutWIC
        '
        Me.lblHeardaboutWIC.Location = New System.Drawing.Point(8, 326)
        Me.lblHeardaboutWIC.Name = "lblHeardaboutWIC"
        Me.lblHeardaboutWIC.Size = New System.Drawing.Size(120, 23)
        Me.lblHeardaboutWIC.TabIndex = 73
        Me.lblHeardaboutWIC.Text = "How Heard about WIC"
        Me.lblHeardaboutWIC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeResidenceState
        '
        Appearance7.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance7.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeResidenceState.Appearance = Appearance7
        Me.umeResidenceState.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeResidenceState.InputMask = ">AA"
        Me.umeResidenceState.Location = New System.Drawing.Point(396, 40)
        Me.umeResidenceState.Name = "umeResidenceState"
        Me.umeResidenceState.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeResidenceState.Size = New System.Drawing.Size(28, 20)
        Me.umeResidenceState.TabIndex = 2
        Me.umeResidenceState.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeResidenceState.Tag = "ResidenceState"
        '
        'umeResidenceZip
        '
        Appearance8.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance8.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeResidenceZip.Appearance = Appearance8
        Me.umeResidenceZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeResidenceZip.InputMask = "#####-9999"
        Me.umeResidenceZip.Location = New System.Drawing.Point(460, 40)
        Me.umeResidenceZip.Name = "umeResidenceZip"
        Me.umeResidenceZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeResidenceZip.Size = New System.Drawing.Size(67, 20)
        Me.umeResidenceZip.TabIndex = 3
        Me.umeResidenceZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeResidenceZip.Tag = "ResidenceZip"
        Me.umeResidenceZip.Text = "-"
        '
        'umeTelephone1
        '
        Appearance11.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance11.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeTelephone1.Appearance = Appearance11
        Me.umeTelephone1.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeTelephone1.InputMask = "999-999-9999"
        Me.umeTelephone1.Location = New System.Drawing.Point(84, 352)
        Me.umeTelephone1.Name = "umeTelephone1"
        Me.umeTelephone1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone1.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone1.TabIndex = 7
        Me.umeTelephone1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone1.Tag = "Telephone1"
        Me.umeTelephone1.Text = "--"
        '
        'umeTelephone2
        '
        Appearance20.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance20.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.umeTelephone2.Appearance = Appearance20
        Me.umeTelephone2.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.umeTelephone2.InputMask = "999-999-9999"
        Me.umeTelephone2.Location = New System.Drawing.Point(84, 380)
        Me.umeTelephone2.Name = "umeTelephone2"
        Me.umeTelephone2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeTelephone2.Size = New System.Drawing.Size(80, 20)
        Me.umeTelephone2.TabIndex = 9
        Me.umeTelephone2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeTelephone2.Tag = "Telephone2"
        Me.umeTelephone2.Text = "--"
        '
        'ucboHeardAboutWIC
        '
        Appearance21.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance21.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboHeardAboutWIC.Appearance = Appearance21
        Me.ucboHeardAboutWIC.AutoSize = False
        Me.ucboHeardAboutWIC.CheckedListSettings.CheckStateMember = ""
        Me.ucboHeardAboutWIC.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance22.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance22.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboHeardAboutWIC.DisplayLayout.Override.HotTrackRowAppearance = Appearance22
        Me.ucboHeardAboutWIC.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboHeardAboutWIC.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboHeardAboutWIC.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboHeardAboutWIC.Location = New System.Drawing.Point(130, 326)
        Me.ucboHeardAboutWIC.Name = "ucboHeardAboutWIC"
        Me.ucboHeardAboutWIC.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboHeardAboutWIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboHeardAboutWIC.Size = New System.Drawing.Size(164, 22)
        Me.ucboHeardAboutWIC.TabIndex = 6
        Me.ucboHeardAboutWIC.Tag = "HowWic"
        '
        'grpAuthorizedRepresentative
        '
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboRegisterToVote)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblRegisterToVote)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboEducationLevel)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblEduLevel)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboMaritalStatus)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblMaritalStatus)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.ucboRelationship)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.UltraLabel3)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.txtAuthRepMI)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.txtAuthRepFirst)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblAuthRepMI)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblAuthRepFirst)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.lblAuthRepLast)
        Me.grpAuthorizedRepresentative.Controls.Add(Me.txtAuthRepLast)
        Me.grpAuthorizedRepresentative.Location = New System.Drawing.Point(8, 191)
        Me.grpAuthorizedRepresentative.Name = "grpAuthorizedRepresentative"
        Me.grpAuthorizedRepresentative.Size = New System.Drawing.Size(748, 132)
        Me.grpAuthorizedRepresentative.TabIndex = 74
        Me.grpAuthorizedRepresentative.TabStop = False
        Me.grpAuthorizedRepresentative.Text = "Authorized Representative"
        '
        'ucboRegisterToVote
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRegisterToVote.Appearance = Appearance3
        Me.ucboRegisterToVote.AutoSize = False
        Me.ucboRegisterToVote.CheckedListSettings.CheckStateMember = ""
        Me.ucboRegisterToVote.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance6.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRegisterToVote.DisplayLayout.Override.HotTrackRowAppearance = Appearance6
        Me.ucboRegisterToVote.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboRegisterToVote.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRegisterToVote.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRegisterToVote.Location = New System.Drawing.Point(539, 102)
        Me.ucboRegisterToVote.Name = "ucboRegisterToVote"
        Me.ucboRegisterToVote.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRegisterToVote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRegisterToVote.Size = New System.Drawing.Size(200, 21)
        Me.ucboRegisterToVote.TabIndex = 19
        Me.ucboRegisterToVote.Tag = "AuthRepRegisterToVote"
        '
        'lblRegisterToVote
        '
        Me.lblRegisterToVote.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRegisterToVote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegisterToVote.Location = New System.Drawing.Point(449, 105)
        Me.lblRegisterToVote.Name = "lblRegisterToVote"
        Me.lblRegisterToVote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRegisterToVote.Size = New System.Drawing.Size(86, 18)
        Me.lblRegisterToVote.TabIndex = 25
        Me.lblRegisterToVote.Text = "Register to Vote"
        '
        'ucboEducationLevel
        '
        Appearance4.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance4.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboEducationLevel.Appearance = Appearance4
        Me.ucboEducationLevel.AutoSize = False
        Me.ucboEducationLevel.CheckedListSettings.CheckStateMember = ""
        Me.ucboEducationLevel.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance5.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance5.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboEducationLevel.DisplayLayout.Override.HotTrackRowAppearance = Appearance5
        Me.ucboEducationLevel.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboEducationLevel.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboEducationLevel.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboEducationLevel.Location = New System.Drawing.Point(95, 104)
        Me.ucboEducationLevel.Name = "ucboEducationLevel"
        Me.ucboEducationLevel.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboEducationLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboEducationLevel.Size = New System.Drawing.Size(343, 21)
        Me.ucboEducationLevel.TabIndex = 18
        Me.ucboEducationLevel.Tag = "EduLevel"
        '
        'lblEduLevel
        '
        Me.lblEduLevel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEduLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEduLevel.Location = New System.Drawing.Point(7, 106)
        Me.lblEduLevel.Name = "lblEduLevel"
        Me.lblEduLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEduLevel.Size = New System.Drawing.Size(85, 18)
        Me.lblEduLevel.TabIndex = 23
        Me.lblEduLevel.Text = "Education Level"
        '
        'ucboMaritalStatus
        '
        Appearance9.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance9.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboMaritalStatus.Appearance = Appearance9
        Me.ucboMaritalStatus.AutoSize = False
        Me.ucboMaritalStatus.CheckedListSettings.CheckStateMember = ""
        Me.ucboMaritalStatus.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance12.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance12.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboMaritalStatus.DisplayLayout.Override.HotTrackRowAppearance = Appearance12
        Me.ucboMaritalStatus.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboMaritalStatus.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboMaritalStatus.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboMaritalStatus.Location = New System.Drawing.Point(95, 78)
        Me.ucboMaritalStatus.Name = "ucboMaritalStatus"
        Me.ucboMaritalStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboMaritalStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.ucboMaritalStatus, False)
        Me.ucboMaritalStatus.Size = New System.Drawing.Size(343, 21)
        Me.ucboMaritalStatus.TabIndex = 17
        Me.ucboMaritalStatus.Tag = "MaritalStatus"
        '
        'lblMaritalStatus
        '
        Me.lblMaritalStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMaritalStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaritalStatus.Location = New System.Drawing.Point(19, 78)
        Me.lblMaritalStatus.Name = "lblMaritalStatus"
        Me.lblMaritalStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaritalStatus.Size = New System.Drawing.Size(73, 18)
        Me.lblMaritalStatus.TabIndex = 21
        Me.lblMaritalStatus.Text = "Marital Status"
        '
        'ucboRelationship
        '
        Appearance10.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance10.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRelationship.Appearance = Appearance10
        Me.ucboRelationship.AutoSize = False
        Me.ucboRelationship.CheckedListSettings.CheckStateMember = ""
        Me.ucboRelationship.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance13.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance13.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRelationship.DisplayLayout.Override.HotTrackRowAppearance = Appearance13
        Me.ucboRelationship.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboRelationship.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRelationship.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRelationship.Location = New System.Drawing.Point(95, 49)
        Me.ucboRelationship.Name = "ucboRelationship"
        Me.ucboRelationship.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRelationship.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRelationship.Size = New System.Drawing.Size(271, 21)
        Me.ucboRelationship.TabIndex = 16
        Me.ucboRelationship.Tag = "Relationship"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel3.Location = New System.Drawing.Point(24, 49)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel3.Size = New System.Drawing.Size(68, 18)
        Me.UltraLabel3.TabIndex = 18
        Me.UltraLabel3.Text = "Relationship"
        '
        'txtAuthRepMI
        '
        Me.txtAuthRepMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepMI.Location = New System.Drawing.Point(647, 20)
        Me.txtAuthRepMI.MaxLength = 1
        Me.txtAuthRepMI.Name = "txtAuthRepMI"
        Me.txtAuthRepMI.Size = New System.Drawing.Size(20, 20)
        Me.txtAuthRepMI.TabIndex = 15
        '
        'txtAuthRepFirst
        '
        Me.txtAuthRepFirst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepFirst.Location = New System.Drawing.Point(440, 20)
        Me.txtAuthRepFirst.MaxLength = 20
        Me.txtAuthRepFirst.Name = "txtAuthRepFirst"
        Me.txtAuthRepFirst.Size = New System.Drawing.Size(182, 20)
        Me.txtAuthRepFirst.TabIndex = 14
        Me.txtAuthRepFirst.Tag = "AuthRepFirst"
        '
        'lblAuthRepMI
        '
        Me.lblAuthRepMI.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepMI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepMI.Location = New System.Drawing.Point(628, 21)
        Me.lblAuthRepMI.Name = "lblAuthRepMI"
        Me.lblAuthRepMI.Size = New System.Drawing.Size(17, 23)
        Me.lblAuthRepMI.TabIndex = 16
        Me.lblAuthRepMI.Text = "MI"
        '
        'lblAuthRepFirst
        '
        Me.lblAuthRepFirst.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepFirst.Location = New System.Drawing.Point(372, 20)
        Me.lblAuthRepFirst.Name = "lblAuthRepFirst"
        Me.lblAuthRepFirst.Size = New System.Drawing.Size(65, 18)
        Me.lblAuthRepFirst.TabIndex = 15
        Me.lblAuthRepFirst.Text = "First Name"
        '
        'lblAuthRepLast
        '
        Me.lblAuthRepLast.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepLast.Location = New System.Drawing.Point(31, 20)
        Me.lblAuthRepLast.Name = "lblAuthRepLast"
        Me.lblAuthRepLast.Size = New System.Drawing.Size(60, 18)
        Me.lblAuthRepLast.TabIndex = 12
        Me.lblAuthRepLast.Text = "Last Name"
        '
        'txtAuthRepLast
        '
        Me.txtAuthRepLast.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepLast.Location = New System.Drawing.Point(95, 18)
        Me.txtAuthRepLast.MaxLength = 25
        Me.txtAuthRepLast.Name = "txtAuthRepLast"
        Me.txtAuthRepLast.Size = New System.Drawing.Size(271, 20)
        Me.txtAuthRepLast.TabIndex = 13
        Me.txtAuthRepLast.Tag = "AuthRepLast"
        '
        'frmHouseholdNew
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(772, 606)
        Me.Controls.Add(Me.grpAuthorizedRepresentative)
        Me.Controls.Add(Me.umeTelephone2)
        Me.Controls.Add(Me.umeTelephone1)
        Me.Controls.Add(Me.umeResidenceZip)
        Me.Controls.Add(Me.umeResidenceState)
        Me.Controls.Add(Me.txtComment2)
        Me.Controls.Add(Me.txtComment1)
        Me.Controls.Add(Me.txtResidenceAddress)
        Me.Controls.Add(Me.lblTelephone1)
        Me.Controls.Add(Me.lblComment2)
        Me.Controls.Add(Me.lblComment1)
        Me.Controls.Add(Me.lblTelephone2)
        Me.Controls.Add(Me.ucboHeardAboutWIC)
        Me.Controls.Add(Me.lblHeardaboutWIC)
        Me.Controls.Add(Me.lblResidenceState)
        Me.Controls.Add(Me.grpMailAddr)
        Me.Controls.Add(Me.cboResidenceCity)
        Me.Controls.Add(Me.cboResidenceCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.lblResidenceZip)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblResidenceAddr)
        Me.Controls.Add(Me.cboReason)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpHouseholdLanguage)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboHeardAboutWIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboRelationship, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Create_New_Household_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHouseholdNew"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create New Household"
        Me.grpHouseholdLanguage.ResumeLayout(False)
        Me.grpMailAddr.ResumeLayout(False)
        Me.grpMailAddr.PerformLayout()
        Me.grpAuthorizedRepresentative.ResumeLayout(False)
        Me.grpAuthorizedRepresentative.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkNeedInterpreter As System.Windows.Forms.CheckBox
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents grpHouseholdLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents lblResidenceState As System.Windows.Forms.Label
    Friend WithEvents grpMailAddr As System.Windows.Forms.GroupBox
    Friend WithEvents lblMailZip As System.Windows.Forms.Label
    Friend WithEvents lblMailState As System.Windows.Forms.Label
    Friend WithEvents lblMailCity As System.Windows.Forms.Label
    Friend WithEvents lblMailAddr As System.Windows.Forms.Label
    Friend WithEvents btnSameAsResidence As System.Windows.Forms.Button
    Friend WithEvents cboResidenceCity As System.Windows.Forms.ComboBox
    Friend WithEvents cboResidenceCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents lblResidenceZip As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblResidenceAddr As System.Windows.Forms.Label
    Friend WithEvents txtComment2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTelephone1 As System.Windows.Forms.Label
    Friend WithEvents txtComment1 As System.Windows.Forms.TextBox
    Friend WithEvents lblComment2 As System.Windows.Forms.Label
    Friend WithEvents lblComment1 As System.Windows.Forms.Label
    Friend WithEvents lblTelephone2 As System.Windows.Forms.Label
    Friend WithEvents lblHeardaboutWIC As System.Windows.Forms.Label
    Friend WithEvents chkLanguage2Spoken As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage2Read As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage1Spoken As System.Windows.Forms.CheckBox
    Friend WithEvents chkLanguage1Read As System.Windows.Forms.CheckBox
    Friend WithEvents cboLanguage2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLanguage1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblLanguage2 As System.Windows.Forms.Label
    Friend WithEvents lblLanguage1 As System.Windows.Forms.Label
    Friend WithEvents txtResidenceAddress As System.Windows.Forms.TextBox
    Friend WithEvents umeResidenceState As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeResidenceZip As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtMailingCity As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingAddress As System.Windows.Forms.TextBox
    Friend WithEvents umeMailingState As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeMailingZip As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTelephone1 As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTelephone2 As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents ucboHeardAboutWIC As Wic.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents grpAuthorizedRepresentative As System.Windows.Forms.GroupBox
    Friend WithEvents ucboRegisterToVote As Wic.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents lblRegisterToVote As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboEducationLevel As Wic.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents lblEduLevel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboMaritalStatus As Wic.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents lblMaritalStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboRelationship As Wic.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAuthRepMI As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthRepFirst As System.Windows.Forms.TextBox
    Friend WithEvents lblAuthRepMI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAuthRepFirst As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAuthRepLast As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAuthRepLast As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
