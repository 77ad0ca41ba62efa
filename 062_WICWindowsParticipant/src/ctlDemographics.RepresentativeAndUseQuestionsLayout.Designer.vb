Partial Public Class ctlDemographics
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'lblTypeOfMedicalHome
        '
        Me.lblTypeOfMedicalHome.Size = New System.Drawing.Size(117, 18)
        Me.lblTypeOfMedicalHome.TabIndex = 37
        Me.lblTypeOfMedicalHome.Text = "Type of Medical Home"
        '
        'lblInsuranceType
        '
        Me.lblInsuranceType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInsuranceType.Location = New System.Drawing.Point(488, 189)
        Me.lblInsuranceType.Name = "lblInsuranceType"
        Me.lblInsuranceType.Size = New System.Drawing.Size(82, 18)
        Me.lblInsuranceType.TabIndex = 36
        Me.lblInsuranceType.Text = "Insurance Type"
        '
        'lblDisablility
        '
        Me.lblDisablility.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDisablility.Location = New System.Drawing.Point(520, 165)
        Me.lblDisablility.Name = "lblDisablility"
        Me.lblDisablility.Size = New System.Drawing.Size(50, 18)
        Me.lblDisablility.TabIndex = 35
        Me.lblDisablility.Text = "Disability"
        '
        'lblHardship
        '
        Me.lblHardship.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHardship.Location = New System.Drawing.Point(520, 74)
        Me.lblHardship.Name = "lblHardship"
        Me.lblHardship.Size = New System.Drawing.Size(50, 18)
        Me.lblHardship.TabIndex = 34
        Me.lblHardship.Text = "Hardship"
        '
        'lblHowHeardWIC
        '
        Me.lblHowHeardWIC.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHowHeardWIC.Location = New System.Drawing.Point(456, 43)
        Me.lblHowHeardWIC.Name = "lblHowHeardWIC"
        Me.lblHowHeardWIC.Size = New System.Drawing.Size(117, 18)
        Me.lblHowHeardWIC.TabIndex = 33
        Me.lblHowHeardWIC.Text = "How Heard about WIC"
        '
        'grpStateUseQuestions
        '
        Me.grpStateUseQuestions.BackColor = System.Drawing.Color.Transparent
        Me.grpStateUseQuestions.Controls.Add(Me.cboStateUseAnswer6)
        Me.grpStateUseQuestions.Controls.Add(Me.lblStateUseQuestion6)
        Me.grpStateUseQuestions.Controls.Add(Me.cboStateUseAnswer5)
        Me.grpStateUseQuestions.Controls.Add(Me.lblStateUseQuestion5)
        Me.grpStateUseQuestions.Controls.Add(Me.cboStateUseAnswer4)
        Me.grpStateUseQuestions.Controls.Add(Me.lblStateUseQuestion4)
        Me.grpStateUseQuestions.Controls.Add(Me.cboStateUseAnswer3)
        Me.grpStateUseQuestions.Controls.Add(Me.lblStateUseQuestion3)
        Me.grpStateUseQuestions.Controls.Add(Me.cboStateUseAnswer2)
        Me.grpStateUseQuestions.Controls.Add(Me.lblStateUseQuestion2)
        Me.grpStateUseQuestions.Controls.Add(Me.cboStateUseAnswer1)
        Me.grpStateUseQuestions.Controls.Add(Me.lblStateUseQuestion1)
        Me.grpStateUseQuestions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStateUseQuestions.Location = New System.Drawing.Point(240, 40)
        Me.grpStateUseQuestions.Name = "grpStateUseQuestions"
        Me.grpStateUseQuestions.Size = New System.Drawing.Size(208, 384)
        Me.grpStateUseQuestions.TabIndex = 9
        Me.grpStateUseQuestions.TabStop = False
        Me.grpStateUseQuestions.Text = "State Use Questions"
        '
        'cboStateUseAnswer6
        '
        Me.cboStateUseAnswer6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStateUseAnswer6.Location = New System.Drawing.Point(8, 356)
        Me.cboStateUseAnswer6.Name = "cboStateUseAnswer6"
        Me.cboStateUseAnswer6.Size = New System.Drawing.Size(184, 21)
        Me.cboStateUseAnswer6.TabIndex = 15
        Me.cboStateUseAnswer6.Tag = "cboStateUseAnswer6"
        '
        'lblStateUseQuestion6
        '
        Me.lblStateUseQuestion6.AutoSize = True
        Me.lblStateUseQuestion6.Location = New System.Drawing.Point(8, 324)
        Me.lblStateUseQuestion6.MaximumSize = New System.Drawing.Size(196, 28)
        Me.lblStateUseQuestion6.Name = "lblStateUseQuestion6"
        Me.lblStateUseQuestion6.Size = New System.Drawing.Size(88, 13)
        Me.lblStateUseQuestion6.TabIndex = 10
        Me.lblStateUseQuestion6.Text = "Currently Unused"
        '
        'cboStateUseAnswer5
        '
        Me.cboStateUseAnswer5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStateUseAnswer5.Location = New System.Drawing.Point(8, 296)
        Me.cboStateUseAnswer5.Name = "cboStateUseAnswer5"
        Me.cboStateUseAnswer5.Size = New System.Drawing.Size(184, 21)
        Me.cboStateUseAnswer5.TabIndex = 14
        Me.cboStateUseAnswer5.Tag = "cboStateUseAnswer5"
        '
        'lblStateUseQuestion5
        '
        Me.lblStateUseQuestion5.AutoSize = True
        Me.lblStateUseQuestion5.Location = New System.Drawing.Point(8, 264)
        Me.lblStateUseQuestion5.MaximumSize = New System.Drawing.Size(196, 28)
        Me.lblStateUseQuestion5.Name = "lblStateUseQuestion5"
        Me.lblStateUseQuestion5.Size = New System.Drawing.Size(88, 13)
        Me.lblStateUseQuestion5.TabIndex = 32
        Me.lblStateUseQuestion5.Text = "Currently Unused"
        '
        'cboStateUseAnswer4
        '
        Me.cboStateUseAnswer4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStateUseAnswer4.Location = New System.Drawing.Point(8, 236)
        Me.cboStateUseAnswer4.Name = "cboStateUseAnswer4"
        Me.cboStateUseAnswer4.Size = New System.Drawing.Size(184, 21)
        Me.cboStateUseAnswer4.TabIndex = 13
        Me.cboStateUseAnswer4.Tag = "cboStateUseAnswer4"
        '
        'lblStateUseQuestion4
        '
        Me.lblStateUseQuestion4.AutoSize = True
        Me.lblStateUseQuestion4.Location = New System.Drawing.Point(8, 204)
        Me.lblStateUseQuestion4.MaximumSize = New System.Drawing.Size(196, 28)
        Me.lblStateUseQuestion4.Name = "lblStateUseQuestion4"
        Me.lblStateUseQuestion4.Size = New System.Drawing.Size(88, 13)
        Me.lblStateUseQuestion4.TabIndex = 31
        Me.lblStateUseQuestion4.Text = "Currently Unused"
        '
        'cboStateUseAnswer3
        '
        Me.cboStateUseAnswer3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStateUseAnswer3.Location = New System.Drawing.Point(8, 176)
        Me.cboStateUseAnswer3.Name = "cboStateUseAnswer3"
        Me.cboStateUseAnswer3.Size = New System.Drawing.Size(184, 21)
        Me.cboStateUseAnswer3.TabIndex = 12
        Me.cboStateUseAnswer3.Tag = "cboStateUseAnswer3"
        '
        'lblStateUseQuestion3
        '
        Me.lblStateUseQuestion3.AutoSize = True
        Me.lblStateUseQuestion3.Location = New System.Drawing.Point(8, 144)
        Me.lblStateUseQuestion3.MaximumSize = New System.Drawing.Size(196, 28)
        Me.lblStateUseQuestion3.Name = "lblStateUseQuestion3"
        Me.lblStateUseQuestion3.Size = New System.Drawing.Size(88, 13)
        Me.lblStateUseQuestion3.TabIndex = 30
        Me.lblStateUseQuestion3.Text = "Currently Unused"
        '
        'cboStateUseAnswer2
        '
        Me.cboStateUseAnswer2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStateUseAnswer2.Location = New System.Drawing.Point(8, 116)
        Me.cboStateUseAnswer2.Name = "cboStateUseAnswer2"
        Me.cboStateUseAnswer2.Size = New System.Drawing.Size(184, 21)
        Me.cboStateUseAnswer2.TabIndex = 11
        Me.cboStateUseAnswer2.Tag = "cboStateUseAnswer2"
        '
        'lblStateUseQuestion2
        '
        Me.lblStateUseQuestion2.AutoSize = True
        Me.lblStateUseQuestion2.Location = New System.Drawing.Point(8, 84)
        Me.lblStateUseQuestion2.MaximumSize = New System.Drawing.Size(196, 28)
        Me.lblStateUseQuestion2.Name = "lblStateUseQuestion2"
        Me.lblStateUseQuestion2.Size = New System.Drawing.Size(88, 13)
        Me.lblStateUseQuestion2.TabIndex = 29
        Me.lblStateUseQuestion2.Text = "Currently Unused"
        '
        'cboStateUseAnswer1
        '
        Me.cboStateUseAnswer1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStateUseAnswer1.Location = New System.Drawing.Point(8, 56)
        Me.cboStateUseAnswer1.Name = "cboStateUseAnswer1"
        Me.cboStateUseAnswer1.Size = New System.Drawing.Size(184, 21)
        Me.cboStateUseAnswer1.TabIndex = 10
        Me.cboStateUseAnswer1.Tag = "cboStateUseAnswer1"
        '
        'lblStateUseQuestion1
        '
        Me.lblStateUseQuestion1.AutoSize = True
        Me.lblStateUseQuestion1.Location = New System.Drawing.Point(8, 24)
        Me.lblStateUseQuestion1.MaximumSize = New System.Drawing.Size(196, 28)
        Me.lblStateUseQuestion1.Name = "lblStateUseQuestion1"
        Me.lblStateUseQuestion1.Size = New System.Drawing.Size(88, 13)
        Me.lblStateUseQuestion1.TabIndex = 28
        Me.lblStateUseQuestion1.Text = "Currently Unused"
        '
        'grpLocalQuestions
        '
        Me.grpLocalQuestions.BackColor = System.Drawing.Color.Transparent
        Me.grpLocalQuestions.Controls.Add(Me.cboLocalUseAnswer4)
        Me.grpLocalQuestions.Controls.Add(Me.cboLocalUseAnswer2)
        Me.grpLocalQuestions.Controls.Add(Me.cboLocalUseAnswer1)
        Me.grpLocalQuestions.Controls.Add(Me.cboLocalUseAnswer6)
        Me.grpLocalQuestions.Controls.Add(Me.cboLocalUseAnswer5)
        Me.grpLocalQuestions.Controls.Add(Me.cboLocalUseAnswer3)
        Me.grpLocalQuestions.Controls.Add(Me.lblLocalUseQuestion4)
        Me.grpLocalQuestions.Controls.Add(Me.lblLocalUseQuestion3)
        Me.grpLocalQuestions.Controls.Add(Me.lblLocalUseQuestion2)
        Me.grpLocalQuestions.Controls.Add(Me.lblLocalUseQuestion6)
        Me.grpLocalQuestions.Controls.Add(Me.lblLocalUseQuestion5)
        Me.grpLocalQuestions.Controls.Add(Me.lblLocalUseQuestion1)
        Me.grpLocalQuestions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpLocalQuestions.Location = New System.Drawing.Point(8, 40)
        Me.grpLocalQuestions.Name = "grpLocalQuestions"
        Me.grpLocalQuestions.Size = New System.Drawing.Size(224, 384)
        Me.grpLocalQuestions.TabIndex = 2
        Me.grpLocalQuestions.TabStop = False
        Me.grpLocalQuestions.Text = "Local Use Questions"
        '
        'cboLocalUseAnswer4
        '
        Me.cboLocalUseAnswer4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalUseAnswer4.Location = New System.Drawing.Point(8, 236)
        Me.cboLocalUseAnswer4.Name = "cboLocalUseAnswer4"
        Me.cboLocalUseAnswer4.Size = New System.Drawing.Size(184, 21)
        Me.cboLocalUseAnswer4.TabIndex = 6
        Me.cboLocalUseAnswer4.Tag = "cboLocalUseAnswer4"
        '
        'cboLocalUseAnswer2
        '
        Me.cboLocalUseAnswer2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalUseAnswer2.Location = New System.Drawing.Point(8, 116)
        Me.cboLocalUseAnswer2.Name = "cboLocalUseAnswer2"
        Me.cboLocalUseAnswer2.Size = New System.Drawing.Size(184, 21)
        Me.cboLocalUseAnswer2.TabIndex = 4
        Me.cboLocalUseAnswer2.Tag = "cboLocalUseAnswer2"
        '
        'cboLocalUseAnswer1
        '
        Me.cboLocalUseAnswer1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalUseAnswer1.Location = New System.Drawing.Point(8, 56)
        Me.cboLocalUseAnswer1.Name = "cboLocalUseAnswer1"
        Me.cboLocalUseAnswer1.Size = New System.Drawing.Size(184, 21)
        Me.cboLocalUseAnswer1.TabIndex = 3
        Me.cboLocalUseAnswer1.Tag = "cboLocalUseAnswer1"
        '
        'cboLocalUseAnswer6
        '
        Me.cboLocalUseAnswer6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalUseAnswer6.Location = New System.Drawing.Point(8, 356)
        Me.cboLocalUseAnswer6.Name = "cboLocalUseAnswer6"
        Me.cboLocalUseAnswer6.Size = New System.Drawing.Size(184, 21)
        Me.cboLocalUseAnswer6.TabIndex = 8
        Me.cboLocalUseAnswer6.Tag = "cboLocalUseAnswer6"
        '
        'cboLocalUseAnswer5
        '
        Me.cboLocalUseAnswer5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalUseAnswer5.Location = New System.Drawing.Point(8, 296)
        Me.cboLocalUseAnswer5.Name = "cboLocalUseAnswer5"
        Me.cboLocalUseAnswer5.Size = New System.Drawing.Size(184, 21)
        Me.cboLocalUseAnswer5.TabIndex = 7
        Me.cboLocalUseAnswer5.Tag = "cboLocalUseAnswer5"
        '
        'cboLocalUseAnswer3
        '
        Me.cboLocalUseAnswer3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalUseAnswer3.Location = New System.Drawing.Point(8, 176)
        Me.cboLocalUseAnswer3.Name = "cboLocalUseAnswer3"
        Me.cboLocalUseAnswer3.Size = New System.Drawing.Size(184, 21)
        Me.cboLocalUseAnswer3.TabIndex = 5
        Me.cboLocalUseAnswer3.Tag = "cboLocalUseAnswer3"
        '
        'lblLocalUseQuestion4
        '
        Me.lblLocalUseQuestion4.AutoSize = True
        Me.lblLocalUseQuestion4.Location = New System.Drawing.Point(8, 204)
        Me.lblLocalUseQuestion4.MaximumSize = New System.Drawing.Size(212, 28)
        Me.lblLocalUseQuestion4.Name = "lblLocalUseQuestion4"
        Me.lblLocalUseQuestion4.Size = New System.Drawing.Size(88, 13)
        Me.lblLocalUseQuestion4.TabIndex = 25
        Me.lblLocalUseQuestion4.Text = "Currently Unused"
        '
        'lblLocalUseQuestion3
        '
        Me.lblLocalUseQuestion3.AutoSize = True
        Me.lblLocalUseQuestion3.Location = New System.Drawing.Point(8, 144)
        Me.lblLocalUseQuestion3.MaximumSize = New System.Drawing.Size(212, 28)
        Me.lblLocalUseQuestion3.Name = "lblLocalUseQuestion3"
        Me.lblLocalUseQuestion3.Size = New System.Drawing.Size(88, 13)
        Me.lblLocalUseQuestion3.TabIndex = 24
        Me.lblLocalUseQuestion3.Text = "Currently Unused"
        '
        'lblLocalUseQuestion2
        '
        Me.lblLocalUseQuestion2.AutoSize = True
        Me.lblLocalUseQuestion2.Location = New System.Drawing.Point(8, 84)
        Me.lblLocalUseQuestion2.MaximumSize = New System.Drawing.Size(212, 28)
        Me.lblLocalUseQuestion2.Name = "lblLocalUseQuestion2"
        Me.lblLocalUseQuestion2.Size = New System.Drawing.Size(88, 13)
        Me.lblLocalUseQuestion2.TabIndex = 23
        Me.lblLocalUseQuestion2.Text = "Currently Unused"
        '
        'lblLocalUseQuestion6
        '
        Me.lblLocalUseQuestion6.AutoSize = True
        Me.lblLocalUseQuestion6.Location = New System.Drawing.Point(8, 324)
        Me.lblLocalUseQuestion6.MaximumSize = New System.Drawing.Size(212, 28)
        Me.lblLocalUseQuestion6.Name = "lblLocalUseQuestion6"
        Me.lblLocalUseQuestion6.Size = New System.Drawing.Size(88, 13)
        Me.lblLocalUseQuestion6.TabIndex = 27
        Me.lblLocalUseQuestion6.Text = "Currently Unused"
        '
        'lblLocalUseQuestion5
        '
        Me.lblLocalUseQuestion5.AutoSize = True
        Me.lblLocalUseQuestion5.Location = New System.Drawing.Point(8, 264)
        Me.lblLocalUseQuestion5.MaximumSize = New System.Drawing.Size(212, 28)
        Me.lblLocalUseQuestion5.Name = "lblLocalUseQuestion5"
        Me.lblLocalUseQuestion5.Size = New System.Drawing.Size(88, 13)
        Me.lblLocalUseQuestion5.TabIndex = 26
        Me.lblLocalUseQuestion5.Text = "Currently Unused"
        '
        'lblLocalUseQuestion1
        '
        Me.lblLocalUseQuestion1.AutoSize = True
        Me.lblLocalUseQuestion1.Location = New System.Drawing.Point(8, 24)
        Me.lblLocalUseQuestion1.MaximumSize = New System.Drawing.Size(212, 28)
        Me.lblLocalUseQuestion1.Name = "lblLocalUseQuestion1"
        Me.lblLocalUseQuestion1.Size = New System.Drawing.Size(88, 13)
        Me.lblLocalUseQuestion1.TabIndex = 22
        Me.lblLocalUseQuestion1.Text = "Currently Unused"
        '
        'utpAdditionalInfo2
        '
        Me.utpAdditionalInfo2.Controls.Add(Me.grpAuthRep)
        Me.utpAdditionalInfo2.Controls.Add(Me.grpHouseholdLanguage)
        Me.utpAdditionalInfo2.Controls.Add(Me.grpOther)
        Me.utpAdditionalInfo2.Controls.Add(Me.grpAltRepProxy2)
        Me.utpAdditionalInfo2.Controls.Add(Me.grpAltRepProxy1)
        Me.utpAdditionalInfo2.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpAdditionalInfo2.Name = "utpAdditionalInfo2"
        Me.utpAdditionalInfo2.Size = New System.Drawing.Size(746, 477)
        '
        'grpAuthRep
        '
        Me.grpAuthRep.BackColor = System.Drawing.Color.Transparent
        Me.grpAuthRep.Controls.Add(Me.ucboRegisterToVote)
        Me.grpAuthRep.Controls.Add(Me.btnRepresentativeHistory)
        Me.grpAuthRep.Controls.Add(Me.ucboEducationLevel)
        Me.grpAuthRep.Controls.Add(Me.lblRegisterToVote)
        Me.grpAuthRep.Controls.Add(Me.lblEduLevel)
        Me.grpAuthRep.Controls.Add(Me.ucboMaritalStatus)
        Me.grpAuthRep.Controls.Add(Me.ucboRelationshipRepresentative)
        Me.grpAuthRep.Controls.Add(Me.lblMaritalStatus)
        Me.grpAuthRep.Controls.Add(Me.UltraLabel3)
        Me.grpAuthRep.Controls.Add(Me.txtAuthRepMI)
        Me.grpAuthRep.Controls.Add(Me.txtAuthRepFirst)
        Me.grpAuthRep.Controls.Add(Me.lblAuthRepMI)
        Me.grpAuthRep.Controls.Add(Me.lblAuthRepFirst)
        Me.grpAuthRep.Controls.Add(Me.lblAuthRepLast)
        Me.grpAuthRep.Controls.Add(Me.txtAuthRepLast)
        Me.grpAuthRep.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAuthRep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpAuthRep.Location = New System.Drawing.Point(15, 93)
        Me.grpAuthRep.Name = "grpAuthRep"
        Me.grpAuthRep.Size = New System.Drawing.Size(720, 137)
        Me.grpAuthRep.TabIndex = 2
        Me.grpAuthRep.TabStop = False
        Me.grpAuthRep.Text = "Authorized Representative"
        '
        'ucboRegisterToVote
        '
        Appearance23.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance23.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRegisterToVote.Appearance = Appearance23
        Me.ucboRegisterToVote.AutoSize = False
        Me.ucboRegisterToVote.CheckedListSettings.CheckStateMember = ""
        Me.ucboRegisterToVote.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance24.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance24.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRegisterToVote.DisplayLayout.Override.HotTrackRowAppearance = Appearance24
        Me.ucboRegisterToVote.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboRegisterToVote.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRegisterToVote.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRegisterToVote.Location = New System.Drawing.Point(263, 105)
        Me.ucboRegisterToVote.Name = "ucboRegisterToVote"
        Me.ucboRegisterToVote.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRegisterToVote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRegisterToVote.Size = New System.Drawing.Size(257, 21)
        Me.ucboRegisterToVote.TabIndex = 17
        Me.ucboRegisterToVote.Tag = "RegisterToVote"
        '
        'btnRepresentativeHistory
        '
        Me.btnRepresentativeHistory.BackColor = System.Drawing.SystemColors.Control
        Me.btnRepresentativeHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRepresentativeHistory.Location = New System.Drawing.Point(530, 95)
        Me.btnRepresentativeHistory.Name = "btnRepresentativeHistory"
        Me.btnRepresentativeHistory.Size = New System.Drawing.Size(183, 33)
        Me.btnRepresentativeHistory.TabIndex = 18
        Me.btnRepresentativeHistory.Text = "&Representative and Proxy History"
        Me.btnRepresentativeHistory.UseVisualStyleBackColor = False
        '
        'ucboEducationLevel
        '
        Appearance20.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance20.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboEducationLevel.Appearance = Appearance20
        Me.ucboEducationLevel.AutoSize = False
        Me.ucboEducationLevel.CheckedListSettings.CheckStateMember = ""
        Me.ucboEducationLevel.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance21.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance21.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboEducationLevel.DisplayLayout.Override.HotTrackRowAppearance = Appearance21
        Me.ucboEducationLevel.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboEducationLevel.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboEducationLevel.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboEducationLevel.Location = New System.Drawing.Point(263, 77)
        Me.ucboEducationLevel.Name = "ucboEducationLevel"
        Me.ucboEducationLevel.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboEducationLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboEducationLevel.Size = New System.Drawing.Size(257, 21)
        Me.ucboEducationLevel.TabIndex = 16
        Me.ucboEducationLevel.Tag = "EduLevel"
        '
        'lblRegisterToVote
        '
        Me.lblRegisterToVote.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRegisterToVote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegisterToVote.Location = New System.Drawing.Point(171, 108)
        Me.lblRegisterToVote.Name = "lblRegisterToVote"
        Me.lblRegisterToVote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRegisterToVote.Size = New System.Drawing.Size(86, 18)
        Me.lblRegisterToVote.TabIndex = 4
        Me.lblRegisterToVote.Text = "Register to Vote"
        '
        'lblEduLevel
        '
        Me.lblEduLevel.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEduLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEduLevel.Location = New System.Drawing.Point(172, 80)
        Me.lblEduLevel.Name = "lblEduLevel"
        Me.lblEduLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEduLevel.Size = New System.Drawing.Size(85, 18)
        Me.lblEduLevel.TabIndex = 2
        Me.lblEduLevel.Text = "Education Level"
        '
        'ucboMaritalStatus
        '
        Appearance27.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance27.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboMaritalStatus.Appearance = Appearance27
        Me.ucboMaritalStatus.AutoSize = False
        Me.ucboMaritalStatus.CheckedListSettings.CheckStateMember = ""
        Me.ucboMaritalStatus.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance28.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance28.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboMaritalStatus.DisplayLayout.Override.HotTrackRowAppearance = Appearance28
        Me.ucboMaritalStatus.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboMaritalStatus.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboMaritalStatus.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboMaritalStatus.Location = New System.Drawing.Point(263, 48)
        Me.ucboMaritalStatus.Name = "ucboMaritalStatus"
        Me.ucboMaritalStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboMaritalStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboMaritalStatus.Size = New System.Drawing.Size(257, 21)
        Me.ucboMaritalStatus.TabIndex = 15
        Me.ucboMaritalStatus.Tag = "MaritalStatus"
        '
        'ucboRelationshipRepresentative
        '
        Appearance33.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance33.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRelationshipRepresentative.Appearance = Appearance33
        Me.ucboRelationshipRepresentative.AutoSize = False
        Me.ucboRelationshipRepresentative.CheckedListSettings.CheckStateMember = ""
        Me.ucboRelationshipRepresentative.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance34.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance34.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRelationshipRepresentative.DisplayLayout.Override.HotTrackRowAppearance = Appearance34
        Me.ucboRelationshipRepresentative.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboRelationshipRepresentative.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRelationshipRepresentative.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRelationshipRepresentative.Location = New System.Drawing.Point(597, 16)
        Me.ucboRelationshipRepresentative.Name = "ucboRelationshipRepresentative"
        Me.ucboRelationshipRepresentative.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRelationshipRepresentative.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRelationshipRepresentative.Size = New System.Drawing.Size(116, 21)
        Me.ucboRelationshipRepresentative.TabIndex = 14
        Me.ucboRelationshipRepresentative.Tag = "AuthRepRelationship"
        '
        'lblMaritalStatus
        '
        Me.lblMaritalStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMaritalStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaritalStatus.Location = New System.Drawing.Point(184, 50)
        Me.lblMaritalStatus.Name = "lblMaritalStatus"
        Me.lblMaritalStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaritalStatus.Size = New System.Drawing.Size(73, 18)
        Me.lblMaritalStatus.TabIndex = 0
        Me.lblMaritalStatus.Text = "Marital Status"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel3.Location = New System.Drawing.Point(528, 19)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel3.Size = New System.Drawing.Size(68, 18)
        Me.UltraLabel3.TabIndex = 12
        Me.UltraLabel3.Text = "Relationship"
        '
        'txtAuthRepMI
        '
        Me.txtAuthRepMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepMI.Location = New System.Drawing.Point(500, 19)
        Me.txtAuthRepMI.MaxLength = 1
        Me.txtAuthRepMI.Name = "txtAuthRepMI"
        Me.txtAuthRepMI.Size = New System.Drawing.Size(20, 20)
        Me.txtAuthRepMI.TabIndex = 13
        '
        'txtAuthRepFirst
        '
        Me.txtAuthRepFirst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepFirst.Location = New System.Drawing.Point(326, 19)
        Me.txtAuthRepFirst.MaxLength = 20
        Me.txtAuthRepFirst.Name = "txtAuthRepFirst"
        Me.txtAuthRepFirst.Size = New System.Drawing.Size(150, 20)
        Me.txtAuthRepFirst.TabIndex = 12
        Me.txtAuthRepFirst.Tag = "AuthRepFirst"
        '
        'lblAuthRepMI
        '
        Me.lblAuthRepMI.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepMI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepMI.Location = New System.Drawing.Point(481, 21)
        Me.lblAuthRepMI.Name = "lblAuthRepMI"
        Me.lblAuthRepMI.Size = New System.Drawing.Size(17, 23)
        Me.lblAuthRepMI.TabIndex = 4
        Me.lblAuthRepMI.Text = "MI"
        '
        'lblAuthRepFirst
        '
        Me.lblAuthRepFirst.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepFirst.Location = New System.Drawing.Point(262, 20)
        Me.lblAuthRepFirst.Name = "lblAuthRepFirst"
        Me.lblAuthRepFirst.Size = New System.Drawing.Size(64, 18)
        Me.lblAuthRepFirst.TabIndex = 2
        Me.lblAuthRepFirst.Text = "First Name"
        '
        'lblAuthRepLast
        '
        Me.lblAuthRepLast.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAuthRepLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuthRepLast.Location = New System.Drawing.Point(7, 20)
        Me.lblAuthRepLast.Name = "lblAuthRepLast"
        Me.lblAuthRepLast.Size = New System.Drawing.Size(61, 18)
        Me.lblAuthRepLast.TabIndex = 0
        Me.lblAuthRepLast.Text = "Last Name"
        '
        'txtAuthRepLast
        '
        Me.txtAuthRepLast.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAuthRepLast.Location = New System.Drawing.Point(69, 19)
        Me.txtAuthRepLast.MaxLength = 25
        Me.txtAuthRepLast.Name = "txtAuthRepLast"
        Me.txtAuthRepLast.Size = New System.Drawing.Size(186, 20)
        Me.txtAuthRepLast.TabIndex = 11
        Me.txtAuthRepLast.Tag = "AuthRepLast"
        '
        'grpHouseholdLanguage
        '
        Me.grpHouseholdLanguage.BackColor = System.Drawing.Color.Transparent
        Me.grpHouseholdLanguage.Controls.Add(Me.ucboLanguage2)
        Me.grpHouseholdLanguage.Controls.Add(Me.ucboCorrespondencePreference)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblCorrespondencePreference)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkNeedInterpreter)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage2Spoken)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage2Read)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage1Spoken)
        Me.grpHouseholdLanguage.Controls.Add(Me.chkLanguage1Read)
        Me.grpHouseholdLanguage.Controls.Add(Me.ucboLanguage1)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblLanguage2)
        Me.grpHouseholdLanguage.Controls.Add(Me.lblLanguage1)
        Me.grpHouseholdLanguage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholdLanguage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpHouseholdLanguage.Location = New System.Drawing.Point(15, 6)
        Me.grpHouseholdLanguage.Name = "grpHouseholdLanguage"
        Me.grpHouseholdLanguage.Size = New System.Drawing.Size(720, 80)
        Me.grpHouseholdLanguage.TabIndex = 0
        Me.grpHouseholdLanguage.TabStop = False
        Me.grpHouseholdLanguage.Text = "Household Language(s)"
        '
        'ucboLanguage2
        '
        Appearance31.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance31.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboLanguage2.Appearance = Appearance31
        Me.ucboLanguage2.AutoSize = False
        Me.ucboLanguage2.CheckedListSettings.CheckStateMember = ""
        Me.ucboLanguage2.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance32.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance32.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboLanguage2.DisplayLayout.Override.HotTrackRowAppearance = Appearance32
        Me.ucboLanguage2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboLanguage2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboLanguage2.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboLanguage2.Location = New System.Drawing.Point(186, 47)
        Me.ucboLanguage2.Name = "ucboLanguage2"
        Me.ucboLanguage2.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboLanguage2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboLanguage2.Size = New System.Drawing.Size(136, 21)
        Me.ucboLanguage2.TabIndex = 8
        Me.ucboLanguage2.Tag = "Language2"
        '
        'ucboCorrespondencePreference
        '
        Appearance25.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance25.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboCorrespondencePreference.Appearance = Appearance25
        Me.ucboCorrespondencePreference.AutoSize = False
        Me.ucboCorrespondencePreference.CheckedListSettings.CheckStateMember = ""
        Me.ucboCorrespondencePreference.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance26.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance26.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboCorrespondencePreference.DisplayLayout.Override.HotTrackRowAppearance = Appearance26
        Me.ucboCorrespondencePreference.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboCorrespondencePreference.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboCorrespondencePreference.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboCorrespondencePreference.Location = New System.Drawing.Point(624, 18)
        Me.ucboCorrespondencePreference.Name = "ucboCorrespondencePreference"
        Me.ucboCorrespondencePreference.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboCorrespondencePreference.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboCorrespondencePreference.Size = New System.Drawing.Size(89, 21)
        Me.ucboCorrespondencePreference.TabIndex = 6
        Me.ucboCorrespondencePreference.Tag = ""
        '
        'lblCorrespondencePreference
        '
        Me.lblCorrespondencePreference.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCorrespondencePreference.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCorrespondencePreference.Location = New System.Drawing.Point(472, 21)
        Me.lblCorrespondencePreference.Name = "lblCorrespondencePreference"
        Me.lblCorrespondencePreference.Size = New System.Drawing.Size(148, 18)
        Me.lblCorrespondencePreference.TabIndex = 1
        Me.lblCorrespondencePreference.Text = "Correspondence Preference"
        '
        'chkNeedInterpreter
        '
        Me.chkNeedInterpreter.BackColor = System.Drawing.Color.Transparent
        Me.chkNeedInterpreter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNeedInterpreter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNeedInterpreter.Location = New System.Drawing.Point(9, 18)
        Me.chkNeedInterpreter.Name = "chkNeedInterpreter"
        Me.chkNeedInterpreter.Size = New System.Drawing.Size(100, 18)
        Me.chkNeedInterpreter.TabIndex = 0
        Me.chkNeedInterpreter.Text = "Need Interpreter"
        Me.chkNeedInterpreter.UseVisualStyleBackColor = False
        '
        'chkLanguage2Spoken
        '
        Me.chkLanguage2Spoken.BackColor = System.Drawing.Color.Transparent
        Me.chkLanguage2Spoken.Enabled = False
        Me.chkLanguage2Spoken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage2Spoken.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLanguage2Spoken.Location = New System.Drawing.Point(402, 47)
        Me.chkLanguage2Spoken.Name = "chkLanguage2Spoken"
        Me.chkLanguage2Spoken.Size = New System.Drawing.Size(60, 18)
        Me.chkLanguage2Spoken.TabIndex = 10
        Me.chkLanguage2Spoken.Text = "Spoken"
        Me.chkLanguage2Spoken.UseVisualStyleBackColor = False
        '
        'chkLanguage2Read
        '
        Me.chkLanguage2Read.BackColor = System.Drawing.Color.Transparent
        Me.chkLanguage2Read.Enabled = False
        Me.chkLanguage2Read.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage2Read.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLanguage2Read.Location = New System.Drawing.Point(338, 47)
        Me.chkLanguage2Read.Name = "chkLanguage2Read"
        Me.chkLanguage2Read.Size = New System.Drawing.Size(60, 18)
        Me.chkLanguage2Read.TabIndex = 9
        Me.chkLanguage2Read.Text = "Read"
        Me.chkLanguage2Read.UseVisualStyleBackColor = False
        '
        'chkLanguage1Spoken
        '
        Me.chkLanguage1Spoken.BackColor = System.Drawing.Color.Transparent
        Me.chkLanguage1Spoken.Checked = True
        Me.chkLanguage1Spoken.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLanguage1Spoken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage1Spoken.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLanguage1Spoken.Location = New System.Drawing.Point(402, 18)
        Me.chkLanguage1Spoken.Name = "chkLanguage1Spoken"
        Me.chkLanguage1Spoken.Size = New System.Drawing.Size(60, 18)
        Me.chkLanguage1Spoken.TabIndex = 4
        Me.chkLanguage1Spoken.Text = "Spoken"
        Me.chkLanguage1Spoken.UseVisualStyleBackColor = False
        '
        'chkLanguage1Read
        '
        Me.chkLanguage1Read.BackColor = System.Drawing.Color.Transparent
        Me.chkLanguage1Read.Checked = True
        Me.chkLanguage1Read.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLanguage1Read.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLanguage1Read.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLanguage1Read.Location = New System.Drawing.Point(338, 18)
        Me.chkLanguage1Read.Name = "chkLanguage1Read"
        Me.chkLanguage1Read.Size = New System.Drawing.Size(60, 18)
        Me.chkLanguage1Read.TabIndex = 3
        Me.chkLanguage1Read.Text = "Read"
        Me.chkLanguage1Read.UseVisualStyleBackColor = False
        '
        'ucboLanguage1
        '
        Appearance30.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance30.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboLanguage1.Appearance = Appearance30
        Me.ucboLanguage1.AutoSize = False
        Me.ucboLanguage1.CheckedListSettings.CheckStateMember = ""
        Me.ucboLanguage1.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance29.BackColor = System.Drawing.SystemColors.MenuHighlight
        Appearance29.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboLanguage1.DisplayLayout.Override.HotTrackRowAppearance = Appearance29
        Me.ucboLanguage1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ucboLanguage1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboLanguage1.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboLanguage1.Location = New System.Drawing.Point(186, 18)
        Me.ucboLanguage1.Name = "ucboLanguage1"
        Me.ucboLanguage1.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboLanguage1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboLanguage1.Size = New System.Drawing.Size(136, 21)
        Me.ucboLanguage1.TabIndex = 1
        Me.ucboLanguage1.Tag = "Language1"
        '
        'lblLanguage2
        '
        Me.lblLanguage2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLanguage2.ForeColor = System.Drawing.SystemColors.ControlText

    End Sub

End Class
