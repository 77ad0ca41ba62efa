Partial Class frmProgram
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.grpProgramVisibility = New System.Windows.Forms.GroupBox()
        Me.cboPrograms = New System.Windows.Forms.ComboBox()
        Me.chkLinkToParentProgram = New System.Windows.Forms.CheckBox()
        Me.lstLocations = New System.Windows.Forms.ListBox()
        Me.radState = New System.Windows.Forms.RadioButton()
        Me.radAgency = New System.Windows.Forms.RadioButton()
        Me.radClinic = New System.Windows.Forms.RadioButton()
        Me.grpReferralOrganizations = New System.Windows.Forms.GroupBox()
        Me.btnOpenOrganizations = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lstOrganizations = New System.Windows.Forms.ListBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpProgramVisibility.SuspendLayout()
        Me.grpReferralOrganizations.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 16)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(64, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(80, 16)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(324, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "Description"
        '
        'grpProgramVisibility
        '
        Me.grpProgramVisibility.Controls.Add(Me.cboPrograms)
        Me.grpProgramVisibility.Controls.Add(Me.chkLinkToParentProgram)
        Me.grpProgramVisibility.Controls.Add(Me.lstLocations)
        Me.grpProgramVisibility.Controls.Add(Me.radState)
        Me.grpProgramVisibility.Controls.Add(Me.radAgency)
        Me.grpProgramVisibility.Controls.Add(Me.radClinic)
        Me.grpProgramVisibility.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpProgramVisibility.Location = New System.Drawing.Point(12, 52)
        Me.grpProgramVisibility.Name = "grpProgramVisibility"
        Me.grpProgramVisibility.Size = New System.Drawing.Size(396, 248)
        Me.grpProgramVisibility.TabIndex = 2
        Me.grpProgramVisibility.TabStop = False
        Me.grpProgramVisibility.Text = "Program Visibility"
        '
        'cboPrograms
        '
        Me.cboPrograms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrograms.Location = New System.Drawing.Point(148, 212)
        Me.cboPrograms.Name = "cboPrograms"
        Me.cboPrograms.Size = New System.Drawing.Size(236, 21)
        Me.cboPrograms.TabIndex = 8
        Me.cboPrograms.Tag = "Link to Parent Program"
        '
        'chkLinkToParentProgram
        '
        Me.chkLinkToParentProgram.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLinkToParentProgram.Location = New System.Drawing.Point(16, 212)
        Me.chkLinkToParentProgram.Name = "chkLinkToParentProgram"
        Me.chkLinkToParentProgram.Size = New System.Drawing.Size(152, 24)
        Me.chkLinkToParentProgram.TabIndex = 7
        Me.chkLinkToParentProgram.Text = "Link to Parent Program"
        '
        'lstLocations
        '
        Me.lstLocations.Location = New System.Drawing.Point(12, 52)
        Me.lstLocations.Name = "lstLocations"
        Me.lstLocations.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLocations.Size = New System.Drawing.Size(372, 147)
        Me.lstLocations.TabIndex = 6
        Me.lstLocations.Tag = "Locations List"
        '
        'radState
        '
        Me.radState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radState.Location = New System.Drawing.Point(12, 20)
        Me.radState.Name = "radState"
        Me.radState.Size = New System.Drawing.Size(52, 24)
        Me.radState.TabIndex = 3
        Me.radState.Text = "State"
        '
        'radAgency
        '
        Me.radAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAgency.Location = New System.Drawing.Point(76, 20)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.Size = New System.Drawing.Size(64, 24)
        Me.radAgency.TabIndex = 4
        Me.radAgency.Text = "Agency"
        '
        'radClinic
        '
        Me.radClinic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radClinic.Location = New System.Drawing.Point(152, 20)
        Me.radClinic.Name = "radClinic"
        Me.radClinic.Size = New System.Drawing.Size(64, 24)
        Me.radClinic.TabIndex = 5
        Me.radClinic.Text = "Clinic"
        '
        'grpReferralOrganizations
        '
        Me.grpReferralOrganizations.Controls.Add(Me.btnOpenOrganizations)
        Me.grpReferralOrganizations.Controls.Add(Me.btnAdd)
        Me.grpReferralOrganizations.Controls.Add(Me.lstOrganizations)
        Me.grpReferralOrganizations.Controls.Add(Me.btnRemove)
        Me.grpReferralOrganizations.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReferralOrganizations.Location = New System.Drawing.Point(12, 308)
        Me.grpReferralOrganizations.Name = "grpReferralOrganizations"
        Me.grpReferralOrganizations.Size = New System.Drawing.Size(396, 172)
        Me.grpReferralOrganizations.TabIndex = 9
        Me.grpReferralOrganizations.TabStop = False
        Me.grpReferralOrganizations.Text = "Referral Organizations"
        '
        'btnOpenOrganizations
        '
        Me.btnOpenOrganizations.Location = New System.Drawing.Point(12, 140)
        Me.btnOpenOrganizations.Name = "btnOpenOrganizations"
        Me.btnOpenOrganizations.Size = New System.Drawing.Size(104, 23)
        Me.btnOpenOrganizations.TabIndex = 13
        Me.btnOpenOrganizations.Text = "&Organizations"
        '
        'btnAdd
        '
        Me.btnAdd.Enabled = False
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(220, 140)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.Visible = False
        '
        'lstOrganizations
        '
        Me.lstOrganizations.Location = New System.Drawing.Point(12, 24)
        Me.lstOrganizations.Name = "lstOrganizations"
        Me.lstOrganizations.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstOrganizations.Size = New System.Drawing.Size(372, 108)
        Me.lstOrganizations.TabIndex = 10
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Location = New System.Drawing.Point(308, 140)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnRemove.TabIndex = 12
        Me.btnRemove.Text = "&Remove"
        Me.btnRemove.Visible = False
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(240, 492)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(332, 492)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        '
        'frmProgram
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 526)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpReferralOrganizations)
        Me.Controls.Add(Me.grpProgramVisibility)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\Program_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgram"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpProgramVisibility.ResumeLayout(False)
        Me.grpReferralOrganizations.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents grpProgramVisibility As System.Windows.Forms.GroupBox
    Friend WithEvents radState As System.Windows.Forms.RadioButton
    Friend WithEvents radAgency As System.Windows.Forms.RadioButton
    Friend WithEvents lstLocations As System.Windows.Forms.ListBox
    Friend WithEvents chkLinkToParentProgram As System.Windows.Forms.CheckBox
    Friend WithEvents cboPrograms As System.Windows.Forms.ComboBox
    Friend WithEvents grpReferralOrganizations As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstOrganizations As System.Windows.Forms.ListBox
    Friend WithEvents radClinic As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnOpenOrganizations As System.Windows.Forms.Button
End Class
