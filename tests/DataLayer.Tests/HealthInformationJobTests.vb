Imports System.Windows.Forms
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' F2: a breastfeeding mother's Health Information. Infant(s) Born from This Pregnancy > Edit (062
''' frmAddInfantInfo) of an infant on WIC whose Date Solids Were Introduced is empty passes its check, a date before the
''' birth does not; the Household Smoking answer offered (the HouseholdSmoke list) and saved for her comes back on her
''' household (055 ParticipantManager.SaveHouseholdSmokingCode, the last step of her save).
''' </summary>
Public Class HealthInformationJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim clinic As New WIC.Security.Location
        clinic.AgencyId = "010"
        clinic.ClinicId = "011"
        ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, New WIC.Security.Roles, clinic)
    End Sub

    Private Sub Exec(sql As String, ParamArray args As Object())
        mServer.NewHelper().ExecuteNonQuery(String.Format(sql, args))
    End Sub

    ''' <summary>Household householdId with the mother motherId (breastfeeding) and her infant infantId born on birth.</summary>
    Private Sub AddMotherAndInfant(householdId As String, motherId As String, infantId As String, birth As Date)
        Exec("INSERT INTO HOUSEHOLD (HOUSEHOLDID, ADDRESS, STATECD, ZIPCODE, COUNTYCD, LOCALMUNICIPALITYID, LEGALMUNICIPALITYID, HOWHEARDABOUTWIC, MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, HOUSEHOLDSIZE, LANGUAGE1, LANGUAGEPREFERENCE, HOMELESS, MIGRANT, INTERPRETERNEEDED, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('{0}', '12 Oak Street', 'ZZ', '99001', '001', '0001', '0001', '1', '12 Oak Street', 'Capital City', 'ZZ', '99001', 2, 'E', 'E', 'N', 'N', 'N', 'setup', '2026-01-05', 'N')", householdId)
        For Each m In {New With {.Id = motherId, .Name = "Maria", .Dob = #5/10/1995#, .Status = "B"}, New With {.Id = infantId, .Name = "Lily", .Dob = birth, .Status = "I"}}
            Exec("INSERT INTO MEMBER (STATEWICID, USERID, HOUSEHOLDID, AGENCYID, SERVICESITEID, APPLICATIONDATE, LASTNAME, FIRSTNAME, MIDDLEINITIAL, DATEOFBIRTH, GENDER, RACEETHNICITY, WICSTATUS, TERMINATED, HIGHRISK, ISSUANCEFREQUENCY, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('{0}', 'clinic1', '{1}', '010', '011', '2026-01-05', 'Lane', '{2}', '', '{3:yyyy-MM-dd}', 'F', '1', '{4}', 'N', 'N', '1', 'setup', '2026-01-05', 'N')", m.Id, householdId, m.Name, m.Dob, m.Status)
        Next
        Exec("INSERT INTO CHILD (STATEWICID, MOTHERSTATEWICID, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('{0}', '{1}', 'setup', '2026-01-05', 'N')", infantId, motherId)
    End Sub

    ''' <summary>The messages Verify of the infant's Edit dialog gives.</summary>
    Private Shared Function VerifyMessages(dialog As WIC.Windows.Participant.frmAddInfantInfo) As String()
        Try
            GetType(WIC.Windows.Participant.frmAddInfantInfo).GetMethod("Verify", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, Nothing)
        Catch ex As Reflection.TargetInvocationException
            ' the broken rules are raised together; they are read below
        End Try
        Dim rules = CType(GetType(WIC.Windows.Participant.frmAddInfantInfo).GetField("mBrokenRules", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog), DRALENIA.BPDS.Rules)
        Return rules.Cast(Of DRALENIA.BPDS.Rule)().Select(Function(r) r.Message).ToArray()
    End Function

    <Fact>
    Public Sub EditOfAnInfantWithNoSolidsDateLeavesTheDateEmptyAndADateBeforeTheBirthIsRefused()
        Dim birth As Date = Today.AddDays(-24)
        AddMotherAndInfant("10060001", "20060001", "20060002", birth)
        Dim participant As New Participant()
        participant.Member = Instance.ParticipantServicesAgent().GetMember("20060001")
        participant.Postpartum = New Postpartum()
        participant.Postpartum.ActualDeliveryDate = birth
        participant.Certification = New Certification()
        participant.Certification.WicStatusCode = "B"
        participant.PostPartumInfants = New PostPartumInfants()
        Dim infant As New PostPartumInfant()
        infant.StateWicId = "20060002"
        infant.HasEverBeenBreastfed = "Y"
        infant.IsCurrentlyBreastfed = True
        infant.AmountBreastfeedingCode = "2"
        participant.PostPartumInfants.Add(infant)
        Const SolidsRule As String = "Date Solids Were Introduced must be equal to or greater than the member's birth date."

        Using dialog As New WIC.Windows.Participant.frmAddInfantInfo()
            dialog.Participant = participant
            dialog.LinkedInfants = participant.PostPartumInfants
            dialog.SelectedInfantId = 0
            dialog.ActualDeliveryDate = birth
            dialog.Show()
            Application.DoEvents()
            Dim solids = CType(dialog.Controls.Find("uccDateSolidsIntroduced", True)(0), Infragistics.Win.UltraWinSchedule.UltraCalendarCombo)

            Assert.Equal("", solids.Text)
            Assert.DoesNotContain(SolidsRule, VerifyMessages(dialog))

            solids.Value = birth.AddDays(-1)
            Assert.Contains(SolidsRule, VerifyMessages(dialog))
        End Using
    End Sub

    <Fact>
    Public Sub TheHouseholdSmokingAnswerSavedForHerComesBackOnHerHousehold()
        AddMotherAndInfant("10060011", "20060011", "20060012", Today.AddDays(-24))
        Dim someoneSmokes = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.SmokingEnvironmentType).Cast(Of DictionaryListItem)().Single(Function(i) i.Description = "Someone smokes in the home")
        ' Her save writes the answer on her postpartum record of her certification, then the household's code from it.
        Exec("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, HOUSEHOLDSMOKING, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (6011, '20060011', '{0}', 'setup', '2026-01-05', 'N')", someoneSmokes.ExternalID)
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTWICSTATUS, POSTPARTUMID, CREATEUSERID, CREATEDTTM) VALUES (6011, '20060011', 'B', 6011, 'setup', '2026-01-05')")

        Call New ParticipantManager().SaveHouseholdSmokingCode("10060011", "20060011")

        ' The Health Information combo finds its row by the code read back (trailing blanks aside, as its list compares).
        Dim household = Instance.ParticipantServicesAgent().GetHousehold("10060011")
        Assert.Equal(someoneSmokes.ExternalID, household.SmokingEnvironmentCode.Trim())
    End Sub

    ''' <summary>Immunizations (062 frmImmunization) of an infant with a DTaP dose recorded without a dose number: Add
    ''' numbers her next DTaP dose from the numbered ones.</summary>
    <Fact>
    Public Sub TheNextDoseOfAVaccineIsNumberedWhenAnotherDoseHasNoNumber()
        AddMotherAndInfant("10060021", "20060021", "20060022", Today.AddMonths(-4))
        Exec("INSERT INTO IMMUNIZATIONDOSE (IMMUNIZATIONDOSEID, STATEWICID, SERIESID, VACCINEID, RECEIVEDDATE, VACCINEDOSE, SERIESDOSE, CREATEUSERID, CREATEDTTM) VALUES (6021, '20060022', 'DTAP', 'DTaP', '{0:yyyy-MM-dd}', '1', 1, 'setup', '2026-01-05'), (6022, '20060022', 'DTAP', 'DTaP', '{1:yyyy-MM-dd}', NULL, NULL, 'setup', '2026-01-05')", Today.AddMonths(-2), Today.AddMonths(-1))
        Dim infant = Instance.ParticipantServicesAgent().GetParticipant("20060022")

        Assert.Equal(2, infant.ImmunizationDoseItems.GetNextVaccineDose(New Vaccine With {.SeriesId = "DTAP", .VaccineId = "DTaP"}))
    End Sub

    ''' <summary>Health Information of an infant whose recorded mother has no member here (062 ctlHealthInformation
    ''' GetMotherGestationalInfo): looking her up gives an empty participant, with no infants to match.</summary>
    <Fact>
    Public Sub LookingUpAMotherWithNoMemberGivesAnEmptyParticipant()
        Dim mother = Instance.ParticipantServicesAgent().GetParticipant("20060031")

        Assert.Null(mother.Member)
        Assert.Null(mother.PostPartumInfants)
    End Sub

    ''' <summary>Runs one of the Health Information page's private steps.</summary>
    Private Shared Sub RunStep(page As WIC.Windows.Participant.ctlHealthInformation, name As String)
        GetType(WIC.Windows.Participant.ctlHealthInformation).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page, Nothing)
    End Sub

    ''' <summary>The Reasons Stopped Breastfeeding picked for a child with none stored are kept (062
    ''' ctlHealthInformation OnGetControlValuesInfantChild); they were dropped.</summary>
    <Fact>
    Public Sub TheStopReasonsPickedForAChildWithNoneStoredAreKept()
        Dim participant As New Participant()
        participant.StateWicId = "20060041"
        participant.Member = New Member()
        participant.Member.StateWicId = "20060041"
        participant.Child = New Child()
        participant.Child.StateWicId = "20060041"
        Dim weaned As New DictionaryListItem()
        weaned.ExternalID = "3"
        weaned.Description = "Baby weaned"
        Dim reasonList As New DictionaryListItems()
        reasonList.Add(weaned)

        Using page As New WIC.Windows.Participant.ctlHealthInformation()
            page.Participant = participant
            Dim reasons = CType(page.Controls.Find("lstBreastfeedReasonsStopped", True).Single(), ListBox)
            reasons.BindingContext = New BindingContext()
            reasons.DataSource = reasonList
            reasons.DisplayMember = "Description"
            reasons.ValueMember = "ExternalID"
            reasons.SetSelected(0, True)

            RunStep(page, "OnGetControlValuesInfantChild")
        End Using

        Assert.NotNull(participant.ChildBfStoppedReasons)
        Assert.Equal(1, participant.ChildBfStoppedReasons.Count)
        Assert.Equal("3", participant.ChildBfStoppedReasons.Item(0).StoppedBreastfeedingReasonCode)
    End Sub

    ''' <summary>A postpartum mother's locked, checked Diabetes box keeps her diabetes history (062
    ''' ctlHealthInformation OnGetControlValuesBFandNonBF); the postpartum flag was written instead.</summary>
    <Fact>
    Public Sub ALockedCheckedDiabetesBoxKeepsHerDiabetesHistory()
        Dim participant As New Participant()
        participant.StateWicId = "20060051"
        participant.Member = New Member()
        participant.Member.StateWicId = "20060051"
        participant.Woman = New Woman()
        participant.Postpartum = New Postpartum()

        Using page As New WIC.Windows.Participant.ctlHealthInformation()
            page.Participant = participant
            Dim diabetes = CType(page.Controls.Find("chkDiabetesMellitusPP", True).Single(), Infragistics.Win.UltraWinEditors.UltraCheckEditor)
            diabetes.Checked = True
            diabetes.Enabled = False

            RunStep(page, "OnGetControlValuesBFandNonBF")
        End Using

        Assert.True(participant.Woman.HasHistoryDiabetesMellitus)
    End Sub

    ''' <summary>The anemia cut-off (055 ParticipantUtils.GetAnemiaCutoff) of a pregnant woman who smokes 15 cigarettes a day
    ''' is that of her smoking band, not the non-smoker's.</summary>
    <Fact>
    Public Sub ASmokersAnemiaCutoffIsThatOfHerSmokingBand()
        Exec("INSERT INTO SMOKINGAMOUNT (SMOKINGAMOUNTID, DESCRIPTION, MINIMUM, MAXIMUM) VALUES (1, '10 to 19', 10, 19)")
        Exec("INSERT INTO ANEMIACUTOFF (WICSTATUS, AGECATEGORYID, ALTITUDEID, SMOKINGAMOUNTID, HEMATOCRITTHRESHOLD, HEMOGLOBINTHRESHOLD) VALUES ('P', '1', '', 0, 33, 11), ('P', '1', '', 1, 34, 11.3)")

        Assert.Equal(11.3D, ParticipantUtils.GetAnemiaCutoff("P", "1", "9999", 15).HemoglobinThresholdValue)
    End Sub

End Class
