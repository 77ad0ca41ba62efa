Partial Class frmNonWicInfant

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

	Friend WithEvents grpDemographics As System.Windows.Forms.GroupBox
	Friend WithEvents txtMiddleInitial As System.Windows.Forms.TextBox
	Friend WithEvents lblMI As System.Windows.Forms.Label
	Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
	Friend WithEvents txtLastName As System.Windows.Forms.TextBox
	Friend WithEvents lblFirstName As System.Windows.Forms.Label
	Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents uccInfantDOB As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents butCancel As System.Windows.Forms.Button
	Friend WithEvents butOK As System.Windows.Forms.Button
	Friend WithEvents lblDateOfBirth As System.Windows.Forms.Label
    Friend WithEvents hpInfant As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNonWicInfant))
        Me.grpDemographics = New System.Windows.Forms.GroupBox
        Me.uccInfantDOB = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblDateOfBirth = New System.Windows.Forms.Label
        Me.txtMiddleInitial = New System.Windows.Forms.TextBox
        Me.lblMI = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblLastName = New System.Windows.Forms.Label
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOK = New System.Windows.Forms.Button
        Me.hpInfant = New System.Windows.Forms.HelpProvider
        Me.grpDemographics.SuspendLayout()
        CType(Me.uccInfantDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDemographics
        '
        Me.grpDemographics.Controls.Add(Me.uccInfantDOB)
        Me.grpDemographics.Controls.Add(Me.lblDateOfBirth)
        Me.grpDemographics.Controls.Add(Me.txtMiddleInitial)
        Me.grpDemographics.Controls.Add(Me.lblMI)
        Me.grpDemographics.Controls.Add(Me.txtFirstName)
        Me.grpDemographics.Controls.Add(Me.txtLastName)
        Me.grpDemographics.Controls.Add(Me.lblFirstName)
        Me.grpDemographics.Controls.Add(Me.lblLastName)
        Me.grpDemographics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDemographics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDemographics.Location = New System.Drawing.Point(8, 8)
        Me.grpDemographics.Name = "grpDemographics"
        Me.grpDemographics.Size = New System.Drawing.Size(600, 104)
        Me.grpDemographics.TabIndex = 0
        Me.grpDemographics.TabStop = False
        Me.grpDemographics.Tag = "grpDemographics"
        Me.grpDemographics.Text = "Infant Information"
        '
        'uccInfantDOB
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.uccInfantDOB.Appearance = Appearance1
        Me.uccInfantDOB.BackColor = System.Drawing.SystemColors.Window
        Me.uccInfantDOB.DateButtons.Add(DateButton1)
        Me.uccInfantDOB.Location = New System.Drawing.Point(83, 64)
        Me.uccInfantDOB.Name = "uccInfantDOB"
        Me.uccInfantDOB.NonAutoSizeHeight = 64
        Me.uccInfantDOB.NullDateLabel = ""
        Me.uccInfantDOB.Size = New System.Drawing.Size(95, 21)
        Me.uccInfantDOB.TabIndex = 3
        Me.uccInfantDOB.Tag = "uccInfantDOB"
        Me.uccInfantDOB.Value = resources.GetObject("uccInfantDOB.Value")
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateOfBirth.Location = New System.Drawing.Point(8, 66)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Size = New System.Drawing.Size(72, 16)
        Me.lblDateOfBirth.TabIndex = 7
        Me.lblDateOfBirth.Text = "Date of Birth"
        Me.lblDateOfBirth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMiddleInitial
        '
        Me.txtMiddleInitial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMiddleInitial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleInitial.Location = New System.Drawing.Point(560, 32)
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
        Me.lblMI.Location = New System.Drawing.Point(536, 34)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Size = New System.Drawing.Size(17, 16)
        Me.lblMI.TabIndex = 4
        Me.lblMI.Text = "MI"
        Me.lblMI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFirstName
        '
        Me.txtFirstName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(340, 32)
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
        Me.txtLastName.Location = New System.Drawing.Point(83, 32)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(184, 20)
        Me.txtLastName.TabIndex = 0
        Me.txtLastName.Tag = "txtLastName"
        Me.txtLastName.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(275, 34)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(59, 16)
        Me.lblFirstName.TabIndex = 1
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastName
        '
        Me.lblLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(8, 34)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(72, 16)
        Me.lblLastName.TabIndex = 0
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Location = New System.Drawing.Point(512, 120)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 2
        Me.butCancel.Text = "Cancel"
        '
        'butOK
        '
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOK.Location = New System.Drawing.Point(432, 120)
        Me.butOK.Name = "butOK"
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "OK"
        '
        'frmNonWicInfant
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(618, 152)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grpDemographics)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.hpInfant.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNonWicInfant"
        Me.hpInfant.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Infant"
        Me.grpDemographics.ResumeLayout(False)
        CType(Me.uccInfantDOB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub

End Class
