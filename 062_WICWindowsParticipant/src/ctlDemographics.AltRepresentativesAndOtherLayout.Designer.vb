Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports System.ComponentModel

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.lblLanguage2.Location = New System.Drawing.Point(118, 49)
        Me.lblLanguage2.Name = "lblLanguage2"
        Me.lblLanguage2.Size = New System.Drawing.Size(64, 18)
        Me.lblLanguage2.TabIndex = 7
        Me.lblLanguage2.Text = "Language2"
        '
        'lblLanguage1
        '
        Me.lblLanguage1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLanguage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLanguage1.Location = New System.Drawing.Point(118, 21)
        Me.lblLanguage1.Name = "lblLanguage1"
        Me.lblLanguage1.Size = New System.Drawing.Size(64, 18)
        Me.lblLanguage1.TabIndex = 3
        Me.lblLanguage1.Text = "Language1"
        '
        'grpOther
        '
        Me.grpOther.BackColor = System.Drawing.Color.Transparent
        Me.grpOther.Controls.Add(Me.lblWICPriorityVal)
        Me.grpOther.Controls.Add(Me.lblTerminationDateVal)
        Me.grpOther.Controls.Add(Me.lblTerminationReasonVal)
        Me.grpOther.Controls.Add(Me.lblApplicationDateVal)
        Me.grpOther.Controls.Add(Me.lblWICPriorityText)
        Me.grpOther.Controls.Add(Me.lblTermDateText)
        Me.grpOther.Controls.Add(Me.lblAppDateText)
        Me.grpOther.Controls.Add(Me.lblTermReasonText)
        Me.grpOther.Controls.Add(Me.lblInEligibilityReasonVal)
        Me.grpOther.Controls.Add(Me.lblInEligReasonText)
        Me.grpOther.Controls.Add(Me.lblInEligibilityDateVal)
        Me.grpOther.Controls.Add(Me.lblInEligibilityDateText)
        Me.grpOther.Controls.Add(Me.lblWaitingListBeginDateVal)
        Me.grpOther.Controls.Add(Me.lblWaitListBeginDTText)
        Me.grpOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOther.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpOther.Location = New System.Drawing.Point(15, 343)
        Me.grpOther.Name = "grpOther"
        Me.grpOther.Size = New System.Drawing.Size(720, 124)
        Me.grpOther.TabIndex = 5
        Me.grpOther.TabStop = False
        '
        'lblWICPriorityVal
        '
        Me.lblWICPriorityVal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWICPriorityVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICPriorityVal.Location = New System.Drawing.Point(304, 96)
        Me.lblWICPriorityVal.Name = "lblWICPriorityVal"
        Me.lblWICPriorityVal.Size = New System.Drawing.Size(64, 16)
        Me.lblWICPriorityVal.TabIndex = 7
        '
        'lblTerminationDateVal
        '
        Me.lblTerminationDateVal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTerminationDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTerminationDateVal.Location = New System.Drawing.Point(620, 19)
        Me.lblTerminationDateVal.Name = "lblTerminationDateVal"
        Me.lblTerminationDateVal.Size = New System.Drawing.Size(64, 16)
        Me.lblTerminationDateVal.TabIndex = 5
        '
        'lblTerminationReasonVal
        '
        Me.lblTerminationReasonVal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTerminationReasonVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTerminationReasonVal.Location = New System.Drawing.Point(304, 19)
        Me.lblTerminationReasonVal.Name = "lblTerminationReasonVal"
        Me.lblTerminationReasonVal.Size = New System.Drawing.Size(152, 29)
        Me.lblTerminationReasonVal.TabIndex = 3
        '
        'lblApplicationDateVal
        '
        Me.lblApplicationDateVal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblApplicationDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblApplicationDateVal.Location = New System.Drawing.Point(104, 19)
        Me.lblApplicationDateVal.Name = "lblApplicationDateVal"
        Me.lblApplicationDateVal.Size = New System.Drawing.Size(64, 16)
        Me.lblApplicationDateVal.TabIndex = 1
        '
        'lblWICPriorityText
        '
        Me.lblWICPriorityText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWICPriorityText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWICPriorityText.Location = New System.Drawing.Point(232, 96)
        Me.lblWICPriorityText.Name = "lblWICPriorityText"
        Me.lblWICPriorityText.Size = New System.Drawing.Size(65, 18)
        Me.lblWICPriorityText.TabIndex = 6
        Me.lblWICPriorityText.Text = "WIC Priority"
        '
        'lblTermDateText
        '
        Me.lblTermDateText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTermDateText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTermDateText.Location = New System.Drawing.Point(522, 19)
        Me.lblTermDateText.Name = "lblTermDateText"
        Me.lblTermDateText.Size = New System.Drawing.Size(91, 18)
        Me.lblTermDateText.TabIndex = 4
        Me.lblTermDateText.Text = "Termination Date"
        '
        'lblAppDateText
        '
        Me.lblAppDateText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAppDateText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAppDateText.Location = New System.Drawing.Point(13, 19)
        Me.lblAppDateText.Name = "lblAppDateText"
        Me.lblAppDateText.Size = New System.Drawing.Size(87, 18)
        Me.lblAppDateText.TabIndex = 0
        Me.lblAppDateText.Text = "Application Date"
        '
        'lblTermReasonText
        '
        Me.lblTermReasonText.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTermReasonText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTermReasonText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTermReasonText.Location = New System.Drawing.Point(200, 19)
        Me.lblTermReasonText.Name = "lblTermReasonText"
        Me.lblTermReasonText.Size = New System.Drawing.Size(106, 18)
        Me.lblTermReasonText.TabIndex = 2
        Me.lblTermReasonText.Text = "Termination Reason"
        '
        'lblInEligibilityReasonVal
        '
        Me.lblInEligibilityReasonVal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInEligibilityReasonVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblInEligibilityReasonVal.Location = New System.Drawing.Point(304, 56)
        Me.lblInEligibilityReasonVal.Name = "lblInEligibilityReasonVal"
        Me.lblInEligibilityReasonVal.Size = New System.Drawing.Size(152, 33)
        Me.lblInEligibilityReasonVal.TabIndex = 9
        '
        'lblInEligReasonText
        '
        Me.lblInEligReasonText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInEligReasonText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInEligReasonText.Location = New System.Drawing.Point(199, 56)
        Me.lblInEligReasonText.Name = "lblInEligReasonText"
        Me.lblInEligReasonText.Size = New System.Drawing.Size(99, 18)
        Me.lblInEligReasonText.TabIndex = 8
        Me.lblInEligReasonText.Text = "Ineligibility Reason"
        '
        'lblInEligibilityDateVal
        '
        Me.lblInEligibilityDateVal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInEligibilityDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblInEligibilityDateVal.Location = New System.Drawing.Point(620, 56)
        Me.lblInEligibilityDateVal.Name = "lblInEligibilityDateVal"
        Me.lblInEligibilityDateVal.Size = New System.Drawing.Size(64, 16)
        Me.lblInEligibilityDateVal.TabIndex = 11
        '
        'lblInEligibilityDateText
        '
        Me.lblInEligibilityDateText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInEligibilityDateText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInEligibilityDateText.Location = New System.Drawing.Point(468, 56)
        Me.lblInEligibilityDateText.Name = "lblInEligibilityDateText"
        Me.lblInEligibilityDateText.Size = New System.Drawing.Size(145, 18)
        Me.lblInEligibilityDateText.TabIndex = 10
        Me.lblInEligibilityDateText.Text = "Ineligibility Determined Date"
        '
        'lblWaitingListBeginDateVal
        '
        Me.lblWaitingListBeginDateVal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWaitingListBeginDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWaitingListBeginDateVal.Location = New System.Drawing.Point(620, 80)
        Me.lblWaitingListBeginDateVal.Name = "lblWaitingListBeginDateVal"
        Me.lblWaitingListBeginDateVal.Size = New System.Drawing.Size(64, 18)
        Me.lblWaitingListBeginDateVal.TabIndex = 13
        '
        'lblWaitListBeginDTText
        '
        Me.lblWaitListBeginDTText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWaitListBeginDTText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWaitListBeginDTText.Location = New System.Drawing.Point(491, 80)
        Me.lblWaitListBeginDTText.Name = "lblWaitListBeginDTText"
        Me.lblWaitListBeginDTText.Size = New System.Drawing.Size(122, 18)
        Me.lblWaitListBeginDTText.TabIndex = 12
        Me.lblWaitListBeginDTText.Text = "Waiting List Begin Date"
        '
        'grpAltRepProxy2
        '
        Me.grpAltRepProxy2.BackColor = System.Drawing.Color.Transparent
        Me.grpAltRepProxy2.Controls.Add(Me.UltraLabel1)
        Me.grpAltRepProxy2.Controls.Add(Me.ucboRelationshipAltRepresentative2)
        Me.grpAltRepProxy2.Controls.Add(Me.txtProxyMI)
        Me.grpAltRepProxy2.Controls.Add(Me.txtProxyFirst)
        Me.grpAltRepProxy2.Controls.Add(Me.lblProxyMi)
        Me.grpAltRepProxy2.Controls.Add(Me.lblProxyFirst)
        Me.grpAltRepProxy2.Controls.Add(Me.lblProxyLast)
        Me.grpAltRepProxy2.Controls.Add(Me.txtProxyLast)
        Me.grpAltRepProxy2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAltRepProxy2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpAltRepProxy2.Location = New System.Drawing.Point(15, 290)
        Me.grpAltRepProxy2.Name = "grpAltRepProxy2"
        Me.grpAltRepProxy2.Size = New System.Drawing.Size(720, 52)
        Me.grpAltRepProxy2.TabIndex = 4
        Me.grpAltRepProxy2.TabStop = False
        Me.grpAltRepProxy2.Text = "Alternate Representative/Proxy 2"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(528, 22)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(68, 18)
        Me.UltraLabel1.TabIndex = 11
        Me.UltraLabel1.Text = "Relationship"
        '
        'ucboRelationshipAltRepresentative2
        '
        appearance17.ForeColor = System.Drawing.SystemColors.WindowText
        appearance17.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRelationshipAltRepresentative2.Appearance = appearance17
        Me.ucboRelationshipAltRepresentative2.AutoSize = False
        Me.ucboRelationshipAltRepresentative2.CheckedListSettings.CheckStateMember = ""
        Me.ucboRelationshipAltRepresentative2.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        appearance16.BackColor = System.Drawing.SystemColors.MenuHighlight
        appearance16.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRelationshipAltRepresentative2.DisplayLayout.Override.HotTrackRowAppearance = appearance16
        Me.ucboRelationshipAltRepresentative2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ucboRelationshipAltRepresentative2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRelationshipAltRepresentative2.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRelationshipAltRepresentative2.Location = New System.Drawing.Point(597, 20)
        Me.ucboRelationshipAltRepresentative2.Name = "ucboRelationshipAltRepresentative2"
        Me.ucboRelationshipAltRepresentative2.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRelationshipAltRepresentative2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRelationshipAltRepresentative2.Size = New System.Drawing.Size(116, 21)
        Me.ucboRelationshipAltRepresentative2.TabIndex = 33
        Me.ucboRelationshipAltRepresentative2.Tag = "AltRep2Relationship"
        '
        'txtProxyMI
        '
        Me.txtProxyMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProxyMI.Location = New System.Drawing.Point(500, 20)
        Me.txtProxyMI.MaxLength = 1
        Me.txtProxyMI.Name = "txtProxyMI"
        Me.txtProxyMI.Size = New System.Drawing.Size(20, 20)
        Me.txtProxyMI.TabIndex = 32
        '
        'txtProxyFirst
        '
        Me.txtProxyFirst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProxyFirst.Location = New System.Drawing.Point(326, 20)
        Me.txtProxyFirst.MaxLength = 20
        Me.txtProxyFirst.Name = "txtProxyFirst"
        Me.txtProxyFirst.Size = New System.Drawing.Size(150, 20)
        Me.txtProxyFirst.TabIndex = 31
        '
        'lblProxyMi
        '
        Me.lblProxyMi.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblProxyMi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProxyMi.Location = New System.Drawing.Point(481, 22)
        Me.lblProxyMi.Name = "lblProxyMi"
        Me.lblProxyMi.Size = New System.Drawing.Size(17, 23)
        Me.lblProxyMi.TabIndex = 4
        Me.lblProxyMi.Text = "MI"
        '
        'lblProxyFirst
        '
        Me.lblProxyFirst.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblProxyFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProxyFirst.Location = New System.Drawing.Point(262, 22)
        Me.lblProxyFirst.Name = "lblProxyFirst"
        Me.lblProxyFirst.Size = New System.Drawing.Size(64, 18)
        Me.lblProxyFirst.TabIndex = 2
        Me.lblProxyFirst.Text = "First Name"
        '
        'lblProxyLast
        '
        Me.lblProxyLast.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblProxyLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProxyLast.Location = New System.Drawing.Point(7, 22)
        Me.lblProxyLast.Name = "lblProxyLast"
        Me.lblProxyLast.Size = New System.Drawing.Size(61, 18)
        Me.lblProxyLast.TabIndex = 0
        Me.lblProxyLast.Text = "Last Name"
        '
        'txtProxyLast
        '
        Me.txtProxyLast.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProxyLast.Location = New System.Drawing.Point(69, 20)
        Me.txtProxyLast.MaxLength = 25
        Me.txtProxyLast.Name = "txtProxyLast"
        Me.txtProxyLast.Size = New System.Drawing.Size(186, 20)
        Me.txtProxyLast.TabIndex = 30
        '
        'grpAltRepProxy1
        '
        Me.grpAltRepProxy1.BackColor = System.Drawing.Color.Transparent
        Me.grpAltRepProxy1.Controls.Add(Me.ucboRelationshipAltRepresentative1)
        Me.grpAltRepProxy1.Controls.Add(Me.UltraLabel2)
        Me.grpAltRepProxy1.Controls.Add(Me.txtAltAuthRepMI)
        Me.grpAltRepProxy1.Controls.Add(Me.txtAltAuthRepFirst)
        Me.grpAltRepProxy1.Controls.Add(Me.lblAltAuthRepMI)
        Me.grpAltRepProxy1.Controls.Add(Me.lblAltAuthRepFirst)
        Me.grpAltRepProxy1.Controls.Add(Me.lblAltAuthRepLast)
        Me.grpAltRepProxy1.Controls.Add(Me.txtAltAuthRepLast)
        Me.grpAltRepProxy1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAltRepProxy1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpAltRepProxy1.Location = New System.Drawing.Point(15, 236)
        Me.grpAltRepProxy1.Name = "grpAltRepProxy1"
        Me.grpAltRepProxy1.Size = New System.Drawing.Size(720, 52)
        Me.grpAltRepProxy1.TabIndex = 3
        Me.grpAltRepProxy1.TabStop = False
        Me.grpAltRepProxy1.Text = "Alternate Representative/Proxy 1"
        '
        'ucboRelationshipAltRepresentative1
        '
        appearance18.ForeColor = System.Drawing.SystemColors.WindowText
        appearance18.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.ucboRelationshipAltRepresentative1.Appearance = appearance18
        Me.ucboRelationshipAltRepresentative1.AutoSize = False
        Me.ucboRelationshipAltRepresentative1.CheckedListSettings.CheckStateMember = ""
        Me.ucboRelationshipAltRepresentative1.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        appearance71.BackColor = System.Drawing.SystemColors.MenuHighlight
        appearance71.ForeColor = System.Drawing.SystemColors.Menu
        Me.ucboRelationshipAltRepresentative1.DisplayLayout.Override.HotTrackRowAppearance = appearance71
        Me.ucboRelationshipAltRepresentative1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ucboRelationshipAltRepresentative1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ucboRelationshipAltRepresentative1.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.ucboRelationshipAltRepresentative1.Location = New System.Drawing.Point(597, 20)
        Me.ucboRelationshipAltRepresentative1.Name = "ucboRelationshipAltRepresentative1"
        Me.ucboRelationshipAltRepresentative1.Padding = New System.Windows.Forms.Padding(0)
        Me.ucboRelationshipAltRepresentative1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ucboRelationshipAltRepresentative1.Size = New System.Drawing.Size(116, 21)
        Me.ucboRelationshipAltRepresentative1.TabIndex = 23
        Me.ucboRelationshipAltRepresentative1.Tag = "AltRep1Relationship"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(528, 22)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(68, 20)
        Me.UltraLabel2.TabIndex = 12
        Me.UltraLabel2.Text = "Relationship"
        '
        'txtAltAuthRepMI
        '
        Me.txtAltAuthRepMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAltAuthRepMI.Location = New System.Drawing.Point(500, 20)
        Me.txtAltAuthRepMI.MaxLength = 1
        Me.txtAltAuthRepMI.Name = "txtAltAuthRepMI"
        Me.txtAltAuthRepMI.Size = New System.Drawing.Size(20, 20)
        Me.txtAltAuthRepMI.TabIndex = 22
        '
        'txtAltAuthRepFirst
        '
        Me.txtAltAuthRepFirst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAltAuthRepFirst.Location = New System.Drawing.Point(326, 20)
        Me.txtAltAuthRepFirst.MaxLength = 20
        Me.txtAltAuthRepFirst.Name = "txtAltAuthRepFirst"
        Me.txtAltAuthRepFirst.Size = New System.Drawing.Size(150, 20)
        Me.txtAltAuthRepFirst.TabIndex = 21
        '
        'lblAltAuthRepMI
        '
        Me.lblAltAuthRepMI.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAltAuthRepMI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltAuthRepMI.Location = New System.Drawing.Point(481, 22)
        Me.lblAltAuthRepMI.Name = "lblAltAuthRepMI"
        Me.lblAltAuthRepMI.Size = New System.Drawing.Size(17, 20)
        Me.lblAltAuthRepMI.TabIndex = 4
        Me.lblAltAuthRepMI.Text = "MI"
        '
        'lblAltAuthRepFirst
        '
        Me.lblAltAuthRepFirst.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAltAuthRepFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltAuthRepFirst.Location = New System.Drawing.Point(262, 22)
        Me.lblAltAuthRepFirst.Name = "lblAltAuthRepFirst"
        Me.lblAltAuthRepFirst.Size = New System.Drawing.Size(64, 20)
        Me.lblAltAuthRepFirst.TabIndex = 2
        Me.lblAltAuthRepFirst.Text = "First Name"
        '
        'lblAltAuthRepLast
        '
        Me.lblAltAuthRepLast.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAltAuthRepLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAltAuthRepLast.Location = New System.Drawing.Point(7, 22)
        Me.lblAltAuthRepLast.Name = "lblAltAuthRepLast"
        Me.lblAltAuthRepLast.Size = New System.Drawing.Size(61, 20)
        Me.lblAltAuthRepLast.TabIndex = 0
        Me.lblAltAuthRepLast.Text = "Last Name"
        '
        'txtAltAuthRepLast
        '
        Me.txtAltAuthRepLast.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAltAuthRepLast.Location = New System.Drawing.Point(69, 20)
        Me.txtAltAuthRepLast.MaxLength = 25
        Me.txtAltAuthRepLast.Name = "txtAltAuthRepLast"
        Me.txtAltAuthRepLast.Size = New System.Drawing.Size(186, 20)
        Me.txtAltAuthRepLast.TabIndex = 20
        '
        'tpDemographics
        '
        Me.tpDemographics.Location = New System.Drawing.Point(4, 4)
        Me.tpDemographics.Name = "tpDemographics"
        Me.tpDemographics.Size = New System.Drawing.Size(725, 428)
        Me.tpDemographics.TabIndex = 2
        Me.tpDemographics.Text = "Additional Info 2"
        Me.tpDemographics.Visible = False
        '
        'utcDemographics
        '
        Me.utcDemographics.Controls.Add(Me.utscDemographics)
        Me.utcDemographics.Controls.Add(Me.utpSubDemographics)
        Me.utcDemographics.Controls.Add(Me.utpAdditionalInfo1)
        Me.utcDemographics.Controls.Add(Me.utpAdditionalInfo2)
        Me.utcDemographics.Location = New System.Drawing.Point(4, 3)
        Me.utcDemographics.Name = "utcDemographics"
        Me.utcDemographics.SharedControlsPage = Me.utscDemographics
        Me.utcDemographics.Size = New System.Drawing.Size(772, 481)
        Me.utcDemographics.TabIndex = 3
        Me.utcDemographics.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.RightTop
        Tab1.TabPage = Me.utpSubDemographics
        Tab1.Text = "Demographics"
        Tab2.TabPage = Me.utpAdditionalInfo1
        Tab2.Text = "AdditionalInfo1"
        Tab3.TabPage = Me.utpAdditionalInfo2
        Tab3.Text = "AdditionalInfo2"
        Me.utcDemographics.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1, Tab2, Tab3})
        '
        'utscDemographics
        '
        Me.utscDemographics.Location = New System.Drawing.Point(-10000, -10000)
        Me.utscDemographics.Name = "utscDemographics"
        Me.utscDemographics.Size = New System.Drawing.Size(746, 477)
        '
        'chkBatchIssuance
        '
        Me.chkBatchIssuance.AutoSize = True
        Me.chkBatchIssuance.Location = New System.Drawing.Point(621, 349)
        Me.chkBatchIssuance.Name = "chkBatchIssuance"
        Me.chkBatchIssuance.Size = New System.Drawing.Size(100, 17)
        Me.chkBatchIssuance.TabIndex = 112
        Me.chkBatchIssuance.Text = "Batch Issuance"
        Me.chkBatchIssuance.UseVisualStyleBackColor = True
        '
        'ctlDemographics
        '
        Me.Controls.Add(Me.utcDemographics)
        Me.Name = "ctlDemographics"
        Me.Size = New System.Drawing.Size(780, 500)
        Me.utpSubDemographics.ResumeLayout(False)
        Me.utpSubDemographics.PerformLayout()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboReasonNotPresent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboResidencyProof, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboIDProof, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboGender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPhysicallyPresent.ResumeLayout(False)
        Me.grpAnnualIncome.ResumeLayout(False)
        Me.grpMailAddr.ResumeLayout(False)
        Me.grpMailAddr.PerformLayout()
        Me.grpHomeless.ResumeLayout(False)
        Me.grpHomeless.PerformLayout()
        CType(Me.uccDateVerify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMother.ResumeLayout(False)
        Me.grpMother.PerformLayout()
        Me.utpAdditionalInfo1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgDupes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboMedicalHomeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboInsuranceType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboDisability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboHowHeardWic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStateUseQuestions.ResumeLayout(False)
        Me.grpStateUseQuestions.PerformLayout()
        Me.grpLocalQuestions.ResumeLayout(False)
        Me.grpLocalQuestions.PerformLayout()
        Me.utpAdditionalInfo2.ResumeLayout(False)
        Me.grpAuthRep.ResumeLayout(False)
        Me.grpAuthRep.PerformLayout()
        CType(Me.ucboRegisterToVote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboEducationLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboMaritalStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboRelationshipRepresentative, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHouseholdLanguage.ResumeLayout(False)
        CType(Me.ucboLanguage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboCorrespondencePreference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboLanguage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOther.ResumeLayout(False)
        Me.grpAltRepProxy2.ResumeLayout(False)
        Me.grpAltRepProxy2.PerformLayout()
        CType(Me.ucboRelationshipAltRepresentative2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAltRepProxy1.ResumeLayout(False)
        Me.grpAltRepProxy1.PerformLayout()
        CType(Me.ucboRelationshipAltRepresentative1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcDemographics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcDemographics.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
