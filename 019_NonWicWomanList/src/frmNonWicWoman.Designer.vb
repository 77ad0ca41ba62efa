Partial Public Class frmNonWicWoman

#Region " Windows Form Designer generated code "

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

    Friend WithEvents tbNonWICWoman As System.Windows.Forms.TabPage
    Friend WithEvents tbInfant As System.Windows.Forms.TabPage
    Friend WithEvents grpDemographics As System.Windows.Forms.GroupBox
    Friend WithEvents umeZipCode As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtMiddleInitial As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents umeTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblNonWicIdHeading As System.Windows.Forms.Label
    Friend WithEvents lblNonWicIdValue As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblMI As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents tbNonWicWomanInfants As System.Windows.Forms.TabControl
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNonWicWomanIDText As System.Windows.Forms.Label
    Friend WithEvents lblNonWicWomanIdValue As System.Windows.Forms.Label
    Friend WithEvents lblNonWicWomanNameText As System.Windows.Forms.Label
    Friend WithEvents lblNonWicWomanNameValue As System.Windows.Forms.Label
    Friend WithEvents lvNonWicInfants As System.Windows.Forms.ListView
    Friend WithEvents butAdd As System.Windows.Forms.Button
    Friend WithEvents butEdit As System.Windows.Forms.Button
    Friend WithEvents butDelete As System.Windows.Forms.Button
    Friend WithEvents hpNonWicWoman As System.Windows.Forms.HelpProvider
    Friend WithEvents btnManageNotes As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Infragistics_Win_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Infragistics_Win_Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNonWicWoman))
        Me.tbNonWicWomanInfants = New System.Windows.Forms.TabControl
        Me.tbNonWICWoman = New System.Windows.Forms.TabPage
        Me.btnManageNotes = New System.Windows.Forms.Button
        Me.lblNonWicIdValue = New System.Windows.Forms.Label
        Me.lblNonWicIdHeading = New System.Windows.Forms.Label
        Me.grpDemographics = New System.Windows.Forms.GroupBox
        Me.umeZipCode = New WIC.Windows.Common.UltraMaskedEditControl
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.lblZip = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtMiddleInitial = New System.Windows.Forms.TextBox
        Me.lblMI = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.umeTelephone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.tbInfant = New System.Windows.Forms.TabPage
        Me.butDelete = New System.Windows.Forms.Button
        Me.butEdit = New System.Windows.Forms.Button
        Me.butAdd = New System.Windows.Forms.Button
        Me.lblNonWicWomanNameValue = New System.Windows.Forms.Label
        Me.lblNonWicWomanIdValue = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lvNonWicInfants = New System.Windows.Forms.ListView
        Me.lblNonWicWomanNameText = New System.Windows.Forms.Label
        Me.lblNonWicWomanIDText = New System.Windows.Forms.Label
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOK = New System.Windows.Forms.Button
        Me.hpNonWicWoman = New System.Windows.Forms.HelpProvider
        Me.tbNonWicWomanInfants.SuspendLayout()
        Me.tbNonWICWoman.SuspendLayout()
        Me.grpDemographics.SuspendLayout()
        Me.tbInfant.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbNonWicWomanInfants
        '
        Me.tbNonWicWomanInfants.Controls.Add(Me.tbNonWICWoman)
        Me.tbNonWicWomanInfants.Controls.Add(Me.tbInfant)
        Me.tbNonWicWomanInfants.Location = New System.Drawing.Point(8, 8)
        Me.tbNonWicWomanInfants.Name = "tbNonWicWomanInfants"
        Me.tbNonWicWomanInfants.SelectedIndex = 0
        Me.tbNonWicWomanInfants.Size = New System.Drawing.Size(696, 264)
        Me.tbNonWicWomanInfants.TabIndex = 0
        '
        'tbNonWICWoman
        '
        Me.tbNonWICWoman.Controls.Add(Me.btnManageNotes)
        Me.tbNonWICWoman.Controls.Add(Me.lblNonWicIdValue)
        Me.tbNonWICWoman.Controls.Add(Me.lblNonWicIdHeading)
        Me.tbNonWICWoman.Controls.Add(Me.grpDemographics)
        Me.tbNonWICWoman.Location = New System.Drawing.Point(4, 22)
        Me.tbNonWICWoman.Name = "tbNonWICWoman"
        Me.tbNonWICWoman.Size = New System.Drawing.Size(688, 238)
        Me.tbNonWICWoman.TabIndex = 0
        Me.tbNonWICWoman.Text = "WIC Outreach Woman"
        '
        'btnManageNotes
        '
        Me.btnManageNotes.Location = New System.Drawing.Point(40, 200)
        Me.btnManageNotes.Name = "btnManageNotes"
        Me.btnManageNotes.Size = New System.Drawing.Size(88, 23)
        Me.btnManageNotes.TabIndex = 10
        Me.btnManageNotes.Text = "Manage Notes"
        '
        'lblNonWicIdValue
        '
        Me.lblNonWicIdValue.AutoSize = True
        Me.lblNonWicIdValue.Location = New System.Drawing.Point(128, 30)
        Me.lblNonWicIdValue.Name = "lblNonWicIdValue"
        Me.lblNonWicIdValue.Size = New System.Drawing.Size(0, 16)
        Me.lblNonWicIdValue.TabIndex = 9
        '
        'lblNonWicIdHeading
        '
        Me.lblNonWicIdHeading.AutoSize = True
        Me.lblNonWicIdHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonWicIdHeading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonWicIdHeading.Location = New System.Drawing.Point(16, 32)
        Me.lblNonWicIdHeading.Name = "lblNonWicIdHeading"
        Me.lblNonWicIdHeading.Size = New System.Drawing.Size(93, 16)
        Me.lblNonWicIdHeading.TabIndex = 8
        Me.lblNonWicIdHeading.Text = "WIC Outreach ID"
        '
        'grpDemographics
        '
        Me.grpDemographics.Controls.Add(Me.umeZipCode)
        Me.grpDemographics.Controls.Add(Me.cboState)
        Me.grpDemographics.Controls.Add(Me.lblZip)
        Me.grpDemographics.Controls.Add(Me.txtCity)
        Me.grpDemographics.Controls.Add(Me.txtAddress)
        Me.grpDemographics.Controls.Add(Me.lblState)
        Me.grpDemographics.Controls.Add(Me.lblCity)
        Me.grpDemographics.Controls.Add(Me.lblAddress)
        Me.grpDemographics.Controls.Add(Me.txtMiddleInitial)
        Me.grpDemographics.Controls.Add(Me.lblMI)
        Me.grpDemographics.Controls.Add(Me.txtFirstName)
        Me.grpDemographics.Controls.Add(Me.txtLastName)
        Me.grpDemographics.Controls.Add(Me.lblLastName)
        Me.grpDemographics.Controls.Add(Me.lblTelephone)
        Me.grpDemographics.Controls.Add(Me.umeTelephone)
        Me.grpDemographics.Controls.Add(Me.lblFirstName)
        Me.grpDemographics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDemographics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDemographics.Location = New System.Drawing.Point(8, 64)
        Me.grpDemographics.Name = "grpDemographics"
        Me.grpDemographics.Size = New System.Drawing.Size(672, 120)
        Me.grpDemographics.TabIndex = 7
        Me.grpDemographics.TabStop = False
        Me.grpDemographics.Tag = "grpDemographics"
        Me.grpDemographics.Text = "WIC Outreach Participant Demographic Information"
        '
        'umeZipCode
        '
        Infragistics_Win_Appearance1.FontData.BoldAsString = "False"
        Me.umeZipCode.Appearance = Infragistics_Win_Appearance1
        Me.umeZipCode.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeZipCode.InputMask = "99999-9999"
        Me.umeZipCode.Location = New System.Drawing.Point(411, 88)
        Me.umeZipCode.Name = "umeZipCode"
        Me.umeZipCode.Size = New System.Drawing.Size(80, 20)
        Me.umeZipCode.TabIndex = 6
        Me.umeZipCode.Tag = "umeZipCode"
        Me.umeZipCode.Text = "--"
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.Location = New System.Drawing.Point(328, 88)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(48, 21)
        Me.cboState.TabIndex = 5
        Me.cboState.Tag = "cboState"
        '
        'lblZip
        '
        Me.lblZip.AutoSize = True
        Me.lblZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZip.Location = New System.Drawing.Point(384, 90)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(22, 16)
        Me.lblZip.TabIndex = 13
        Me.lblZip.Text = "ZIP"
        '
        'txtCity
        '
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(88, 88)
        Me.txtCity.MaxLength = 20
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 20)
        Me.txtCity.TabIndex = 4
        Me.txtCity.Tag = "txtCity"
        Me.txtCity.Text = ""
        '
        'txtAddress
        '
        Me.txtAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(88, 56)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(560, 20)
        Me.txtAddress.TabIndex = 3
        Me.txtAddress.Tag = "txtAddress"
        Me.txtAddress.Text = ""
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.Location = New System.Drawing.Point(296, 90)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(31, 16)
        Me.lblState.TabIndex = 9
        Me.lblState.Text = "State"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(56, 90)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(24, 16)
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "City"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(32, 58)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 16)
        Me.lblAddress.TabIndex = 7
        Me.lblAddress.Text = "Address"
        '
        'txtMiddleInitial
        '
        Me.txtMiddleInitial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleInitial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleInitial.Location = New System.Drawing.Point(624, 28)
        Me.txtMiddleInitial.MaxLength = 1
        Me.txtMiddleInitial.Name = "txtMiddleInitial"
        Me.txtMiddleInitial.Size = New System.Drawing.Size(24, 20)
        Me.txtMiddleInitial.TabIndex = 2
        Me.txtMiddleInitial.Tag = "txtMiddleInitial"
        Me.txtMiddleInitial.Text = ""
        '
        'lblMI
        '
        Me.lblMI.AutoSize = True
        Me.lblMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMI.Location = New System.Drawing.Point(600, 30)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Size = New System.Drawing.Size(17, 16)
        Me.lblMI.TabIndex = 4
        Me.lblMI.Text = "MI"
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(411, 28)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(184, 20)
        Me.txtFirstName.TabIndex = 1
        Me.txtFirstName.Tag = "txtFirstName"
        Me.txtFirstName.Text = ""
        '
        'txtLastName
        '
        Me.txtLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(88, 28)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(256, 20)
        Me.txtLastName.TabIndex = 0
        Me.txtLastName.Tag = "txtLastName"
        Me.txtLastName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(24, 30)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(59, 16)
        Me.lblLastName.TabIndex = 0
        Me.lblLastName.Text = "Last Name"
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephone.Location = New System.Drawing.Point(496, 90)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(58, 16)
        Me.lblTelephone.TabIndex = 6
        Me.lblTelephone.Text = "Telephone"
        '
        'umeTelephone
        '
        Infragistics_Win_Appearance2.FontData.BoldAsString = "False"
        Me.umeTelephone.Appearance = Infragistics_Win_Appearance2
        Me.umeTelephone.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.umeTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeTelephone.InputMask = "999-999-9999"
        Me.umeTelephone.Location = New System.Drawing.Point(560, 88)
        Me.umeTelephone.Name = "umeTelephone"
        Me.umeTelephone.Size = New System.Drawing.Size(88, 20)
        Me.umeTelephone.TabIndex = 7
        Me.umeTelephone.Tag = "umeTelephone"
        Me.umeTelephone.Text = "--"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(350, 30)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(59, 16)
        Me.lblFirstName.TabIndex = 1
        Me.lblFirstName.Text = "First Name"
        '
        'tbInfant
        '
        Me.tbInfant.BackColor = System.Drawing.SystemColors.Control
        Me.tbInfant.Controls.Add(Me.butDelete)
        Me.tbInfant.Controls.Add(Me.butEdit)
        Me.tbInfant.Controls.Add(Me.butAdd)
        Me.tbInfant.Controls.Add(Me.lblNonWicWomanNameValue)
        Me.tbInfant.Controls.Add(Me.lblNonWicWomanIdValue)
        Me.tbInfant.Controls.Add(Me.GroupBox1)
        Me.tbInfant.Controls.Add(Me.lblNonWicWomanNameText)
        Me.tbInfant.Controls.Add(Me.lblNonWicWomanIDText)
        Me.tbInfant.Location = New System.Drawing.Point(4, 22)
        Me.tbInfant.Name = "tbInfant"
        Me.tbInfant.Size = New System.Drawing.Size(688, 238)
        Me.tbInfant.TabIndex = 1
        Me.tbInfant.Text = "Infant"
        '
        'butDelete
        '
        Me.butDelete.Enabled = False
        Me.butDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDelete.Location = New System.Drawing.Point(400, 200)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.TabIndex = 4
        Me.butDelete.Text = "&Delete"
        '
        'butEdit
        '
        Me.butEdit.Enabled = False
        Me.butEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butEdit.Location = New System.Drawing.Point(312, 200)
        Me.butEdit.Name = "butEdit"
        Me.butEdit.TabIndex = 3
        Me.butEdit.Text = "&Edit"
        '
        'butAdd
        '
        Me.butAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAdd.Location = New System.Drawing.Point(224, 200)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.TabIndex = 2
        Me.butAdd.Text = "&Add"
        '
        'lblNonWicWomanNameValue
        '
        Me.lblNonWicWomanNameValue.AutoSize = True
        Me.lblNonWicWomanNameValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonWicWomanNameValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonWicWomanNameValue.Location = New System.Drawing.Point(184, 40)
        Me.lblNonWicWomanNameValue.Name = "lblNonWicWomanNameValue"
        Me.lblNonWicWomanNameValue.Size = New System.Drawing.Size(0, 16)
        Me.lblNonWicWomanNameValue.TabIndex = 13
        '
        'lblNonWicWomanIdValue
        '
        Me.lblNonWicWomanIdValue.AutoSize = True
        Me.lblNonWicWomanIdValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonWicWomanIdValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonWicWomanIdValue.Location = New System.Drawing.Point(184, 16)
        Me.lblNonWicWomanIdValue.Name = "lblNonWicWomanIdValue"
        Me.lblNonWicWomanIdValue.Size = New System.Drawing.Size(0, 16)
        Me.lblNonWicWomanIdValue.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lvNonWicInfants)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 128)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Infant Information"
        '
        'lvNonWicInfants
        '
        Me.lvNonWicInfants.AutoArrange = False
        Me.lvNonWicInfants.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvNonWicInfants.FullRowSelect = True
        Me.lvNonWicInfants.GridLines = True
        Me.lvNonWicInfants.HideSelection = False
        Me.lvNonWicInfants.LabelWrap = False
        Me.lvNonWicInfants.Location = New System.Drawing.Point(8, 16)
        Me.lvNonWicInfants.MultiSelect = False
        Me.lvNonWicInfants.Name = "lvNonWicInfants"
        Me.lvNonWicInfants.Size = New System.Drawing.Size(656, 104)
        Me.lvNonWicInfants.TabIndex = 1
        Me.lvNonWicInfants.View = System.Windows.Forms.View.Details
        '
        'lblNonWicWomanNameText
        '
        Me.lblNonWicWomanNameText.AutoSize = True
        Me.lblNonWicWomanNameText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonWicWomanNameText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonWicWomanNameText.Location = New System.Drawing.Point(16, 40)
        Me.lblNonWicWomanNameText.Name = "lblNonWicWomanNameText"
        Me.lblNonWicWomanNameText.Size = New System.Drawing.Size(156, 16)
        Me.lblNonWicWomanNameText.TabIndex = 10
        Me.lblNonWicWomanNameText.Text = "WIC Outreach Woman Name"
        Me.lblNonWicWomanNameText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNonWicWomanIDText
        '
        Me.lblNonWicWomanIDText.AutoSize = True
        Me.lblNonWicWomanIDText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonWicWomanIDText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonWicWomanIDText.Location = New System.Drawing.Point(16, 16)
        Me.lblNonWicWomanIDText.Name = "lblNonWicWomanIDText"
        Me.lblNonWicWomanIDText.Size = New System.Drawing.Size(137, 16)
        Me.lblNonWicWomanIDText.TabIndex = 9
        Me.lblNonWicWomanIDText.Text = "WIC Outreach Woman ID"
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Location = New System.Drawing.Point(600, 280)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 2
        Me.butCancel.Text = "Cancel"
        '
        'butOK
        '
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOK.Location = New System.Drawing.Point(520, 280)
        Me.butOK.Name = "butOK"
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "OK"
        '
        'frmNonWicWoman
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(714, 312)
        Me.Controls.Add(Me.tbNonWicWomanInfants)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.butCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.hpNonWicWoman.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNonWicWoman"
        Me.hpNonWicWoman.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WIC Outreach Loaner Program Woman"
        Me.tbNonWicWomanInfants.ResumeLayout(False)
        Me.tbNonWICWoman.ResumeLayout(False)
        Me.grpDemographics.ResumeLayout(False)
        Me.tbInfant.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
