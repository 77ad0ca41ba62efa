Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' Jobs of the Participant Folder (011) done offline through the agents as its windows call them: opening a participant
''' with its alerts (frmParticipantFolder: GetParticipantWithAlerts), health notes (frmCreateHealthNote: SaveHealthNote;
''' frmNotes: GetHealthNotes) and the appointment schedule (frmGenerateParticipantAppointmentSchedule:
''' GetParticipantAppointmentSchedule by member or by household).
''' </summary>
Public Class ParticipantFolderJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
        ' Signed in at agency 010, clinic 011.
        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim clinic As New WIC.Security.Location
        clinic.AgencyId = "010"
        clinic.ClinicId = "011"
        ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, New WIC.Security.Roles, clinic)
    End Sub

    Private Sub Exec(sql As String)
        mServer.NewHelper().ExecuteNonQuery(sql)
    End Sub

    ''' <summary>A household with a woman (wicId1, pregnant) and her child (wicId2) at agency 010, clinic 011.</summary>
    Private Sub AddHousehold(householdId As String, wicId1 As String, wicId2 As String)
        Exec("INSERT INTO HOUSEHOLD (HOUSEHOLDID, ADDRESS, STATECD, ZIPCODE, COUNTYCD, LOCALMUNICIPALITYID, LEGALMUNICIPALITYID, HOWHEARDABOUTWIC, MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, TELEPHONE1, HOUSEHOLDSIZE, LANGUAGE1, LANGUAGEPREFERENCE, HOMELESS, MIGRANT, TANF, FOODSTAMPS, FDPIR, INTERPRETERNEEDED, HOUSEHOLDSMOKING, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('" & householdId & "', '5 Elm Street', 'ZZ', '99002', '001', '0001', '0001', '1', '5 Elm Street', 'Capital City', 'ZZ', '99002', '5555550123', 3, 'E', 'E', 'N', 'N', 'N', 'N', 'N', 'N', 'N', 'setup', '2026-01-05', 'N')")
        AddMember(wicId1, householdId, "Ann", "1995-04-12", "P")
        AddMember(wicId2, householdId, "Cody", "2024-02-01", "C")
    End Sub

    Private Sub AddMember(wicId As String, householdId As String, firstName As String, dateOfBirth As String, wicStatus As String)
        Exec("INSERT INTO MEMBER (STATEWICID, USERID, HOUSEHOLDID, AGENCYID, SERVICESITEID, APPLICATIONDATE, LASTNAME, FIRSTNAME, MIDDLEINITIAL, DATEOFBIRTH, GENDER, RACEETHNICITY, WICSTATUS, TERMINATED, HIGHRISK, MEDICAID, ISSUANCEFREQUENCY, SSN, EXTERNALID, MEDICALHOMEID, FOLLOWUPTOPIC, CERTIFICATIONID, PENDINGCERTIFICATIONID, FIXEDLOCATIONID, MedicalClinicID, MedicalProviderID, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('" & wicId & "', 'clinic1', '" & householdId & "', '010', '011', '2026-01-05', 'Lee', '" & firstName & "', '', '" & dateOfBirth & "', 'F', '1', '" & wicStatus & "', 'N', 'N', 'N', '1', '', '', 0, 0, 0, 0, 0, 0, 0, 'setup', '2026-01-05', 'N')")
        Exec("INSERT INTO MEMBEROTHINFO (STATEWICID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('" & wicId & "', 'N', 'setup', '2026-01-05')")
    End Sub

    Private Sub AddAlert(alertId As Integer, householdId As String, wicId As String, activeDate As Date, householdDisplay As String)
        Exec(String.Format("INSERT INTO ALERT (ALERTID, HOUSEHOLDID, STATEWICID, PROTECTED, MESSAGETEXT, ACTIVEDATE, HOUSEHOLDDISPLAY, FMALERT, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ({0}, '{1}', '{2}', 'N', 'Alert {0}', '{3:yyyy-MM-dd}', '{4}', 'N', 'N', 'setup', '2026-01-05')", alertId, householdId, wicId, activeDate, householdDisplay))
    End Sub

    <Fact>
    Public Sub TheFolderShowsTheMembersActiveAlertsAndOtherMembersAlertsMarkedForTheHousehold()
        AddHousehold("10000001", "20000001", "20000002")
        AddAlert(9001, "10000001", "20000001", Today.AddMonths(6), "N")   ' her own, active
        AddAlert(9002, "10000001", "20000001", Today, "Y")               ' her own, active through today
        AddAlert(9003, "10000001", "20000002", Today.AddMonths(6), "Y")   ' her child's, shown to the household
        AddAlert(9004, "10000001", "20000002", Today.AddMonths(6), "N")   ' her child's only
        AddAlert(9005, "10000001", "20000001", Today.AddDays(-1), "Y")    ' her own, expired

        Dim participant = Instance.ParticipantServicesAgent().GetParticipantWithAlerts("20000001")

        Assert.Equal("Ann", participant.Member.FirstName)
        Assert.Equal({9001, 9002, 9003}, participant.AlertListItems.Cast(Of AlertListItem)().Select(Function(a) a.AlertId).OrderBy(Function(i) i))
    End Sub

    ''' <summary>A note as frmCreateHealthNote fills it in and saves it.</summary>
    Private Shared Sub SaveNote(wicId As String, typeCode As String, text As String)
        Dim healthNote As New HealthNote
        healthNote.StateWicId = wicId
        healthNote.Text = text
        healthNote.TypeCode = typeCode
        healthNote.ApplicationAreaCode = "1"
        healthNote.UpdateRecordCode = "N"
        healthNote.CreateUserId = "clinic1"
        healthNote.CreateDate = Now
        healthNote.IsProtected = False
        Instance.ParticipantServicesAgent().SaveHealthNote(healthNote)
    End Sub

    <Fact>
    Public Sub AHealthNoteSavedIsReadBackForItsNoteTypes()
        AddHousehold("10000011", "20000011", "20000012")
        Dim agent = Instance.ParticipantServicesAgent()
        SaveNote("20000011", "1", "Discussed iron-rich foods")
        SaveNote("20000011", "2", "Breastfeeding going well")
        SaveNote("20000012", "1", "Her child's note")

        ' As frmNotes asks: the checked note types, each followed by a comma.
        Assert.Equal({"Discussed iron-rich foods"}, agent.GetHealthNotes("20000011", "1,").Cast(Of HealthNote)().Select(Function(n) n.Text))
        Assert.Equal({"Breastfeeding going well", "Discussed iron-rich foods"}, agent.GetHealthNotes("20000011", "1,2,").Cast(Of HealthNote)().Select(Function(n) n.Text).OrderBy(Function(t) t))
    End Sub

    ''' <summary>Add SOAP Note (061 frmCreateHealthNote): the note built for the participant breaks its lines with CR LF
    ''' alone, so the text saved (its breaks made bare LF) holds no stray CR.</summary>
    <Fact>
    Public Sub TheSoapNoteBuiltForTheParticipantHoldsNoStrayCarriageReturn()
        Using form As New WIC.Windows.Common.frmCreateHealthNote()
            form.Participant = Instance.ParticipantServicesAgent().GetParticipant("00000101")
            form.GetType().GetMethod("CreateSoapNote", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, Nothing)

            Dim text As String = form.Controls.Find("txtNoteText", True).Single().Text
            Assert.Contains("O:" & vbCrLf, text)
            Assert.DoesNotContain(vbCr & vbCr, text)
        End Using
    End Sub

    <Fact>
    Public Sub TheAppointmentScheduleIsTheMembersOrTheHouseholds()
        AddHousehold("10000021", "20000021", "20000022")
        AddHousehold("10000031", "20000031", "20000032")
        For Each appt In {Tuple.Create(1, "20000021", "10000021"), Tuple.Create(2, "20000022", "10000021"), Tuple.Create(3, "20000031", "10000031")}
            Exec(String.Format("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, APPOINTMENTRESOURCEID, STATEWICID, HOUSEHOLDID, DURATION, RESOURCECOLUMN, APPOINTMENTKEPT, CREATEUSERID, CREATEDTTM) VALUES ({0}, '010', '011', '2027-01-1{0}', '0930', 1, 1, '{1}', '{2}', 15, 1, 'N', 'setup', '2026-01-05')", appt.Item1, appt.Item2, appt.Item3))
        Next
        Dim calendar = Instance.CalendarServicesAgent()

        Assert.Equal({"20000021"}, calendar.GetParticipantAppointmentSchedule(String.Empty, "20000021").Cast(Of WIC.Calendar.ParticipantScheduleListItem)().Select(Function(s) s.StateWicId))
        Assert.Equal({"20000021", "20000022"}, calendar.GetParticipantAppointmentSchedule("10000021", String.Empty).Cast(Of WIC.Calendar.ParticipantScheduleListItem)().Select(Function(s) s.StateWicId).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub TheDemographicsSavedTwiceAreShownAgainAndEachEarlierMailAddressIsKept()
        AddHousehold("10000041", "20000041", "20000042")
        Dim agent = Instance.ParticipantServicesAgent()
        ' As the folder saves its Demographics tab, twice: a new mail address and e-mail each time.
        For Each street In {"7 Oak Street", "9 Pine Street"}
            Dim participant = agent.GetParticipant("20000041")
            participant.Household.MailAddress = street
            participant.Household.EmailAddress = "ann.lee@example.org"
            agent.SaveParticipant(participant)
        Next

        Dim reopened = agent.GetParticipant("20000041")
        Assert.Equal("9 Pine Street", reopened.Household.MailAddress)
        Assert.Equal("ann.lee@example.org", reopened.Household.EmailAddress)
        Assert.Equal({"5 Elm Street", "7 Oak Street"}, agent.GetHouseholdHistorys("10000041", "Address").Cast(Of HouseholdHistory)().Select(Function(h) h.MailAddress).OrderBy(Function(a) a))
    End Sub

    ''' <summary>A household history row without a ZIP or mailing ZIP gives them formatted as empty.</summary>
    <Fact>
    Public Sub AHouseholdHistoryRowWithoutAZipFormatsItEmpty()
        Dim history As New HouseholdHistory()

        Assert.Equal({"", ""}, {history.FormattedZip, history.FormattedMailZip})
    End Sub

    ''' <summary>P12: the Batch Issuance box ticked on the Demographics page (062 ctlDemographics) is read back into the member
    ''' after the folder has given the page its participant with the page's loaded flag cleared (frmParticipantFolder).</summary>
    <Fact>
    Public Sub TheBatchIssuanceBoxTickedOnTheDemographicsPageIsReadBackIntoTheMember()
        AddHousehold("10000043", "20000043", "20000044")
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), page As New WIC.Windows.Participant.ctlDemographics()
            Dim participant = Instance.ParticipantServicesAgent().GetParticipant("20000043")
            page.Participant = participant
            form.Controls.Add(page)
            page.Initialize()
            form.Show()
            page.mLoadedDemo1 = False
            page.Participant = participant
            CType(page.Controls.Find("chkBatchIssuance", True).Single(), System.Windows.Forms.CheckBox).Checked = True

            Assert.True(page.Participant.Member.IsBatchIssuance)
        End Using
    End Sub

    ''' <summary>P12, certifying a postpartum woman: her infants dialog (062 frmAddInfantInfo) offers the healthy birth status
    ''' under the healthy-term code 0 (its code 1 disables the birth fields) and links the infant born on her delivery date.</summary>
    <Fact>
    Public Sub TheInfantsDialogOffersAHealthyStatusAndLinksTheInfantBornOnTheDeliveryDate()
        AddHousehold("10000045", "20000045", "20000046")
        AddMember("20000047", "10000045", "Lily", "2026-11-25", "I")

        Dim healthy = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.HealthStatus, False, False).Cast(Of WIC.LocalCache.DictionaryListItem)().Single(Function(i) i.Description = "Healthy")
        Dim children = Instance.ParticipantServicesAgent().GetPossibleChildren(#11/25/2026#)

        Assert.Equal("0", healthy.ExternalID)
        Assert.Equal({"20000047"}, children.Cast(Of ParticipantLinkItem)().Select(Function(c) c.StateWicId))
    End Sub

    ''' <summary>F1 nutrition assessment: Add Contact (062 ctlInterviewAgencyTab) first asks whether she has a contact that day.</summary>
    <Fact>
    Public Sub ASecondNutritionAssessmentContactOnTheSameDayIsADuplicate()
        Exec("INSERT INTO NutritionAssessmentContact (NutritionAssessmentContactID, StateWICID, ContactDate, RFAssigned) VALUES (901, '00000102', '" & Today.ToString("yyyy-MM-dd") & "', 'N')")

        Assert.True(Instance.ParticipantServicesAgent().CheckForDuplicateNutritionAssessmentContact("00000102", Today, 0))
        Assert.False(Instance.ParticipantServicesAgent().CheckForDuplicateNutritionAssessmentContact("00000102", Today, 901))
    End Sub

    ''' <summary>F1 Nutrition Assessment tab (062 frmInterviewAgencyContact Finish, ctlInterviewAgencyTab): a contact saved with
    ''' its answer is read back with her contacts and shown in its summary.</summary>
    <Fact>
    Public Sub ANutritionAssessmentContactSavedIsReadBackAndSummarised()
        Exec("INSERT INTO InterviewText (InterviewTextID, Description) VALUES (9101, 'Do you eat fruit every day?')")
        Exec("INSERT INTO InterviewText (InterviewTextID, Description) VALUES (9102, 'Yes')")
        Exec("INSERT INTO InterviewQuestion (InterviewID, InterviewQuestionID, InterviewTextID, SortValue) VALUES (91, 9101, 9101, 1)")
        Exec("INSERT INTO InterviewAnswer (InterviewID, InterviewQuestionID, InterviewAnswerID, InterviewTextID) VALUES (91, 9101, 9102, 9102)")
        Dim package As New NutritionAssessmentContactPackage With {.ContactItems = New NutritionAssessmentContactItems, .RiskFactors = New NutritionAssessmentContactItemRiskFactors, .Comments = New InterviewComments, .ShortAnswers = New InterviewShortAnswers}
        package.Contact = New NutritionAssessmentContact With {.NutritionAssessmentContactID = package.GetNextValue(GetType(NutritionAssessmentContact).Name), .StateWICID = "00000101", .ContactDate = Today, .CertStartDate = Today, .RFAssigned = "N"}
        package.ContactItems.Add(New NutritionAssessmentContactItem With {.NutritionAssessmentContactItemID = package.GetNextValue(GetType(NutritionAssessmentContactItem).Name), .NutritionAssessmentContactID = package.Contact.NutritionAssessmentContactID, .InterviewID = 91, .InterviewQuestionID = 9101, .InterviewAnswerID = 9102})

        Instance.ParticipantServicesAgent().SaveNutritionAssessmentContact(package, "clinic1")

        Assert.Equal(1, Instance.ParticipantServicesAgent().GetNutritionAssessmentContacts("00000101", Nothing, Today).Contacts.Count)
        Dim summary As DataTable = Instance.ParticipantServicesAgent().GetNutritionAssessmentQuickView("00000101", Nothing, Today).Tables(0)
        Assert.Equal({"Q: Do you eat fruit every day?", "A: Yes"}, summary.Rows.Cast(Of DataRow)().Select(Function(r) r("DisplayType") & ": " & r("Description")))
    End Sub

    ''' <summary>F1 Print Participant Summary (011 frmPrintSummary): the period's nutrition education topics are printed.</summary>
    <Fact>
    Public Sub TheSummaryHoldsTheNutritionEducationTopicsOfThePeriod()
        Exec("INSERT INTO EDUCATIONCONTACTITEM (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE, TOPICCD) VALUES ('00000102', '2026-12-10', '1', '1', 1)")

        Dim summary = Instance.ParticipantServicesAgent().GetParticipantSummaryInfo(#12/1/2026#, #12/31/2026#, "00000102", Date.MinValue)

        Assert.Equal({"Healthy eating"}, summary.PrtGeTopicListItems.Cast(Of PrtGeTopicListItem)().Select(Function(t) t.Description))
    End Sub

    ''' <summary>The folder (011 frmParticipantFolder), not loaded, with this page and participant, as its methods reach them.</summary>
    Private Function Folder(pageName As String, page As System.Windows.Forms.Control, participant As WIC.Participant.Participant) As Object
        Dim folderType As Type = Reflection.Assembly.LoadFrom(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ParticipantFolderJobTests).Assembly.Location), "ParticipantFolder.exe")).GetType("ParticipantFolder.frmParticipantFolder")
        Dim result As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(folderType)
        folderType.GetProperty(pageName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(result, page)
        folderType.GetField("mParticipant", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(result, participant)
        Return result
    End Function

    Private Sub Run(folder As Object, method As String)
        folder.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(folder, Nothing)
    End Sub

    ''' <summary>HT/WT/Blood as the folder enables it for a completed certification (EnableHtWt) offers Add and Edit.</summary>
    <Fact>
    Public Sub TheHtWtBloodPageTheFolderEnablesOffersAddAndEdit()
        Dim page As New WIC.Windows.Participant.ctlHtWtBlood()
        Run(Folder("CtlHtWtBlood", page, Instance.ParticipantServicesAgent().GetParticipant("00000101")), "EnableHtWt")

        Assert.Equal({True, True}, {page.AddButton.Enabled, page.EditButton.Enabled})
    End Sub

    ''' <summary>Food Prescription as the folder disables it (DisableFoodPrescription, then its list of every
    ''' prescription) has Add and Edit greyed, and once the folder enables it (EnableFoodPrescription) Add on.</summary>
    <Fact>
    Public Sub TheFoodPrescriptionPageTheFolderDisablesIsGreyedAndOnceEnabledOffersAdd()
        Dim participant = Instance.ParticipantServicesAgent().GetParticipant("00000101")
        participant.FoodPrescriptions = New WIC.FoodInstruments.FoodPrescriptions()
        participant.FoodPrescriptions.Add(New WIC.FoodInstruments.FoodPrescription() With {.PrescriptionDate = Today})
        Dim page As New WIC.Windows.Participant.ctlFoodPrescription()
        Dim pageFolder As Object = Folder("CtlFoodPrescription", page, participant)
        Run(pageFolder, "DisableFoodPrescription")
        page.ShowPreviousPrescriptions = True
        Dim seen As New List(Of Boolean) From {page.AddButton.Enabled, page.Controls.Find("btnEdit", True).Single().Enabled}
        Run(pageFolder, "EnableFoodPrescription")
        seen.Add(page.AddButton.Enabled)

        Assert.Equal({False, False, True}, seen)
    End Sub

    ''' <summary>The income calculator the folder disables with the Income tab (DisableIncomeContact) is on again once
    ''' the folder enables the tab (EnableIncomeContact) for a participant with a valid certification.</summary>
    <Fact>
    Public Sub TheIncomeCalculatorTheFolderDisablesIsOnAgainOnceTheIncomeTabIsEnabled()
        Dim participant = Instance.ParticipantServicesAgent().GetParticipant("00000101")
        participant.Certification = New Certification() With {.StartDate = Today.AddDays(-10), .EffectiveDate = Today.AddDays(-10), .EndDate = Today.AddDays(100)}
        Dim pageFolder As Object = Folder("ctlIncomeHistory", New WIC.Windows.Participant.ctlIncomeHistory(), participant)
        Dim calculatorProperty = pageFolder.GetType().GetProperty("umeIncomeCalculator", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim calculator = CType(Activator.CreateInstance(calculatorProperty.PropertyType), System.Windows.Forms.Control)
        calculatorProperty.SetValue(pageFolder, calculator)
        Dim seen As New List(Of Boolean)
        For Each method In {"EnableIncomeContact", "DisableIncomeContact", "EnableIncomeContact"}
            Run(pageFolder, method)
            seen.Add(calculator.Enabled)
        Next

        Assert.Equal({True, False, True}, seen)
    End Sub

    ''' <summary>Nutrition Assessment > Add Contact (062 frmInterviewAgencyContact, opened with the tab's mode): a new
    ''' contact takes the certification's start date in the guided script only, as ctlInterviewAgencyTab.CertStartDate does.</summary>
    <Fact>
    Public Sub ANewContactTakesTheCertificationsStartDateInTheGuidedScriptOnly()
        Dim seen As New List(Of Date)
        Using clock As New System.Windows.Forms.Timer() With {.Interval = 500}
            AddHandler clock.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) Not TypeOf f Is WIC.Windows.Participant.frmInterviewAgencyContact).ToList().ForEach(Sub(f) f.Close())
            clock.Start()
            For Each mode In {WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.ParticipantFolder, WIC.Windows.Participant.ctlParticipantControlBase.ModeEnum.CertGuidedScript}
                Exec("DELETE FROM NutritionAssessmentContact WHERE StateWICID = '00000102'")
                Dim participant = Instance.ParticipantServicesAgent().GetParticipant("00000102")
                participant.Certification = New Certification() With {.StartDate = #12/1/2026#}
                Using window As New WIC.Windows.Participant.frmInterviewAgencyContact(mode) With {.Participant = participant}
                    window.Show()
                    seen.Add(CType(window.GetType().GetField("mContact", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(window), NutritionAssessmentContactPackage).Contact.CertStartDate)
                End Using
            Next
        End Using

        Assert.Equal({Date.MinValue, #12/1/2026#}, seen)
    End Sub

    ''' <summary>P2 Open Participant Folder (011 frmParticipantFolder): the shipped participants are loaded with their data
    ''' and their WIC category, which the folder's load shows in the participant list.</summary>
    <Fact>
    Public Sub TheShippedParticipantsOpenWithTheirData()
        Dim participants = {"00000101", "00000102"}.Select(Function(id) Instance.ParticipantServicesAgent().GetParticipantWithAlerts(id))

        Assert.Equal({"Ana Rivera 4 Oak Road Pregnant", "Lee Moss 9 Pine Lane Pregnant"}, participants.Select(Function(p) p.Member.FirstName & " " & p.Member.LastName & " " & p.Household.Address & " " & ParticipantUtils.GetWicStatusDescription(p.Member.WicStatusCode)))
    End Sub

    ''' <summary>F1 Diet Intake (062 frmDietIntakeContact) takes the age category whose range holds her age.</summary>
    <Fact>
    Public Sub TheDietIntakeAgeCategoryIsTheOneWhoseRangeHoldsTheAge()
        Exec("INSERT INTO DIAGECATEGORY (DIAGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE) VALUES (9061, 'I', 'Infant 6-12 months', 'M', 6, 12, 1)")

        Assert.Equal(9061, Instance.ParticipantServicesAgent().GetDietIntakeAgeCategory("I", "M", 7).AgeCategoryId)
    End Sub

    ''' <summary>P2 CPA review as the folder opens (062 CpaReview): an infant of 10 months certified 2 months ago.</summary>
    Private Shared Function CpaInfant() As WIC.Participant.Participant
        Return New WIC.Participant.Participant With {.StateWicId = "20000901",
            .Member = New Member With {.StateWicId = "20000901", .HouseholdId = "10000901", .WicStatusCode = "I", .CertificationId = 901, .DateOfBirth = Today.AddMonths(-10)},
            .Certification = New Certification With {.StartDate = Today.AddMonths(-2)}, .Child = New Child With {.AmountBreastfeedingCode = "1"},
            .BloodworkItems = New BloodworkItems, .IncomeContacts = New IncomeContacts, .FoodPrescriptions = New WIC.FoodInstruments.FoodPrescriptions}
    End Function

    ''' <summary>Its latest blood work, taken since the certification began, is the one the first-birthday check reads.</summary>
    <Fact>
    Public Sub TheCpaReviewAsksNoInfantBloodWorkWhenTheLatestResultIsSinceTheCertification()
        Dim infant = CpaInfant()
        infant.BloodworkItems.Add(New Bloodwork With {.ResultDate = Today.AddMonths(-4)})
        infant.BloodworkItems.Add(New Bloodwork With {.ResultDate = Today.AddMonths(-1)})

        Assert.DoesNotContain("Blood work required before first birthday", New WIC.Windows.Participant.CpaReview(infant).GetAlerts().Cast(Of Alert)().Select(Function(a) a.MessageText))
    End Sub

    ''' <summary>Its latest income screening, no longer pending proof, is the one the income check reads.</summary>
    <Fact>
    Public Sub TheCpaReviewAsksNoIncomeProofWhenTheLatestScreeningHasIt()
        Dim infant = CpaInfant()
        infant.IncomeContacts.Add(New IncomeContact With {.ScreenDate = Today.AddMonths(-3), .IsPendingProof = True})
        infant.IncomeContacts.Add(New IncomeContact With {.ScreenDate = Today.AddMonths(-2), .IsPendingProof = False})

        Assert.DoesNotContain("Proof of Income Required", New WIC.Windows.Participant.CpaReview(infant).GetAlerts().Cast(Of Alert)().Select(Function(a) a.MessageText))
    End Sub

End Class
