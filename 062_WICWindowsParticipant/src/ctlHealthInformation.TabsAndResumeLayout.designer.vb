Partial Public Class ctlHealthInformation
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()

        Dim utp_Postpartum As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim utp_Pregnancy As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab

        Me.lblBirthHeightIn.Size = New System.Drawing.Size(16, 16)
        Me.lblBirthHeightIn.TabIndex = 2
        Me.lblBirthHeightIn.Text = "In"
        Me.lblBirthHeightIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBirthWeightOzs.Location = New System.Drawing.Point(353, 47)
        Me.lblBirthWeightOzs.Name = "lblBirthWeightOzs"
        Me.lblBirthWeightOzs.Size = New System.Drawing.Size(28, 16)
        Me.lblBirthWeightOzs.TabIndex = 9
        Me.lblBirthWeightOzs.Text = "Ozs"
        Me.lblBirthWeightOzs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBirthWeightLbs.Location = New System.Drawing.Point(303, 47)
        Me.lblBirthWeightLbs.Name = "lblBirthWeightLbs"
        Me.lblBirthWeightLbs.Size = New System.Drawing.Size(24, 16)
        Me.lblBirthWeightLbs.TabIndex = 7
        Me.lblBirthWeightLbs.Text = "Lbs"
        Me.lblBirthWeightLbs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboBirthFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthFacility.Location = New System.Drawing.Point(82, 72)
        Me.cboBirthFacility.Name = "cboBirthFacility"
        Me.cboBirthFacility.Size = New System.Drawing.Size(505, 21)
        Me.cboBirthFacility.TabIndex = 7
        Me.cboBirthFacility.Tag = "BirthFacility"
        Me.lblBirthFacility.Location = New System.Drawing.Point(9, 74)
        Me.lblBirthFacility.Name = "lblBirthFacility"
        Me.lblBirthFacility.Size = New System.Drawing.Size(68, 16)
        Me.lblBirthFacility.TabIndex = 13
        Me.lblBirthFacility.Text = "Birth Facility"
        Me.lblBirthFacility.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBirthHeight.Location = New System.Drawing.Point(9, 47)
        Me.lblBirthHeight.Name = "lblBirthHeight"
        Me.lblBirthHeight.Size = New System.Drawing.Size(68, 16)
        Me.lblBirthHeight.TabIndex = 0
        Me.lblBirthHeight.Text = "Birth Height"
        Me.lblBirthHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBirthWeight.Location = New System.Drawing.Point(206, 47)
        Me.lblBirthWeight.Name = "lblBirthWeight"
        Me.lblBirthWeight.Size = New System.Drawing.Size(68, 16)
        Me.lblBirthWeight.TabIndex = 5
        Me.lblBirthWeight.Text = "Birth Weight"
        Me.lblBirthWeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpMedicalCondition.Controls.Add(Me.chkHypertensionC)
        Me.grpMedicalCondition.Controls.Add(Me.chkDiabetesMellitusC)
        Me.grpMedicalCondition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMedicalCondition.Location = New System.Drawing.Point(427, 399)
        Me.grpMedicalCondition.Name = "grpMedicalCondition"
        Me.grpMedicalCondition.Size = New System.Drawing.Size(312, 43)
        Me.grpMedicalCondition.TabIndex = 4
        Me.grpMedicalCondition.TabStop = False
        Me.grpMedicalCondition.Text = "Medical Conditions"
        Me.chkHypertensionC.BackColor = System.Drawing.Color.Transparent
        Me.chkHypertensionC.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkHypertensionC.Location = New System.Drawing.Point(121, 17)
        Me.chkHypertensionC.Name = "chkHypertensionC"
        Me.chkHypertensionC.Size = New System.Drawing.Size(188, 18)
        Me.chkHypertensionC.TabIndex = 16
        Me.chkHypertensionC.Text = "Hypertension or Prehypertension"
        Me.chkDiabetesMellitusC.BackColor = System.Drawing.Color.Transparent
        Me.chkDiabetesMellitusC.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDiabetesMellitusC.Location = New System.Drawing.Point(9, 17)
        Me.chkDiabetesMellitusC.Name = "chkDiabetesMellitusC"
        Me.chkDiabetesMellitusC.Size = New System.Drawing.Size(110, 18)
        Me.chkDiabetesMellitusC.TabIndex = 15
        Me.chkDiabetesMellitusC.Text = "Diabetes Mellitus"
        Me.lblPrenatalCheckUpMonthYear.Location = New System.Drawing.Point(248, 44)
        Me.lblPrenatalCheckUpMonthYear.Name = "lblPrenatalCheckUpMonthYear"
        Me.lblPrenatalCheckUpMonthYear.Size = New System.Drawing.Size(156, 23)
        Me.lblPrenatalCheckUpMonthYear.TabIndex = 7
        Me.pnlWomen.Controls.Add(Me.utabHealthInformation)
        Me.pnlWomen.Location = New System.Drawing.Point(8, 0)
        Me.pnlWomen.Name = "pnlWomen"
        Me.pnlWomen.Size = New System.Drawing.Size(752, 529)
        Me.pnlWomen.TabIndex = 2

        Me.utabHealthInformation.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.utabHealthInformation.Controls.Add(Me.utpPostpartumInformation)
        Me.utabHealthInformation.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utabHealthInformation.Controls.Add(Me.utpPregnancyInformation)
        Me.utabHealthInformation.Location = New System.Drawing.Point(-5, 0)
        Me.utabHealthInformation.Name = "utabHealthInformation"
        Me.utabHealthInformation.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utabHealthInformation.Size = New System.Drawing.Size(754, 526)
        Me.utabHealthInformation.TabIndex = 3
        Me.utabHealthInformation.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.RightTop


        utp_Postpartum.TabPage = Me.utpPostpartumInformation
        utp_Postpartum.Text = "Postpartum Info"
        utp_Pregnancy.TabPage = Me.utpPregnancyInformation
        utp_Pregnancy.Text = "Pregnancy Info"
        Me.utabHealthInformation.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {utp_Postpartum, utp_Pregnancy})
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(728, 522)

        Me.Controls.Add(Me.pnlWomen)
        Me.Controls.Add(Me.pnlChild)
        Me.Name = "ctlHealthInformation"
        Me.Size = New System.Drawing.Size(761, 531)
        Me.utpPostpartumInformation.ResumeLayout(False)
        Me.grpHistoryOfPP.ResumeLayout(False)
        Me.grpCigaretteUsagePP.ResumeLayout(False)
        Me.grpCigaretteUsagePP.PerformLayout()
        CType(Me.ucboHouseholdSmokingPostpartum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPregnancyHistoryPP.ResumeLayout(False)
        Me.grpAlcoholIntakePP.ResumeLayout(False)
        Me.grpAlcoholIntakePP.PerformLayout()
        Me.grpPostPartumInfo.ResumeLayout(False)
        Me.grpPostPartumInfo.PerformLayout()
        CType(Me.uccFoodPkg3Verified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccLMPStartDatePostpartum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccHospitalDischargeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccActualDeliveryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccExpectedDeliveryPostpartum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpPregnancyInformation.ResumeLayout(False)
        Me.grpCigaretteUsage.ResumeLayout(False)
        Me.grpCigaretteUsage.PerformLayout()
        CType(Me.ucboHouseholdSmokingPregnancy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMultivitaminConsumption.ResumeLayout(False)
        Me.grpCurrentPregnancyInformation.ResumeLayout(False)
        Me.grpCurrentPregnancyInformation.PerformLayout()
        CType(Me.uccBFVerifiedDatePregnancy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFoodPkg3VerifiedPregnancy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccLMPStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccExpectedDeliveryDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPreviousPregnancyInformation.ResumeLayout(False)
        Me.grpPreviousPregnancyInformation.PerformLayout()
        Me.grpPregnancyHistory.ResumeLayout(False)
        Me.grpAlcoholIntake.ResumeLayout(False)
        Me.grpAlcoholIntake.PerformLayout()
        Me.pnlChild.ResumeLayout(False)
        Me.grpHealthInformation.ResumeLayout(False)
        CType(Me.ucboHouseholdSmokingChild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucboTVVideoViewing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFeedingInfo.ResumeLayout(False)
        Me.grpFeedingInfo.PerformLayout()
        CType(Me.uccDateSolidsWereIntroduced, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateSupplementalFeedingBegan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBreastfeedEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccBreastfeedStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateBreastfeedingVerified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFoodPkg3VerifiedChild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEverBreastfed.ResumeLayout(False)
        Me.grpMotherInfo.ResumeLayout(False)
        Me.grpMotherInfo.PerformLayout()
        CType(Me.uccMotherBirthDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWICInfo.ResumeLayout(False)
        Me.grpBirthInfo.ResumeLayout(False)
        Me.grpBirthInfo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpMedicalCondition.ResumeLayout(False)
        Me.pnlWomen.ResumeLayout(False)
        CType(Me.utabHealthInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utabHealthInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
