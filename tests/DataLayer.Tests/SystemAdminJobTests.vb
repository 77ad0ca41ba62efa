Imports WIC.Security

Public Class SystemAdminJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    Private Shared Function Entry(ByVal used As Date) As AccessLogItem
        Dim item As New AccessLogItem()
        item.AgencyId = "000"
        item.ServiceSiteId = "000"
        item.ApplicationName = "WIC System Admin"
        item.ApplicationStart = "0900"
        item.DateUsed = used
        item.UserId = "clinic1"
        item.MachineId = "BOX"
        Return item
    End Function

    <Fact>
    Public Sub TheAccessLogListsAProgramsEntryAndExitAndPurgesTheEntriesBeforeTheDateGiven()
        Dim today As Integer = New SecurityManager().LogSystemEntry(Entry(Date.Today))
        Call New SecurityManager().LogSystemEntry(Entry(Date.Today.AddDays(-40)))
        Call New SecurityManager().LogSystemExit(today)

        Dim listed As AccessLogItems = New SecurityManager().GetAccessLogItems("clinic1", Date.Today.AddDays(-60), Date.Today)
        Assert.Equal(2, listed.Count)
        Call New SecurityManager().PurgeAccessLog(Date.Today.AddDays(-30))

        listed = New SecurityManager().GetAccessLogItems("clinic1", Date.Today.AddDays(-60), Date.Today)
        Assert.Equal(1, listed.Count)
        Assert.Equal(today, listed(0).LogEntryId)
        Assert.False(String.IsNullOrEmpty(listed(0).ApplicationEnd))
    End Sub

    <Fact>
    Public Sub TheSystemRolesAreListed()
        Dim roles As Roles = New SecurityManager().GetSystemRoles()
        Assert.Equal({"Clinic Administrator", "Clinic Aide"}, roles.Cast(Of Role)().Select(Function(r) r.Name).OrderBy(Function(n) n).ToArray())
    End Sub

    ''' <summary>Logging off the other users of a clinic ends their sessions, and the manager's next call still works.</summary>
    <Fact>
    Public Sub LoggingOffTheOtherUsersOfAClinicEndsTheirSessionsAndTheManagerGoesOn()
        Dim other As AccessLogItem = Entry(Date.Today)
        other.UserId = "clinic2"
        Call New SecurityManager().LogSystemEntry(other)
        Dim sites As New WIC.Utilities.ServiceSites()
        sites.Add(New WIC.Utilities.ServiceSite() With {.AgencyId = "000", .ServiceSiteId = "000"})
        Dim manager As New WIC.Utilities.SystemManager()
        Assert.True(manager.IsClinicUsedByAnotherUser(sites, "clinic1"))

        manager.LogoffOtherUsers("000", "000", "clinic1")

        Assert.False(manager.IsClinicUsedByAnotherUser(sites, "clinic1"))
    End Sub

    ''' <summary>Y3: a process's log saved as the log window saves it is listed among the agency's event logs.</summary>
    <Fact>
    Public Sub AProcessLogSavedIsListedAmongTheAgencysEventLogs()
        Dim log As New WIC.Common.EventLogItem()
        log.AgencyId = "000" : log.ServiceSiteId = "000" : log.ProcessCode = "G" : log.LogText = "Resource schedules cleared"
        Call New WIC.Utilities.SystemManager().SaveEventLogItem(log)

        Dim listed = New WIC.Utilities.SystemManager().GetEventLogItems("000").Cast(Of WIC.Common.EventLogItem)()
        Assert.Contains(listed, Function(i) i.LogText = "Resource schedules cleared" AndAlso i.ProcessDescription = "G")
    End Sub

    ''' <summary>Y3: the data-sync history lists the agency's shipped check-outs and check-in, newest first.</summary>
    <Fact>
    Public Sub TheDataSyncHistoryListsTheAgencysCheckOutsAndCheckIn()
        Dim history As DataTable = New Ralrivel.DataSynchronizationMIMETO.DataSynchronizationMIMETOManager().GetAllDSHistory("010").Tables("DataSyncHistory")

        Assert.Equal({"CLINIC-LAPTOP2", "CLINIC-LAPTOP1", "CLINIC-LAPTOP1"}, history.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("MACHINEID"))).ToArray())
    End Sub

    <Fact>
    Public Sub AnEBTBatchFilesNextSequenceNumberIsTheOneItIsResetTo()
        Dim sequence As New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber()
        Assert.Equal(1L, sequence.GetNextSequenceNumber("APL"))
        Call New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber().ResetSequenceNumber("APL", 7)
        Assert.Equal(7L, New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber().GetNextSequenceNumber("APL"))
    End Sub

    <Fact>
    Public Sub AnEBTBatchFilesSequenceNumberResetLowerIsTheNextOne()
        Call New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber().ResetSequenceNumber("VENDOR", 7)
        Call New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber().ResetSequenceNumber("VENDOR", 3)
        Assert.Equal(3L, New Ralrivel.PrineTix.QUALATIABatchFileSequenceNumber().GetNextSequenceNumber("VENDOR"))
    End Sub

    ''' <summary>
    ''' Y5: a local nutrition-assessment question added to the agency's package as the question wizard adds it is saved
    ''' and read back with the package the questions window opens on.
    ''' </summary>
    <Fact>
    Public Sub ALocalNutritionAssessmentQuestionSavedIsReadBackWithTheAgencysPackage()
        Dim agent As WIC.ServiceAgents.ParticipantServicesAgent = WIC.ServiceAgents.Instance.ParticipantServicesAgent
        Dim package As WIC.Participant.InterviewAgencyPackage = agent.GetInterviewAgencyPackageData(pAgencyIDs:="010", pInterviewTypes:="LNA")
        package.AgencyID = "010"
        package.InterviewType = "LNA"
        package.GetNextDataBaseValue = AddressOf agent.GetNextInterviewAgencyValue
        package.UpdateQuestion(0, 0, "T/F", "T/F", "P", "1", "4", package.AddQuestionName("Prenatal vitamins"), package.AddQuestionText("Iron & folic acid every day?"), False, Date.Today, Nothing)
        agent.SaveInterviewAgencyPackage(package, "clinic1")

        Dim saved As WIC.Participant.InterviewAgencyPackage = agent.GetInterviewAgencyPackageData(pAgencyIDs:="010", pInterviewTypes:="LNA")
        Assert.Equal("LNA", Assert.Single(saved.Interviews).InterviewType)
        Assert.Equal(Assert.Single(saved.Agencies).InterviewID, Assert.Single(saved.Questions).InterviewID)
        Assert.Equal("Iron & folic acid every day?", Assert.Single(saved.QuestionTexts).Description)
    End Sub

    ''' <summary>Maintain Local Nutrition Assessment Questions: a question's answer type is described from the answer types.</summary>
    <Fact>
    Public Sub AQuestionsAnswerTypeIsDescribedAsAnAnswerType()
        Dim question As New WIC.Common.InterviewQuestion() : question.QuestionType = "MC" : question.AnswerType = "SR"
        Dim descriptions = New WIC.Participant.InterviewAgencyPackage().GetDescriptions(question)
        Assert.Equal("Single response", descriptions.Cast(Of WIC.Common.KeyValuePair)().Single(Function(p) p.Key = "AnswerType").Value)
    End Sub

    ''' <summary>An interview agency row inserted through its mappings (its values loaded from them, which its InitObject
    ''' leaves undone) takes the next key of InterviewAgency.</summary>
    <Fact>
    Public Sub AnInterviewAgencyRowInsertedTakesTheNextKey()
        Dim agency As New WIC.Participant.InterviewAgency() : agency.AgencyID = "010" : agency.WICStatus = "C"
        agency.FieldValues.Load(agency.FieldMappings)
        Call New WIC.Participant.ParticipantManager().DBHelper.Save(agency)
        Assert.NotEqual(0, agency.InterviewAgencyID)
    End Sub

    ''' <summary>Y2: an agency program saved under a state program and an organization, as Programs saves it, is in the
    ''' list the program tree is drawn from (V_REFERRAL_ITEMS is a view of the saved programs) and among the agency's
    ''' programs a clinic program may link to (V_AGENCYPROGRAM_LOCATION).</summary>
    <Fact>
    Public Sub AProgramSavedUnderAnOrganizationIsInTheProgramTreesList()
        Dim program As New WIC.Participant.ReferralItem()
        program.ProgramLevel = "A" : program.ProgramName = "Baby formula help" : program.StateProgramId = 2
        Dim location As New WIC.Participant.AgencyProgramLocation() : location.AgencyId = "010"
        Dim locations As New WIC.Participant.AgencyProgramLocations() : locations.Add(location)
        Dim organization As New WIC.Participant.ProgramOrganization() : organization.OrganizationId = 1
        Dim organizations As New WIC.Participant.ProgramOrganizations() : organizations.Add(organization)
        Call New WIC.Participant.ParticipantManager().SaveProgram(program, New WIC.Participant.ClinicProgramLocations(), locations, organizations)

        Dim saved = New WIC.Participant.ParticipantManager().GetReferralPrograms("010", "011").Cast(Of WIC.Participant.ReferralItem)().Single(Function(i) i.ProgramName = "Baby formula help")
        Assert.Equal(("A", 2, 1, "Capital County Health Department"), (saved.ProgramLevel, saved.StateProgramId, saved.OrganizationId, saved.OrganizationName))
        Assert.Contains("Baby formula help", New WIC.Participant.ParticipantManager().GetAgencyProgramLocationListItems("010").Cast(Of WIC.Participant.AgencyProgramLocationListItem)().Select(Function(i) i.ProgramName))
    End Sub

    ''' <summary>Y4: the EBT settings saved in the EBT management window are the ones it reads back.</summary>
    <Fact>
    Public Sub TheEBTSettingsSavedAreTheOnesReadBack()
        Dim settings As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
        settings.LoadConnectionInfo()
        settings.EBTBatchFileReceivePath = "/srv/ebt/receive"
        settings.FileArchivePath = "/srv/ebt/archive"
        settings.SaveEBTConnectionInfo()

        Dim saved As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
        saved.LoadConnectionInfo()
        Assert.Equal("/srv/ebt/receive", saved.EBTBatchFileReceivePath)
        Assert.Equal("/srv/ebt/archive", saved.FileArchivePath)
    End Sub

End Class
