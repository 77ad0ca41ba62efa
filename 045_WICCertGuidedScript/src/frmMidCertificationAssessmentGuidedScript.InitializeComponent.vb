#Region " Imports "

Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common

Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing

#End Region

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMidCertificationAssessmentGuidedScript))
        Me.tbbPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbCertGuidedScript = New System.Windows.Forms.ToolBar()
        Me.tbbEndCertificationProcess = New System.Windows.Forms.ToolBarButton()
        Me.tbbClose = New System.Windows.Forms.ToolBarButton()
        Me.imgLstToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.grpCertGuidedScript = New System.Windows.Forms.GroupBox()
        Me.picEBTHouseholdDemo = New System.Windows.Forms.PictureBox()
        Me.lnkEBTHouseholdDemo = New System.Windows.Forms.LinkLabel()
        Me.picCPAFollowup = New System.Windows.Forms.PictureBox()
        Me.picSoapNote = New System.Windows.Forms.PictureBox()
        Me.picFoodPrescription = New System.Windows.Forms.PictureBox()
        Me.picNutritionEducation = New System.Windows.Forms.PictureBox()
        Me.picReferrals = New System.Windows.Forms.PictureBox()
        Me.picRiskfactors = New System.Windows.Forms.PictureBox()
        Me.picDietIntake = New System.Windows.Forms.PictureBox()
        Me.picImmunization = New System.Windows.Forms.PictureBox()
        Me.picHWB = New System.Windows.Forms.PictureBox()
        Me.picHealthInformation = New System.Windows.Forms.PictureBox()
        Me.picDemographics = New System.Windows.Forms.PictureBox()
        Me.lnkCPADeterminedFollowup = New System.Windows.Forms.LinkLabel()
        Me.lnkCreateSoapNote = New System.Windows.Forms.LinkLabel()
        Me.lnkFoodPrescription = New System.Windows.Forms.LinkLabel()
        Me.lnkNutritionEdu = New System.Windows.Forms.LinkLabel()
        Me.lnkReferrals = New System.Windows.Forms.LinkLabel()
        Me.lnkRiskFactors = New System.Windows.Forms.LinkLabel()
        Me.lnkVENA = New System.Windows.Forms.LinkLabel()
        Me.lnkImmunizations = New System.Windows.Forms.LinkLabel()
        Me.lnkHWB = New System.Windows.Forms.LinkLabel()
        Me.lnkHealthInformation = New System.Windows.Forms.LinkLabel()
        Me.lnkDemographic = New System.Windows.Forms.LinkLabel()
        Me.grpHHLDMemberInfo = New System.Windows.Forms.GroupBox()
        Me.dgRiskFactors = New WIC.Windows.Common.DataGrid()
        Me.lblIssuance = New System.Windows.Forms.Label()
        Me.lblIssuanceVal = New System.Windows.Forms.Label()
        Me.chkHighRisk = New System.Windows.Forms.CheckBox()
        Me.sbParticipantList = New System.Windows.Forms.StatusBar()
        Me.sbpStatus1 = New System.Windows.Forms.StatusBarPanel()
        Me.sbpStatus2 = New System.Windows.Forms.StatusBarPanel()
        Me.sbpStatus3 = New System.Windows.Forms.StatusBarPanel()
        Me.imglstCommonToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.miFile = New System.Windows.Forms.MenuItem()
        Me.miExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.miMidCertificationAssessment = New System.Windows.Forms.MenuItem()
        Me.miDemographics = New System.Windows.Forms.MenuItem()
        Me.miHealthInformation = New System.Windows.Forms.MenuItem()
        Me.miHWB = New System.Windows.Forms.MenuItem()
        Me.miImmunizations = New System.Windows.Forms.MenuItem()
        Me.miDietIntake = New System.Windows.Forms.MenuItem()
        Me.miRiskFactors = New System.Windows.Forms.MenuItem()
        Me.miReferrals = New System.Windows.Forms.MenuItem()
        Me.miNutritionEdu = New System.Windows.Forms.MenuItem()
        Me.miFoodPrescription = New System.Windows.Forms.MenuItem()
        Me.miCreateSoapNote = New System.Windows.Forms.MenuItem()
        Me.miCPAFollowup = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.miEndCert = New System.Windows.Forms.MenuItem()
        Me.miCloseCert = New System.Windows.Forms.MenuItem()
        Me.miActivities = New System.Windows.Forms.MenuItem()
        Me.miManageAlerts = New System.Windows.Forms.MenuItem()
        Me.miManageNotes = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.miHelp = New System.Windows.Forms.MenuItem()
        Me.miHelpOnScreen = New System.Windows.Forms.MenuItem()
        Me.miWicHelpTopics = New System.Windows.Forms.MenuItem()
        Me.miAboutWic = New System.Windows.Forms.MenuItem()
        Me.mnuCertGuidedScript = New System.Windows.Forms.MainMenu(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.tbManage = New System.Windows.Forms.ToolBar()
        Me.tbbManageAlerts = New System.Windows.Forms.ToolBarButton()
        Me.tbbManageNotes = New System.Windows.Forms.ToolBarButton()
        Me.datagridTextBoxColumn1 = New WIC.Windows.Common.DataGridTextColumn()
        Me.datagridTextBoxColumn2 = New WIC.Windows.Common.DataGridTextColumn()
        Me.grpCertGuidedScript.SuspendLayout()
        CType(Me.picEBTHouseholdDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCPAFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSoapNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoodPrescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNutritionEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReferrals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRiskfactors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDietIntake, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImmunization, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHWB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHealthInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDemographics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHHLDMemberInfo.SuspendLayout()
        CType(Me.dgRiskFactors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpStatus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpStatus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbpStatus3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbbPrint
        '
        Me.tbbPrint.Name = "tbbPrint"
        '
        'tbCertGuidedScript
        '
        Me.tbCertGuidedScript.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbEndCertificationProcess, Me.tbbClose})
        Me.tbCertGuidedScript.ButtonSize = New System.Drawing.Size(32, 32)
        Me.tbCertGuidedScript.Divider = False
        Me.tbCertGuidedScript.Dock = System.Windows.Forms.DockStyle.None
        Me.tbCertGuidedScript.DropDownArrows = True
        Me.tbCertGuidedScript.Location = New System.Drawing.Point(389, 0)
        Me.tbCertGuidedScript.Name = "tbCertGuidedScript"
        Me.tbCertGuidedScript.ShowToolTips = True
        Me.tbCertGuidedScript.Size = New System.Drawing.Size(100, 26)
        Me.tbCertGuidedScript.TabIndex = 3
        Me.tbCertGuidedScript.Wrappable = False
        '
        'tbbEndCertificationProcess
        '
        Me.tbbEndCertificationProcess.Name = "tbbEndCertificationProcess"
        Me.tbbEndCertificationProcess.ToolTipText = EndCertificationToolText
        '
        'tbbClose
        '
        Me.tbbClose.ImageIndex = 2
        Me.tbbClose.Name = "tbbClose"
        Me.tbbClose.ToolTipText = CloseCertificationToolText
        '
        'imgLstToolBar
        '
        Me.imgLstToolBar.ImageStream = CType(resources.GetObject("imgLstToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLstToolBar.TransparentColor = System.Drawing.Color.Transparent
        '
        'grpCertGuidedScript
        '
        Me.grpCertGuidedScript.Controls.Add(Me.picEBTHouseholdDemo)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkEBTHouseholdDemo)
        Me.grpCertGuidedScript.Controls.Add(Me.picCPAFollowup)
        Me.grpCertGuidedScript.Controls.Add(Me.picSoapNote)
        Me.grpCertGuidedScript.Controls.Add(Me.picFoodPrescription)
        Me.grpCertGuidedScript.Controls.Add(Me.picNutritionEducation)
        Me.grpCertGuidedScript.Controls.Add(Me.picReferrals)
        Me.grpCertGuidedScript.Controls.Add(Me.picRiskfactors)
        Me.grpCertGuidedScript.Controls.Add(Me.picDietIntake)
        Me.grpCertGuidedScript.Controls.Add(Me.picImmunization)
        Me.grpCertGuidedScript.Controls.Add(Me.picHWB)
        Me.grpCertGuidedScript.Controls.Add(Me.picHealthInformation)
        Me.grpCertGuidedScript.Controls.Add(Me.picDemographics)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkCPADeterminedFollowup)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkCreateSoapNote)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkFoodPrescription)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkNutritionEdu)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkReferrals)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkRiskFactors)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkVENA)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkImmunizations)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkHWB)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkHealthInformation)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkDemographic)
        Me.grpCertGuidedScript.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCertGuidedScript.Location = New System.Drawing.Point(8, 40)
        Me.grpCertGuidedScript.Name = "grpCertGuidedScript"
        Me.grpCertGuidedScript.Size = New System.Drawing.Size(588, 219)
        Me.grpCertGuidedScript.TabIndex = 4
        Me.grpCertGuidedScript.TabStop = False
        Me.grpCertGuidedScript.Text = MessageBoxCaption
        '
        'picEBTHouseholdDemo
        '
        Me.picEBTHouseholdDemo.Enabled = False
        Me.picEBTHouseholdDemo.Location = New System.Drawing.Point(37, 34)
        Me.picEBTHouseholdDemo.Name = "picEBTHouseholdDemo"
        Me.picEBTHouseholdDemo.Size = New System.Drawing.Size(28, 28)
        Me.picEBTHouseholdDemo.TabIndex = 49
        Me.picEBTHouseholdDemo.TabStop = False
        Me.picEBTHouseholdDemo.Visible = False
        '
        'lnkEBTHouseholdDemo
        '
        Me.lnkEBTHouseholdDemo.Enabled = False
        Me.lnkEBTHouseholdDemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEBTHouseholdDemo.LinkColor = System.Drawing.Color.Black
        Me.lnkEBTHouseholdDemo.Location = New System.Drawing.Point(76, 40)
        Me.lnkEBTHouseholdDemo.Name = "lnkEBTHouseholdDemo"
        Me.lnkEBTHouseholdDemo.Size = New System.Drawing.Size(222, 17)
        Me.lnkEBTHouseholdDemo.TabIndex = 1
        Me.lnkEBTHouseholdDemo.TabStop = True
        Me.lnkEBTHouseholdDemo.Text = "EBT Household Demographics"
        Me.lnkEBTHouseholdDemo.Visible = False
        '
        'picCPAFollowup
        '
        Me.picCPAFollowup.Location = New System.Drawing.Point(321, 126)
        Me.picCPAFollowup.Name = "picCPAFollowup"
        Me.picCPAFollowup.Size = New System.Drawing.Size(28, 28)
        Me.picCPAFollowup.TabIndex = 46
        Me.picCPAFollowup.TabStop = False
        '
        'picSoapNote
        '
        Me.picSoapNote.Location = New System.Drawing.Point(321, 99)
        Me.picSoapNote.Name = "picSoapNote"
        Me.picSoapNote.Size = New System.Drawing.Size(28, 28)
        Me.picSoapNote.TabIndex = 45
        Me.picSoapNote.TabStop = False
        '
        'picFoodPrescription
        '
        Me.picFoodPrescription.Location = New System.Drawing.Point(321, 74)
        Me.picFoodPrescription.Name = "picFoodPrescription"
        Me.picFoodPrescription.Size = New System.Drawing.Size(28, 28)
        Me.picFoodPrescription.TabIndex = 44
        Me.picFoodPrescription.TabStop = False
        '
        'picNutritionEducation
        '
        Me.picNutritionEducation.Location = New System.Drawing.Point(321, 46)
        Me.picNutritionEducation.Name = "picNutritionEducation"
        Me.picNutritionEducation.Size = New System.Drawing.Size(28, 28)
        Me.picNutritionEducation.TabIndex = 43
        Me.picNutritionEducation.TabStop = False
        '
        'picReferrals
        '
        Me.picReferrals.Location = New System.Drawing.Point(321, 18)
        Me.picReferrals.Name = "picReferrals"
        Me.picReferrals.Size = New System.Drawing.Size(28, 28)
        Me.picReferrals.TabIndex = 42
        Me.picReferrals.TabStop = False
        '
        'picRiskfactors
        '
        Me.picRiskfactors.Location = New System.Drawing.Point(38, 151)
        Me.picRiskfactors.Name = "picRiskfactors"
        Me.picRiskfactors.Size = New System.Drawing.Size(28, 28)
        Me.picRiskfactors.TabIndex = 41
        Me.picRiskfactors.TabStop = False
        '
        'picDietIntake
        '
        Me.picDietIntake.Location = New System.Drawing.Point(38, 126)
        Me.picDietIntake.Name = "picDietIntake"
        Me.picDietIntake.Size = New System.Drawing.Size(28, 28)
        Me.picDietIntake.TabIndex = 40
        Me.picDietIntake.TabStop = False
        '
        'picImmunization
        '
        Me.picImmunization.Location = New System.Drawing.Point(38, 99)
        Me.picImmunization.Name = "picImmunization"
        Me.picImmunization.Size = New System.Drawing.Size(28, 28)
        Me.picImmunization.TabIndex = 39
        Me.picImmunization.TabStop = False
        '
        'picHWB
        '
        Me.picHWB.Location = New System.Drawing.Point(38, 74)
        Me.picHWB.Name = "picHWB"
        Me.picHWB.Size = New System.Drawing.Size(28, 28)
        Me.picHWB.TabIndex = 38
        Me.picHWB.TabStop = False
        '
        'picHealthInformation
        '
        Me.picHealthInformation.Location = New System.Drawing.Point(38, 46)
        Me.picHealthInformation.Name = "picHealthInformation"
        Me.picHealthInformation.Size = New System.Drawing.Size(28, 28)
        Me.picHealthInformation.TabIndex = 37
        Me.picHealthInformation.TabStop = False
        '
        'picDemographics
        '
        Me.picDemographics.Location = New System.Drawing.Point(38, 18)
        Me.picDemographics.Name = "picDemographics"
        Me.picDemographics.Size = New System.Drawing.Size(HomelessVerifiedDays, 32)
        Me.picDemographics.TabIndex = 36
        Me.picDemographics.TabStop = False
        '
        'lnkCPADeterminedFollowup
        '
        Me.lnkCPADeterminedFollowup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCPADeterminedFollowup.LinkColor = System.Drawing.Color.Black
        Me.lnkCPADeterminedFollowup.Location = New System.Drawing.Point(360, 132)
        Me.lnkCPADeterminedFollowup.Name = "lnkCPADeterminedFollowup"
        Me.lnkCPADeterminedFollowup.Size = New System.Drawing.Size(176, 17)
        Me.lnkCPADeterminedFollowup.TabIndex = 11
        Me.lnkCPADeterminedFollowup.TabStop = True
        Me.lnkCPADeterminedFollowup.Text = "CPA Determined Follow-up"
        '
        'lnkCreateSoapNote
        '
        Me.lnkCreateSoapNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCreateSoapNote.LinkColor = System.Drawing.Color.Black
        Me.lnkCreateSoapNote.Location = New System.Drawing.Point(360, 104)
        Me.lnkCreateSoapNote.Name = "lnkCreateSoapNote"
        Me.lnkCreateSoapNote.Size = New System.Drawing.Size(176, 17)
        Me.lnkCreateSoapNote.TabIndex = 10
        Me.lnkCreateSoapNote.TabStop = True
        Me.lnkCreateSoapNote.Text = "Add SOAP Notes"
        '
        'lnkFoodPrescription
        '
        Me.lnkFoodPrescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkFoodPrescription.LinkColor = System.Drawing.Color.Black
        Me.lnkFoodPrescription.Location = New System.Drawing.Point(360, 80)
        Me.lnkFoodPrescription.Name = "lnkFoodPrescription"
        Me.lnkFoodPrescription.Size = New System.Drawing.Size(176, 17)
        Me.lnkFoodPrescription.TabIndex = 9
        Me.lnkFoodPrescription.TabStop = True
        Me.lnkFoodPrescription.Text = "Food Prescription"
        '
        'lnkNutritionEdu
        '
        Me.lnkNutritionEdu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkNutritionEdu.LinkColor = System.Drawing.Color.Black
        Me.lnkNutritionEdu.Location = New System.Drawing.Point(360, 52)
        Me.lnkNutritionEdu.Name = "lnkNutritionEdu"
        Me.lnkNutritionEdu.Size = New System.Drawing.Size(176, 17)
        Me.lnkNutritionEdu.TabIndex = 8
        Me.lnkNutritionEdu.TabStop = True
        Me.lnkNutritionEdu.Text = "Nutrition Education"
        '
        'lnkReferrals
        '
        Me.lnkReferrals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReferrals.LinkColor = System.Drawing.Color.Black
        Me.lnkReferrals.Location = New System.Drawing.Point(360, 24)
        Me.lnkReferrals.Name = "lnkReferrals"
        Me.lnkReferrals.Size = New System.Drawing.Size(176, 17)
        Me.lnkReferrals.TabIndex = 7
        Me.lnkReferrals.TabStop = True
        Me.lnkReferrals.Text = "Referrals/Other Programs"
        '
        'lnkRiskFactors
        '
        Me.lnkRiskFactors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRiskFactors.LinkColor = System.Drawing.Color.Black
        Me.lnkRiskFactors.Location = New System.Drawing.Point(76, 160)
        Me.lnkRiskFactors.Name = "lnkRiskFactors"
        Me.lnkRiskFactors.Size = New System.Drawing.Size(176, 17)
        Me.lnkRiskFactors.TabIndex = 6
        Me.lnkRiskFactors.TabStop = True
        Me.lnkRiskFactors.Text = "Risk Factors/High Risk"
        '
        'lnkVENA
        '
        Me.lnkVENA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkVENA.LinkColor = System.Drawing.Color.Black
        Me.lnkVENA.Location = New System.Drawing.Point(76, 132)
        Me.lnkVENA.Name = "lnkVENA"
        Me.lnkVENA.Size = New System.Drawing.Size(176, 17)
        Me.lnkVENA.TabIndex = 5
        Me.lnkVENA.TabStop = True
        Me.lnkVENA.Text = "Nutrition Assessment"
        '
        'lnkImmunizations
        '
        Me.lnkImmunizations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkImmunizations.LinkColor = System.Drawing.Color.Black
        Me.lnkImmunizations.Location = New System.Drawing.Point(76, 104)
        Me.lnkImmunizations.Name = "lnkImmunizations"
        Me.lnkImmunizations.Size = New System.Drawing.Size(176, 17)
        Me.lnkImmunizations.TabIndex = 4
        Me.lnkImmunizations.TabStop = True
        Me.lnkImmunizations.Text = "Immunizations"
        '
        'lnkHWB
        '
        Me.lnkHWB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkHWB.LinkColor = System.Drawing.Color.Black
        Me.lnkHWB.Location = New System.Drawing.Point(76, 80)
        Me.lnkHWB.Name = "lnkHWB"
        Me.lnkHWB.Size = New System.Drawing.Size(176, 17)
        Me.lnkHWB.TabIndex = 3
        Me.lnkHWB.TabStop = True
        Me.lnkHWB.Text = "Height, Weight, and Blood"
        '
        'lnkHealthInformation
        '
        Me.lnkHealthInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkHealthInformation.LinkColor = System.Drawing.Color.Black
        Me.lnkHealthInformation.Location = New System.Drawing.Point(76, 52)
        Me.lnkHealthInformation.Name = "lnkHealthInformation"
        Me.lnkHealthInformation.Size = New System.Drawing.Size(176, 17)
        Me.lnkHealthInformation.TabIndex = 2
        Me.lnkHealthInformation.TabStop = True
        Me.lnkHealthInformation.Text = "Health Information"
        '
        'lnkDemographic
        '
        Me.lnkDemographic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDemographic.LinkColor = System.Drawing.Color.Black
        Me.lnkDemographic.Location = New System.Drawing.Point(76, 24)
        Me.lnkDemographic.Name = "lnkDemographic"
        Me.lnkDemographic.Size = New System.Drawing.Size(176, 17)
        Me.lnkDemographic.TabIndex = 0
        Me.lnkDemographic.TabStop = True
        Me.lnkDemographic.Text = "Demographics"
        '
        'grpHHLDMemberInfo
        '
        Me.grpHHLDMemberInfo.Controls.Add(Me.dgRiskFactors)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblIssuance)
        Me.grpHHLDMemberInfo.Controls.Add(Me.lblIssuanceVal)
        Me.grpHHLDMemberInfo.Controls.Add(Me.chkHighRisk)
        Me.grpHHLDMemberInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHHLDMemberInfo.Location = New System.Drawing.Point(8, 265)
        Me.grpHHLDMemberInfo.Name = "grpHHLDMemberInfo"
        Me.grpHHLDMemberInfo.Size = New System.Drawing.Size(588, 156)
        Me.grpHHLDMemberInfo.TabIndex = 5
        Me.grpHHLDMemberInfo.TabStop = False
        Me.grpHHLDMemberInfo.Text = "Household Member Information"
        '
        'dgRiskFactors
        '
        Me.dgRiskFactors.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgRiskFactors.CaptionVisible = False
        Me.dgRiskFactors.DataMember = ""
        Me.dgRiskFactors.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgRiskFactors.Location = New System.Drawing.Point(192, 16)
        Me.dgRiskFactors.Mode = WIC.Windows.Common.SelectionMode.None
        Me.dgRiskFactors.Name = "dgRiskFactors"
        Me.dgRiskFactors.RowHeadersVisible = False
        Me.dgRiskFactors.Size = New System.Drawing.Size(388, 128)
        Me.dgRiskFactors.TabIndex = 9
        '
        'lblIssuance
        '
        Me.lblIssuance.Location = New System.Drawing.Point(52, 41)
        Me.lblIssuance.Name = "lblIssuance"
        Me.lblIssuance.Size = New System.Drawing.Size(56, 16)
        Me.lblIssuance.TabIndex = 1
        Me.lblIssuance.Text = "Issuance"
        Me.lblIssuance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIssuanceVal
        '
        Me.lblIssuanceVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblIssuanceVal.Location = New System.Drawing.Point(116, 41)
        Me.lblIssuanceVal.Name = "lblIssuanceVal"
        Me.lblIssuanceVal.Size = New System.Drawing.Size(124, 16)
        Me.lblIssuanceVal.TabIndex = 2
        '
        'chkHighRisk
        '
        Me.chkHighRisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHighRisk.Location = New System.Drawing.Point(16, 16)
        Me.chkHighRisk.Name = "chkHighRisk"
        Me.chkHighRisk.Size = New System.Drawing.Size(104, 24)
        Me.chkHighRisk.TabIndex = 0
        Me.chkHighRisk.Text = "High Risk"
        '
        'sbParticipantList
        '
        Me.sbParticipantList.Location = New System.Drawing.Point(0, 409)
        Me.sbParticipantList.Name = "sbParticipantList"
        Me.sbParticipantList.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpStatus1, Me.sbpStatus2, Me.sbpStatus3})
        Me.sbParticipantList.ShowPanels = True
        Me.sbParticipantList.Size = New System.Drawing.Size(612, 22)
        Me.sbParticipantList.TabIndex = 6
        '
        'sbpStatus1
        '
        Me.sbpStatus1.Name = "sbpStatus1"
        '
        'sbpStatus2
        '
        Me.sbpStatus2.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.sbpStatus2.Name = "sbpStatus2"
        '
        'sbpStatus3
        '
        Me.sbpStatus3.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.sbpStatus3.Name = "sbpStatus3"
        '
        'imglstCommonToolbar
        '
        Me.imglstCommonToolbar.ImageStream = CType(resources.GetObject("imglstCommonToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstCommonToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miExit
        '
        Me.miExit.Index = 0
        Me.miExit.Text = "&Exit"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = -1
        Me.MenuItem6.Text = "-"
        '
        'miMidCertificationAssessment
        '
        Me.miMidCertificationAssessment.Index = 2
        Me.miMidCertificationAssessment.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miDemographics, Me.miHealthInformation, Me.miHWB, Me.miImmunizations, Me.miDietIntake, Me.miRiskFactors, Me.miReferrals, Me.miNutritionEdu, Me.miFoodPrescription, Me.miCreateSoapNote, Me.miCPAFollowup, Me.MenuItem14, Me.miEndCert, Me.miCloseCert})
        Me.miMidCertificationAssessment.Text = "&Mid-certification Assessment"
        '
        'miDemographics
        '
        Me.miDemographics.Index = 0
        Me.miDemographics.Text = "&Demographics"
        '
        'miHealthInformation
        '
        Me.miHealthInformation.Index = 1
        Me.miHealthInformation.Text = "&Health Information"
        '
        'miHWB
        '
        Me.miHWB.Index = 2
        Me.miHWB.Text = "Height, &Weight, and Blood Work"
        '
        'miImmunizations
        '
        Me.miImmunizations.Index = 3
        Me.miImmunizations.Text = "&Immunizations"
        '
        'miDietIntake
        '
        Me.miDietIntake.Index = 4
        Me.miDietIntake.Text = "&Nutrition Assessment"
        '
        'miRiskFactors
        '
        Me.miRiskFactors.Index = 5
        Me.miRiskFactors.Text = "&Risk Factors/High Risk"
        '
        'miReferrals
        '
        Me.miReferrals.Index = 6
        Me.miReferrals.Text = "Referrals/&Other Programs"
        '
        'miNutritionEdu
        '
        Me.miNutritionEdu.Index = 7
        Me.miNutritionEdu.Text = "Nutrition &Education"
        '
        'miFoodPrescription
        '
        Me.miFoodPrescription.Index = 8
        Me.miFoodPrescription.Text = "&Food Prescription"
        '
        'miCreateSoapNote
        '
        Me.miCreateSoapNote.Index = 9
        Me.miCreateSoapNote.Text = "Add &SOAP Notes"
        '
        'miCPAFollowup
        '
        Me.miCPAFollowup.Index = 10
        Me.miCPAFollowup.Text = "CPA-determined &Follow-up"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 11
        Me.MenuItem14.Text = "-"
        '
        'miEndCert
        '
        Me.miEndCert.Index = 12
        Me.miEndCert.Text = "End Mid-certification &Assessment"
        '
        'miCloseCert
        '
        Me.miCloseCert.Index = 13
        Me.miCloseCert.Text = "&Close Mid-certification Assessment"
        '
        'miActivities
        '
        Me.miActivities.Index = 1
        Me.miActivities.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miManageAlerts, Me.miManageNotes})
        Me.miActivities.Text = "&Activities"
        '
        'miManageAlerts
        '
        Me.miManageAlerts.Index = 0
        Me.miManageAlerts.Text = "Manage &Alerts"
        '
        'miManageNotes
        '
        Me.miManageNotes.Index = 1
        Me.miManageNotes.Text = "Manage &Notes"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = -1
        Me.MenuItem18.Text = ""
        '
        'miHelp
        '
        Me.miHelp.Index = 3
        Me.miHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miHelpOnScreen, Me.miWicHelpTopics, Me.miAboutWic})
        Me.miHelp.Text = "&Help"
        '
        'miHelpOnScreen
        '
        Me.miHelpOnScreen.Index = 0
        Me.miHelpOnScreen.Text = "Help On &Screen"
        '
        'miWicHelpTopics
        '
        Me.miWicHelpTopics.Index = 1
        Me.miWicHelpTopics.Text = "&WIC Help Topics"
        '
        'miAboutWic
        '
        Me.miAboutWic.Index = 2
        Me.miAboutWic.Text = "&About WIC"
        '
        'mnuCertGuidedScript
        '
        Me.mnuCertGuidedScript.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miActivities, Me.miMidCertificationAssessment, Me.miHelp})
        '
        'tbManage
        '
        Me.tbManage.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbManageAlerts, Me.tbbManageNotes})
        Me.tbManage.ButtonSize = New System.Drawing.Size(32, 32)
        Me.tbManage.Divider = False
        Me.tbManage.Dock = System.Windows.Forms.DockStyle.None
        Me.tbManage.DropDownArrows = True
        Me.tbManage.Location = New System.Drawing.Point(234, 0)
        Me.tbManage.Name = "tbManage"
        Me.tbManage.ShowToolTips = True
        Me.tbManage.Size = New System.Drawing.Size(60, 26)
        Me.tbManage.TabIndex = 9
        Me.tbManage.Wrappable = False
        '
        'tbbManageAlerts
        '
        Me.tbbManageAlerts.Name = "tbbManageAlerts"
        Me.tbbManageAlerts.ToolTipText = "Manage Alerts"
        '
        'tbbManageNotes
        '
        Me.tbbManageNotes.ImageIndex = 2
        Me.tbbManageNotes.Name = "tbbManageNotes"
        Me.tbbManageNotes.ToolTipText = "Manage Notes"
        '
        'datagridTextBoxColumn1
        '
        Me.datagridTextBoxColumn1.Format = ""
        Me.datagridTextBoxColumn1.FormatInfo = Nothing
        Me.datagridTextBoxColumn1.HeaderText = RiskFactorIdHeaderText
        Me.datagridTextBoxColumn1.Width = 75
        '
        'datagridTextBoxColumn2
        '
        Me.datagridTextBoxColumn2.Format = ""
        Me.datagridTextBoxColumn2.FormatInfo = Nothing
        Me.datagridTextBoxColumn2.HeaderText = "Description"
        Me.datagridTextBoxColumn2.Width = 75
        '
        'frmMidCertificationAssessmentGuidedScript
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(612, 431)
        Me.Controls.Add(Me.tbManage)
        Me.Controls.Add(Me.sbParticipantList)
        Me.Controls.Add(Me.grpHHLDMemberInfo)
        Me.Controls.Add(Me.grpCertGuidedScript)
        Me.Controls.Add(Me.tbCertGuidedScript)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuCertGuidedScript
        Me.MinimizeBox = False
        Me.Name = "frmMidCertificationAssessmentGuidedScript"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = MessageBoxCaption
        Me.grpCertGuidedScript.ResumeLayout(False)
        CType(Me.picEBTHouseholdDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCPAFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSoapNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoodPrescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNutritionEducation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReferrals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRiskfactors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDietIntake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImmunization, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHWB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHealthInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDemographics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHHLDMemberInfo.ResumeLayout(False)
        CType(Me.dgRiskFactors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpStatus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpStatus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbpStatus3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
