Imports WIC.ServiceAgents

''' <summary>
''' P13 Transfer history (030 frmXferHistory → GetXferHistory, read from V_XFER_HISTORY) of a member brought to
''' another clinic of the agency (062 frmSelectOtherMember, XferParticipant): found by WIC id, by name prefix and by a
''' date range holding the day of the transfer, not by one that misses it.
''' </summary>
Public Class TransferHistoryJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AMemberTransferredToAnotherClinicIsListedWithTheClinicsSheMovedBetween()
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Ann", Today.AddYears(-30), "P")
        AddMember("20000002", "10000001", "Cody", Today.AddYears(-2), "C")
        Dim agent = Instance.ParticipantServicesAgent()

        agent.XferParticipant("20000001", "010", "012")

        Dim byId = agent.GetXferHistory("20000001", "", "", "", "", "").Cast(Of WIC.Participant.XferHistoryListItem)().Single()
        Assert.Equal("Lee Ann 010/011 > 010/012", byId.LastName & " " & byId.FirstName & " " & byId.XferFrom & " > " & byId.XferTo)
        Assert.Equal(Today, byId.EffectiveDate)
        Assert.False(String.IsNullOrEmpty(byId.StaffId))

        Dim day = Today.ToString("MM/dd/yyyy")
        Assert.Equal({"20000001"}, agent.GetXferHistory("", "Le", "An", "", day, day).Cast(Of WIC.Participant.XferHistoryListItem)().Select(Function(x) x.StateWicId))
        Dim yesterday = Today.AddDays(-1).ToString("MM/dd/yyyy")
        Assert.Empty(agent.GetXferHistory("", "Lee", "", "", yesterday, yesterday))
        Assert.Empty(agent.GetXferHistory("20000002", "", "", "", "", ""))
    End Sub

End Class

''' <summary>
''' P13 / Y6 Potential duplicate participants (062 frmPotentialDuplicateParticipants) under the state's tests
''' (DuplicateParticipantConfiguration: last and first name by sound, date of birth, gender): the pairs of the WIC ids
''' entered, scored by the tests they pass; the state's search over every participant (FindDuplicateParticipants)
''' stores the pair that passes them all, which the state-defined list then shows.
''' </summary>
Public Class PotentialDuplicateParticipantsJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TwoMembersAlikeInNameBirthAndGenderArePotentialDuplicates()
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Ann", New Date(1995, 4, 12), "P")
        AddMember("20000002", "10000001", "Anne", New Date(1995, 4, 12), "P")
        AddMember("20000003", "10000001", "Cody", New Date(2024, 6, 1), "C")
        Dim agent = Instance.ParticipantServicesAgent()

        Dim pairs = agent.GetPotentialDuplicateParticipantsByStateWicIDs("20000001,20000002,20000003,").Cast(Of WIC.Participant.DuplicateParticipant)()
        Assert.Equal({"20000001/20000002:100", "20000001/20000003:50", "20000002/20000003:50"},
                     pairs.Select(Function(p) p.StateWICID1 & "/" & p.StateWICID2 & ":" & p.PercentMatch).OrderBy(Function(s) s))

        agent.FindDuplicateParticipants()
        ' The typed tables are read through DataSet, as the form's grid binds them.
        Dim listed As System.Data.DataSet = agent.GetPotentialDuplicateParticipants("010", 100)
        Assert.Equal({"20000001/20000002 Lee, Ann & Lee, Anne"}, listed.Tables(0).Rows.Cast(Of System.Data.DataRow)().Select(Function(r) r("StateWICID1") & "/" & r("StateWICID2") & " " & r("DisplayName1") & " & " & r("DisplayName2")))
        Dim otherAgency As System.Data.DataSet = agent.GetPotentialDuplicateParticipants("099", 100)
        Assert.Equal(0, otherAgency.Tables(0).Rows.Count)

        ' Resolving a pair ends the one labelled a duplicate (frmComparePotentialDuplicateParticipants): a shipped one too.
        Dim ended = agent.GetParticipant("00000101")
        ended.Member.AgencyId = "88"
        ended.CompactData()
        ended.Member.VerifyEnabled = False
        Assert.Equal("88", agent.SaveParticipant(ended).Member.AgencyId)
    End Sub

    ''' <summary>The external system's details of a participant (055 VelvirexUpdateData) that differ from hers only in the
    ''' middle initial are an automatic update, copied onto her member.</summary>
    <Fact>
    Public Sub AnExternalUpdateOfTheMiddleInitialIsAppliedAutomatically()
        Dim update As New WIC.Participant.VelvirexUpdateData With {.SpiritFirstName = "ANN", .CommonFirstName = "ANN", .SpiritMI = "B", .CommonMI = "C"}
        Dim member As New WIC.Participant.Member With {.MiddleInitial = "B"}

        Assert.True(update.AreThereAutomaticUpdates())
        update.ChangeMemberInternalValues(member)
        Assert.Equal("C", member.MiddleInitial)
    End Sub

End Class

''' <summary>A pair resolved as duplicates (062 frmComparePotentialDuplicateParticipants) lists in the kept
''' participant's Demographics (062 ctlDemographics LoadDuplicates) with the other's name and the key View Dupe opens.</summary>
Public Class DuplicatesOnDemographicsJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub APairResolvedAsDuplicatesGivesTheOthersNameAndFolderKey()
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Ann", New Date(1995, 4, 12), "P")
        AddMember("20000002", "10000001", "Anne", New Date(1995, 4, 12), "P")
        Exec("INSERT INTO DuplicateParticipants (DuplicateParticipantID, StateWICID1, StateWICID2, PercentMatch, IsDuplicate, MODIFYUSERID, MODIFYDTTM) VALUES ('2000000120000002', '20000001', '20000002', 100, 'Y', 'clinic1', '2026-12-18')")

        Dim dr = Instance.ParticipantServicesAgent().GetDuplicateParticipantsByStateWicID("20000001").uspGetPotentialDupliateParticipants.Single()
        Assert.Equal("Lee, Anne 20000002 010 011", dr.DisplayName2 & " " & dr.StateWICID2 & " " & dr.CAgencyID & " " & dr.CServiceSiteID)
        ' A participant in no pair: no row (the typed name column takes the empty answer).
        Assert.Empty(Instance.ParticipantServicesAgent().GetDuplicateParticipantsByStateWicID("20000003").uspGetPotentialDupliateParticipants)
    End Sub

    ''' <summary>The one Compare labels a duplicate is moved to agency and site 88, where View starts her folder
    ''' (011 Startup: GetUserPermissions with the key's agency and site, then the clinic of that location).</summary>
    <Fact>
    Public Sub TheFolderOfAPairsDuplicateStartsAtLocation88()
        AddHousehold("10000011")
        AddMember("20000011", "10000011", "Ann", New Date(1995, 4, 12), "P")
        AddMember("20000012", "10000011", "Anne", New Date(1995, 4, 12), "P")
        Exec("INSERT INTO DuplicateParticipants (DuplicateParticipantID, StateWICID1, StateWICID2, PercentMatch, IsDuplicate) VALUES ('2000001120000012', '20000011', '20000012', 100, 'Y')")
        Dim agent = Instance.ParticipantServicesAgent()
        Dim ended = agent.GetParticipant("20000012")
        ended.Member.AgencyId = "88" : ended.Member.ClinicId = "88" : ended.CompactData() : ended.Member.VerifyEnabled = False
        agent.SaveParticipant(ended)

        Dim key = agent.GetDuplicateParticipantsByStateWicID("20000011").uspGetPotentialDupliateParticipants.Single()
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions(key.CAgencyID, key.CServiceSiteID)
        Dim at As WIC.Security.Location = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location
        Assert.Equal("88 88 Duplicates", at.AgencyId & " " & at.ClinicId & " " & at.ClinicName.Trim())
    End Sub

End Class

''' <summary>P13 Duplicate participant investigation results (062 frmInvestigationResults by WIC ID, frmInvestigationResult:
''' SaveInvestigationCode) over the pairs the month end's dual enrollment run (041 DualEnrollment) records in
''' DUPLICATEENROLLPARTICIPATION: one woman enrolled again at the North Clinic this month, both redeeming.</summary>
Public Class InvestigationResultsJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AWomanEnrolledInTwoClinicsIsListedUnderEitherWicIdAndTakesItsInvestigationCode()
        Dim monthEnd As Date = New WIC.Utilities.SystemManager().GetProcessControlInformation().CurrentMonthEndDate
        AddHousehold("10000001")
        AddHousehold("10000002")
        AddMember("20000001", "10000001", "Ann", New Date(1995, 4, 12), "P")
        AddMember("20000002", "10000002", "Ann", New Date(1995, 4, 12), "P")
        Exec("UPDATE MEMBER SET SERVICESITEID = '012', CREATEDTTM = '{0:yyyy-MM}-02' WHERE STATEWICID = '20000002'", monthEnd)
        For Each wicId In {"20000001", "20000002"}
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTEFFECTIVEDATE, CERTENDDATE) VALUES ({0}, '{1}', '2026-01-05', '2027-01-05')", CInt(wicId) Mod 100, wicId)
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, RDMDTHISMONTH) VALUES ({0:yyyyMM}, '{1}', '0', '010', '01{2}', 'Y')", monthEnd, wicId, Right(wicId, 1))
        Next

        Call New WIC.BatchProcess.DualEnrollment().StartProcess()

        Dim agent = Instance.ParticipantServicesAgent()
        Dim listed = agent.GetInvestigationResults("20000001").Cast(Of WIC.Participant.InvestigationResultListItem)().Single()
        Assert.Equal({"20000002", "Central Agency", "Central Clinic"}, {listed.StateWicId2, listed.AgencyName, listed.ServiceSiteName})
        Assert.Equal("20000001", agent.GetInvestigationResults("20000002").Cast(Of WIC.Participant.InvestigationResultListItem)().Single().StateWicId2)
        agent.SaveInvestigationCode("20000001", "20000002", "01")
        Dim investigated = agent.GetInvestigationResults("20000001").Cast(Of WIC.Participant.InvestigationResultListItem)().Single()
        Assert.Equal("01", investigated.InvestigationCode)
        Assert.Equal(Today, investigated.InvestigationDate)
    End Sub

    ''' <summary>frmInvestigationResult dates a code picked today and None not, wherever None sorts among the codes.</summary>
    <Fact>
    Public Sub ARealCodeIsDatedTodayAndNoneIsNot()
        Exec("INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('INVESTCODE', '01', 'Dual enrollment confirmed', 1, 'Y', 'Y', 'N'), ('INVESTCODE', '02', 'Not a duplicate', 2, 'Y', 'Y', 'N')")
        GetType(WIC.LocalCache.Dictionary).GetField("m_ReferenceDictionary", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
        Using dialog As New WIC.Windows.Participant.frmInvestigationResult()
            dialog.InvestigationResultListItem = New WIC.Participant.InvestigationResultListItem With {.StateWicId1 = "20000001", .StateWicId2 = "20000002", .ParticipationCYM = 202603}
            dialog.Show()
            Dim codes = CType(dialog.Controls.Find("cboInvestigationCode", True).Single(), System.Windows.Forms.ComboBox)
            Dim dated = Function(description As String)
                            codes.SelectedIndex = codes.FindStringExact(description)
                            Return dialog.Controls.Find("lblInvestigationDateValue", True).Single().Text
                        End Function

            Assert.Equal(CStr(Today), dated("Not a duplicate"))
            Assert.Equal("", dated("None"))
            Assert.Equal(CStr(Today), dated("Dual enrollment confirmed"))
        End Using
    End Sub

End Class
