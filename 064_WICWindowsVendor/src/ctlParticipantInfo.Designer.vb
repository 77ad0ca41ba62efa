<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlParticipantInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlParticipantInfo))
        Me.grpParticipantInformation = New System.Windows.Forms.GroupBox
        Me.uccDateofBirth = New WIC.Windows.Common.CalendarControl
        Me.cboWicStatus = New System.Windows.Forms.ComboBox
        Me.lblWicStatus = New System.Windows.Forms.Label
        Me.lblDateOfBirth = New System.Windows.Forms.Label
        Me.txtParticipantLastName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtParticipantFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblParticipantIDVal = New System.Windows.Forms.Label
        Me.lblParticipantIDTxt = New System.Windows.Forms.Label
        Me.grpAuthorizedRepresentativeName = New System.Windows.Forms.GroupBox
        Me.txtAuthRepLastName = New System.Windows.Forms.TextBox
        Me.txtAuthRepFirstName = New System.Windows.Forms.TextBox
        Me.txtAuthRepMI = New System.Windows.Forms.TextBox
        Me.lblLast = New System.Windows.Forms.Label
        Me.lblMI = New System.Windows.Forms.Label
        Me.lblFirst = New System.Windows.Forms.Label
        Me.grpParticipantInformation.SuspendLayout()
        CType(Me.uccDateofBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAuthorizedRepresentativeName.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpParticipantInformation
        '
        Me.grpParticipantInformation.Controls.Add(Me.uccDateofBirth)
        Me.grpParticipantInformation.Controls.Add(Me.cboWicStatus)
        Me.grpParticipantInformation.Controls.Add(Me.lblWicStatus)
        Me.grpParticipantInformation.Controls.Add(Me.lblDateOfBirth)
        Me.grpParticipantInformation.Controls.Add(Me.txtParticipantLastName)
        Me.grpParticipantInformation.Controls.Add(Me.lblLastName)
        Me.grpParticipantInformation.Controls.Add(Me.txtParticipantFirstName)
        Me.grpParticipantInformation.Controls.Add(Me.lblFirstName)
        Me.grpParticipantInformation.Controls.Add(Me.lblParticipantIDVal)
        Me.grpParticipantInformation.Controls.Add(Me.lblParticipantIDTxt)
        Me.grpParticipantInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpParticipantInformation.Location = New System.Drawing.Point(7, 7)
        Me.grpParticipantInformation.Name = "grpParticipantInformation"
        Me.grpParticipantInformation.Size = New System.Drawing.Size(737, 141)
        Me.grpParticipantInformation.TabIndex = 0
        Me.grpParticipantInformation.TabStop = False
        Me.grpParticipantInformation.Text = "Participant Information"
        '
        'uccDateofBirth
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccDateofBirth.Appearance = Appearance1
        Me.uccDateofBirth.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateofBirth.DateButtons.Add(DateButton1)
        Me.uccDateofBirth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccDateofBirth.Location = New System.Drawing.Point(96, 100)
        Me.uccDateofBirth.MonthScrollChange = 1
        Me.uccDateofBirth.Name = "uccDateofBirth"
        Me.uccDateofBirth.NonAutoSizeHeight = 23
        Me.uccDateofBirth.NullDateLabel = ""
        Me.uccDateofBirth.Size = New System.Drawing.Size(108, 21)
        Me.uccDateofBirth.TabIndex = 8
        Me.uccDateofBirth.Tag = "DOB"
        Me.uccDateofBirth.Value = resources.GetObject("uccDateofBirth.Value")
        Me.uccDateofBirth.YearScrollChange = 1
        '
        'cboWicStatus
        '
        Me.cboWicStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWicStatus.Location = New System.Drawing.Point(324, 100)
        Me.cboWicStatus.Name = "cboWicStatus"
        Me.cboWicStatus.Size = New System.Drawing.Size(172, 21)
        Me.cboWicStatus.TabIndex = 10
        Me.cboWicStatus.Tag = "Category"
        '
        'lblWicStatus
        '
        Me.lblWicStatus.Location = New System.Drawing.Point(233, 100)
        Me.lblWicStatus.Name = "lblWicStatus"
        Me.lblWicStatus.Size = New System.Drawing.Size(83, 20)
        Me.lblWicStatus.TabIndex = 9
        Me.lblWicStatus.Text = "WIC Category"
        Me.lblWicStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.Location = New System.Drawing.Point(20, 100)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Size = New System.Drawing.Size(72, 23)
        Me.lblDateOfBirth.TabIndex = 7
        Me.lblDateOfBirth.Text = "Date of Birth"
        Me.lblDateOfBirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtParticipantLastName
        '
        Me.txtParticipantLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParticipantLastName.Location = New System.Drawing.Point(392, 63)
        Me.txtParticipantLastName.MaxLength = 25
        Me.txtParticipantLastName.Name = "txtParticipantLastName"
        Me.txtParticipantLastName.Size = New System.Drawing.Size(324, 20)
        Me.txtParticipantLastName.TabIndex = 5
        Me.txtParticipantLastName.Tag = "PpntLastName"
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(328, 63)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(60, 20)
        Me.lblLastName.TabIndex = 4
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtParticipantFirstName
        '
        Me.txtParticipantFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParticipantFirstName.Location = New System.Drawing.Point(96, 63)
        Me.txtParticipantFirstName.MaxLength = 20
        Me.txtParticipantFirstName.Name = "txtParticipantFirstName"
        Me.txtParticipantFirstName.Size = New System.Drawing.Size(224, 20)
        Me.txtParticipantFirstName.TabIndex = 3
        Me.txtParticipantFirstName.Tag = "PpntFirstName"
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(20, 62)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(72, 22)
        Me.lblFirstName.TabIndex = 2
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParticipantIDVal
        '
        Me.lblParticipantIDVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipantIDVal.Location = New System.Drawing.Point(96, 28)
        Me.lblParticipantIDVal.Name = "lblParticipantIDVal"
        Me.lblParticipantIDVal.Size = New System.Drawing.Size(100, 23)
        Me.lblParticipantIDVal.TabIndex = 1
        Me.lblParticipantIDVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParticipantIDTxt
        '
        Me.lblParticipantIDTxt.Location = New System.Drawing.Point(20, 28)
        Me.lblParticipantIDTxt.Name = "lblParticipantIDTxt"
        Me.lblParticipantIDTxt.Size = New System.Drawing.Size(72, 23)
        Me.lblParticipantIDTxt.TabIndex = 0
        Me.lblParticipantIDTxt.Text = "Participant ID"
        Me.lblParticipantIDTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAuthorizedRepresentativeName
        '
        Me.grpAuthorizedRepresentativeName.Controls.Add(Me.txtAuthRepLastName)
        Me.grpAuthorizedRepresentativeName.Controls.Add(Me.txtAuthRepFirstName)
        Me.grpAuthorizedRepresentativeName.Controls.Add(Me.txtAuthRepMI)
        Me.grpAuthorizedRepresentativeName.Controls.Add(Me.lblLast)
        Me.grpAuthorizedRepresentativeName.Controls.Add(Me.lblMI)
        Me.grpAuthorizedRepresentativeName.Controls.Add(Me.lblFirst)
        Me.grpAuthorizedRepresentativeName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAuthorizedRepresentativeName.Location = New System.Drawing.Point(7, 155)
        Me.grpAuthorizedRepresentativeName.Name = "grpAuthorizedRepresentativeName"
        Me.grpAuthorizedRepresentativeName.Size = New System.Drawing.Size(737, 69)
        Me.grpAuthorizedRepresentativeName.TabIndex = 1
        Me.grpAuthorizedRepresentativeName.TabStop = False
        Me.grpAuthorizedRepresentativeName.Text = "Authorized Representative Name"
        '
        'txtAuthRepLastName
        '
        Me.txtAuthRepLastName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepLastName.Enabled = False
        Me.txtAuthRepLastName.Location = New System.Drawing.Point(404, 32)
        Me.txtAuthRepLastName.MaxLength = 25
        Me.txtAuthRepLastName.Name = "txtAuthRepLastName"
        Me.txtAuthRepLastName.Size = New System.Drawing.Size(312, 20)
        Me.txtAuthRepLastName.TabIndex = 5
        Me.txtAuthRepLastName.Tag = "AutRepLastName"
        '
        'txtAuthRepFirstName
        '
        Me.txtAuthRepFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepFirstName.Enabled = False
        Me.txtAuthRepFirstName.Location = New System.Drawing.Point(52, 32)
        Me.txtAuthRepFirstName.MaxLength = 20
        Me.txtAuthRepFirstName.Name = "txtAuthRepFirstName"
        Me.txtAuthRepFirstName.Size = New System.Drawing.Size(236, 20)
        Me.txtAuthRepFirstName.TabIndex = 1
        Me.txtAuthRepFirstName.Tag = "AutRepFirstName"
        '
        'txtAuthRepMI
        '
        Me.txtAuthRepMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepMI.Enabled = False
        Me.txtAuthRepMI.Location = New System.Drawing.Point(324, 32)
        Me.txtAuthRepMI.MaxLength = 1
        Me.txtAuthRepMI.Name = "txtAuthRepMI"
        Me.txtAuthRepMI.Size = New System.Drawing.Size(36, 20)
        Me.txtAuthRepMI.TabIndex = 3
        '
        'lblLast
        '
        Me.lblLast.Location = New System.Drawing.Point(372, 32)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(28, 20)
        Me.lblLast.TabIndex = 4
        Me.lblLast.Text = "Last"
        Me.lblLast.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMI
        '
        Me.lblMI.Location = New System.Drawing.Point(300, 32)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Size = New System.Drawing.Size(20, 20)
        Me.lblMI.TabIndex = 2
        Me.lblMI.Text = "MI"
        Me.lblMI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirst
        '
        Me.lblFirst.Location = New System.Drawing.Point(20, 32)
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Size = New System.Drawing.Size(28, 20)
        Me.lblFirst.TabIndex = 0
        Me.lblFirst.Text = "First"
        Me.lblFirst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlParticipantInfo
        '
        Me.Controls.Add(Me.grpParticipantInformation)
        Me.Controls.Add(Me.grpAuthorizedRepresentativeName)
        Me.Name = "ctlParticipantInfo"
        Me.Size = New System.Drawing.Size(752, 233)
        Me.grpParticipantInformation.ResumeLayout(False)
        Me.grpParticipantInformation.PerformLayout()
        CType(Me.uccDateofBirth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAuthorizedRepresentativeName.ResumeLayout(False)
        Me.grpAuthorizedRepresentativeName.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpParticipantInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateOfBirth As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblParticipantIDVal As System.Windows.Forms.Label
    Friend WithEvents lblParticipantIDTxt As System.Windows.Forms.Label
    Friend WithEvents grpAuthorizedRepresentativeName As System.Windows.Forms.GroupBox
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents lblMI As System.Windows.Forms.Label
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents txtParticipantLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtParticipantFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthRepLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthRepFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthRepMI As System.Windows.Forms.TextBox
    Friend WithEvents uccDateofBirth As WIC.Windows.Common.CalendarControl
    Friend WithEvents cboWicStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblWicStatus As System.Windows.Forms.Label
End Class
