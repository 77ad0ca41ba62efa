<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHouseholdNewRep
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
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAuthorizedRepresentative = New System.Windows.Forms.GroupBox
        Me.ucboRegisterToVote = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblRegisterToVote = New Infragistics.Win.Misc.UltraLabel
        Me.ucboEducationLevel = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblEduLevel = New Infragistics.Win.Misc.UltraLabel
        Me.ucboMaritalStatus = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.lblMaritalStatus = New Infragistics.Win.Misc.UltraLabel
        Me.ucboRelationship = New WIC.Windows.Common.HaloSafe.UltraCombo
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepMI = New System.Windows.Forms.TextBox
        Me.txtAuthRepFirst = New System.Windows.Forms.TextBox
        Me.lblAuthRepMI = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepFirst = New Infragistics.Win.Misc.UltraLabel
        Me.lblAuthRepLast = New Infragistics.Win.Misc.UltraLabel
        Me.txtAuthRepLast = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.grpAuthorizedRepresentative.SuspendLayout()
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucboRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.grpAuthorizedRepresentative.Location = New System.Drawing.Point(12, 12)
        Me.grpAuthorizedRepresentative.Name = "grpAuthorizedRepresentative"
        Me.grpAuthorizedRepresentative.Size = New System.Drawing.Size(748, 132)
        Me.grpAuthorizedRepresentative.TabIndex = 75
        Me.grpAuthorizedRepresentative.TabStop = False
        Me.grpAuthorizedRepresentative.Text = "Authorized Representative"
        '
        'ucboRegisterToVote
        '
        Appearance8.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance8.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRegisterToVote.Appearance = Appearance8
        Me.ucboRegisterToVote.AutoSize = False
        Me.ucboRegisterToVote.CheckedListSettings.CheckStateMember = ""
        Me.ucboRegisterToVote.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance9.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance9.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRegisterToVote.DisplayLayout.Override.HotTrackRowAppearance = Appearance9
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
        Appearance10.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance10.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboEducationLevel.Appearance = Appearance10
        Me.ucboEducationLevel.AutoSize = False
        Me.ucboEducationLevel.CheckedListSettings.CheckStateMember = ""
        Me.ucboEducationLevel.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance6.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboEducationLevel.DisplayLayout.Override.HotTrackRowAppearance = Appearance6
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
        Appearance5.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance5.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboMaritalStatus.Appearance = Appearance5
        Me.ucboMaritalStatus.AutoSize = False
        Me.ucboMaritalStatus.CheckedListSettings.CheckStateMember = ""
        Me.ucboMaritalStatus.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance7.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance7.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboMaritalStatus.DisplayLayout.Override.HotTrackRowAppearance = Appearance7
        Me.ucboMaritalStatus.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboMaritalStatus.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboMaritalStatus.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboMaritalStatus.Location = New System.Drawing.Point(95, 78)
        Me.ucboMaritalStatus.Name = "ucboMaritalStatus"
        Me.ucboMaritalStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboMaritalStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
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
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRelationship.Appearance = Appearance1
        Me.ucboRelationship.AutoSize = False
        Me.ucboRelationship.CheckedListSettings.CheckStateMember = ""
        Me.ucboRelationship.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance2.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance2.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRelationship.DisplayLayout.Override.HotTrackRowAppearance = Appearance2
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
        Me.txtAuthRepFirst.Tag = "NewAuthRepFirst"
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
        Me.txtAuthRepLast.Tag = "NewAuthRepLast"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(685, 154)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 77
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(605, 154)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 76
        Me.btnOK.Text = "OK"
        '
        'frmHouseholdNewRep
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(771, 189)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpAuthorizedRepresentative)
        Me.Name = "frmHouseholdNewRep"
        Me.Text = "Edit Authorized Representative"
        Me.grpAuthorizedRepresentative.ResumeLayout(False)
        Me.grpAuthorizedRepresentative.PerformLayout()
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboRelationship, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAuthorizedRepresentative As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegisterToVote As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEduLevel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMaritalStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAuthRepMI As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthRepFirst As System.Windows.Forms.TextBox
    Friend WithEvents lblAuthRepMI As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAuthRepFirst As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAuthRepLast As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtAuthRepLast As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ucboRegisterToVote As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboEducationLevel As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboMaritalStatus As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboRelationship As WIC.Windows.Common.HaloSafe.UltraCombo
End Class
