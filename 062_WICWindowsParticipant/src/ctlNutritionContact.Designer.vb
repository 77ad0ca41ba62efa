Imports WIC.Participant
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Common.UI
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports WIC.ServiceAgents

Partial Class ctlNutritionContact
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents grpNutritionContacts As WIC.Windows.Common.GroupBox
    Friend WithEvents tvNutritionEducation As WIC.Windows.Common.TreeViewControl
    Friend WithEvents btnEditContact As System.Windows.Forms.Button
    Friend WithEvents btnAddIndividualContact As System.Windows.Forms.Button
    Friend WithEvents btnAddGoalSettingContact As System.Windows.Forms.Button
    Friend WithEvents btnAddGroupEducationContact As System.Windows.Forms.Button
    Friend WithEvents btnDeleteContact As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnAddMaterialContact As System.Windows.Forms.Button
    Friend WithEvents btnAddPeerCounselorReference As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpNutritionContacts = New WIC.Windows.Common.GroupBox(Me.components)
        Me.tvNutritionEducation = New WIC.Windows.Common.TreeViewControl()
        Me.btnEditContact = New System.Windows.Forms.Button()
        Me.btnAddGroupEducationContact = New System.Windows.Forms.Button()
        Me.btnAddGoalSettingContact = New System.Windows.Forms.Button()
        Me.btnDeleteContact = New System.Windows.Forms.Button()
        Me.btnAddIndividualContact = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnAddPeerCounselorReference = New System.Windows.Forms.Button()
        Me.btnAddMaterialContact = New System.Windows.Forms.Button()
        Me.grpNutritionContacts.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpNutritionContacts
        '
        Me.grpNutritionContacts.Controls.Add(Me.tvNutritionEducation)
        Me.grpNutritionContacts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNutritionContacts.Location = New System.Drawing.Point(3, 0)
        Me.grpNutritionContacts.Name = "grpNutritionContacts"
        Me.grpNutritionContacts.Size = New System.Drawing.Size(536, 432)
        Me.grpNutritionContacts.TabIndex = 0
        Me.grpNutritionContacts.TabStop = False
        Me.grpNutritionContacts.Text = "Education/Peer Counselor Referral Contacts"
        '
        'tvNutritionEducation
        '
        Me.tvNutritionEducation.Location = New System.Drawing.Point(8, 16)
        Me.tvNutritionEducation.Name = "tvNutritionEducation"
        Me.tvNutritionEducation.Size = New System.Drawing.Size(520, 408)
        Me.tvNutritionEducation.TabIndex = 0
        '
        'btnEditContact
        '
        Me.btnEditContact.Enabled = False
        Me.btnEditContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditContact.Location = New System.Drawing.Point(552, 366)
        Me.btnEditContact.Name = "btnEditContact"
        Me.btnEditContact.Size = New System.Drawing.Size(176, 23)
        Me.btnEditContact.TabIndex = 6
        Me.btnEditContact.Text = "&Edit Contact or Referral"
        '
        'btnAddGroupEducationContact
        '
        Me.btnAddGroupEducationContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddGroupEducationContact.Location = New System.Drawing.Point(552, 286)
        Me.btnAddGroupEducationContact.Name = "btnAddGroupEducationContact"
        Me.btnAddGroupEducationContact.Size = New System.Drawing.Size(176, 23)
        Me.btnAddGroupEducationContact.TabIndex = 4
        Me.btnAddGroupEducationContact.Text = "Add &Group Education Contact"
        '
        'btnAddGoalSettingContact
        '
        Me.btnAddGoalSettingContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddGoalSettingContact.Location = New System.Drawing.Point(552, 246)
        Me.btnAddGoalSettingContact.Name = "btnAddGoalSettingContact"
        Me.btnAddGoalSettingContact.Size = New System.Drawing.Size(176, 23)
        Me.btnAddGoalSettingContact.TabIndex = 3
        Me.btnAddGoalSettingContact.Text = "Add Goal &Setting Contact"
        '
        'btnDeleteContact
        '
        Me.btnDeleteContact.Enabled = False
        Me.btnDeleteContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteContact.Location = New System.Drawing.Point(552, 406)
        Me.btnDeleteContact.Name = "btnDeleteContact"
        Me.btnDeleteContact.Size = New System.Drawing.Size(176, 23)
        Me.btnDeleteContact.TabIndex = 7
        Me.btnDeleteContact.Text = "&Delete Contact or Referral"
        '
        'btnAddIndividualContact
        '
        Me.btnAddIndividualContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddIndividualContact.Location = New System.Drawing.Point(552, 206)
        Me.btnAddIndividualContact.Name = "btnAddIndividualContact"
        Me.btnAddIndividualContact.Size = New System.Drawing.Size(176, 23)
        Me.btnAddIndividualContact.TabIndex = 2
        Me.btnAddIndividualContact.Text = "Add &Individual Contact"
        '
        'btnAddPeerCounselorReference
        '
        Me.btnAddPeerCounselorReference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddPeerCounselorReference.Location = New System.Drawing.Point(552, 326)
        Me.btnAddPeerCounselorReference.Name = "btnAddPeerCounselorReference"
        Me.btnAddPeerCounselorReference.Size = New System.Drawing.Size(176, 23)
        Me.btnAddPeerCounselorReference.TabIndex = 6
        Me.btnAddPeerCounselorReference.Text = "&Refer to Peer Counselor"
        '
        'btnAddMaterialContact
        '
        Me.btnAddMaterialContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddMaterialContact.Location = New System.Drawing.Point(552, 111)
        Me.btnAddMaterialContact.Name = "btnAddMaterialContact"
        Me.btnAddMaterialContact.Size = New System.Drawing.Size(176, 23)
        Me.btnAddMaterialContact.TabIndex = 1
        Me.btnAddMaterialContact.Text = "Add &Materials Given"
        '
        'ctlNutritionContact
        '
        Me.Controls.Add(Me.btnAddMaterialContact)
        Me.Controls.Add(Me.btnAddPeerCounselorReference)
        Me.Controls.Add(Me.btnEditContact)
        Me.Controls.Add(Me.btnAddGroupEducationContact)
        Me.Controls.Add(Me.btnAddGoalSettingContact)
        Me.Controls.Add(Me.btnDeleteContact)
        Me.Controls.Add(Me.btnAddIndividualContact)
        Me.Controls.Add(Me.grpNutritionContacts)
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Nutrition_Education_Contacts_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "ctlNutritionContact"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(736, 440)
        Me.grpNutritionContacts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
