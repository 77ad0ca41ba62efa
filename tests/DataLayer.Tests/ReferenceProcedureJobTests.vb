' These tests check the state office's reference jobs by calling the service agents and web
' service procedures the way the maintenance windows do, then reading the database back. Each test
' either inserts rows with id 551 or edits rows already listed. It makes one save, delete or check
' call and compares the outcome with an exact expected value. The shared services object is logged
' in as clinic1 in the constructor, so every call runs under that session.
Imports WIC.ServiceAgents

''' <summary>
''' The state office's reference jobs over their procedures, through the web services: WicRefUtil
''' Monitoring Resources (U5) and Risk Factors' high risk threshold (U2), the survey questions' in-use check (WicRefUtil
''' State Use Questions, WicSystemAdmin Local Use Questions), WicSystemAdmin Programs' change of a program's level (Y2).
''' </summary>
Public Class ReferenceProcedureJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' xUnit builds the class again for each test, so this login is repeated before every test
        ' runs.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub MonitoringResourcesAreChangedAddedAndDeletedAsTheWindowsOKSendsThem()
        ' Ada Aide made inactive, an individual added, Clara Clinic deleted, OK (frmMaintainMonitoringResources.btnOK_Click).
        Dim resources As DataTable = Instance.VendorServicesAgent.GetMonitorResources(True, True, Nothing).Tables("MonitorResource")
        Dim ada As DataRow = resources.Select("UserId = 'aide01'")(0)
        ada("IsActive") = False
        Dim added As DataRow = resources.NewRow()
        added("ResourceName") = "PAT MONITOR" : added("ResourceTypeId") = "I" : added("IsActive") = True
        resources.Rows.Add(added)
        ' Clone copies only the columns, so this table holds just clinic1's row, imported on its
        ' own for the delete call.
        Dim deleted As DataTable = resources.Clone()
        deleted.ImportRow(resources.Select("UserId = 'clinic1'")(0))
        ' The changed table gets Ada's modified row and the new row, so the save sees an edit and
        ' an insert together.
        Dim changed As DataTable = resources.Clone()
        changed.ImportRow(ada)
        changed.ImportRow(added)

        ' The delete goes out before the save, in the same order the window's OK sends them.
        Instance.VendorServicesAgent.DeleteMonitorResources(deleted, "clinic1")
        Instance.VendorServicesAgent.SaveMonitorResources(changed, "clinic1")

        Dim listed As DataTable = Instance.VendorServicesAgent.GetMonitorResources(True, True, Nothing).Tables("MonitorResource")
        Assert.Equal({"Ada Aide State Staff False", "PAT MONITOR Individual True"},
                     listed.Rows.Cast(Of DataRow)().Select(Function(r) r("ResourceName") & " " & r("ResourceTypeDescription") & " " & CBool(r("IsActive"))).ToArray())
    End Sub

    <Fact>
    Public Sub AHighRiskThresholdsFieldValueIsSaved()
        ' Edit Field Value: Hemoglobin < 9 made 8 (frmUpdateThresholdFormula.btnOK_Click).
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO RISKFACTORTHRESHOLD (THRESHOLDID, ASSIGNMENTTYPE, OPERATIONPRIORITY, FIELDNAME, OPERATOR, FIELDVALUE, FIELDUNITS) VALUES (551, 'H', 1, 'Hemoglobin', '<', '9', 'g/dL')")
        Dim threshold As New WIC.Participant.RiskFactorThreshold With {.ThresholdId = 551, .AssignmentType = "H", .OperationPriority = 1,
            .FieldName = "Hemoglobin", .[Operator] = "<", .FieldValue = "8", .FieldUnits = "g/dL"}
        Dim sent As String = Nothing
        ' toXML fills sent through its second argument, and the service takes that XML string.
        Call New Translator().toXML(threshold, sent)
        ServiceInstance.ParticipantServices.SaveRiskFactorThreshold(sent)
        ' The row is found again by threshold id and assignment type, and only its field value
        ' should have changed from 9 to 8.
        Assert.Equal("8", mServices.NewCentralHelper().ExecuteScalar("SELECT FIELDVALUE FROM RISKFACTORTHRESHOLD WHERE THRESHOLDID = 551 AND ASSIGNMENTTYPE = 'H'"))
    End Sub

    <Fact>
    Public Sub ASurveyQuestionIsInUseOnlyWhereParticipantsAnsweredIt()
        ' frmManageSurveyQuestion in Update mode: state questions ask by the state caption, local ones by the local caption.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO MEMBEROTHINFO (STATEWICID, STATECAPTIONID3, STATEVALUEID3, LOCALCAPTIONID2, LOCALVALUEID2) VALUES ('20000551', 551, 5511, 552, 5521)")
        Dim agent = Instance.ParticipantServicesAgent()
        ' The second argument is checked against state captions and the fourth against local ones.
        ' Each id counts as in use only in its own kind of column, so 551 is in use as a state
        ' caption but not as a local one, and 552 the other way round.
        Assert.True(agent.SurveyItemIsInUse(Nothing, "551", Nothing, Nothing))
        Assert.False(agent.SurveyItemIsInUse(Nothing, "552", Nothing, Nothing))
        Assert.True(agent.SurveyItemIsInUse(Nothing, Nothing, Nothing, "552"))
        Assert.False(agent.SurveyItemIsInUse(Nothing, Nothing, Nothing, "551"))
    End Sub

    <Fact>
    Public Sub AStateProgramSavedAtAnotherLevelLeavesTheStateLevelWithItsAgencyAndClinicPrograms()
        ' frmProgram OK after the level changed: EditProgram takes the program off its old level before SaveProgram.
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO STATEPROGRAM (STATEPROGRAMID, NAME, ACTIVE) VALUES (551, 'Garden club', 'Y')")
        central.ExecuteNonQuery("INSERT INTO STATEPROGRAMORGANIZATION (STATEPROGRAMID, ORGANIZATIONID) VALUES (551, 1)")
        central.ExecuteNonQuery("INSERT INTO AGENCYPROGRAM (AGENCYPROGRAMID, NAME, STATEPROGRAMID, ACTIVE) VALUES (551, 'Garden club, Central', 551, 'Y')")
        central.ExecuteNonQuery("INSERT INTO AGENCYPROGRAMLOCATION (AGENCYPROGRAMID, AGENCYID) VALUES (551, '010')")
        central.ExecuteNonQuery("INSERT INTO CLINICPROGRAM (CLINICPROGRAMID, NAME, AGENCYPROGRAMID, ACTIVE) VALUES (551, 'Garden club, North', '551', 'Y')")
        central.ExecuteNonQuery("INSERT INTO CLINICPROGRAMLOCATION (CLINICPROGRAMID, AGENCYID, SERVICESITEID) VALUES ('551', '010', '002')")
        ' Level S with both ids set to 551 names the state program seeded above as the one being
        ' moved.
        Dim item As New WIC.Participant.ReferralItem With {.ProgramLevel = "S", .StateProgramId = 551, .ProgramId = 551, .ProgramName = "Garden club"}
        Dim sent As String = Nothing
        Call New Translator().toXML(item, sent)

        ServiceInstance.ParticipantServices().EditProgram(sent)

        ' The seven counts are joined with spaces into one string. The six zeros show the state
        ' program, its agency and clinic programs, and all their link rows removed. The last count
        ' shows that state program 1 is still there.
        Assert.Equal("0 0 0 0 0 0 1", central.ExecuteScalar("SELECT (SELECT COUNT(*) FROM STATEPROGRAM WHERE STATEPROGRAMID = 551) || ' ' || " &
            "(SELECT COUNT(*) FROM STATEPROGRAMORGANIZATION WHERE STATEPROGRAMID = 551) || ' ' || (SELECT COUNT(*) FROM AGENCYPROGRAM WHERE AGENCYPROGRAMID = 551) || ' ' || " &
            "(SELECT COUNT(*) FROM AGENCYPROGRAMLOCATION WHERE AGENCYPROGRAMID = 551) || ' ' || (SELECT COUNT(*) FROM CLINICPROGRAM WHERE CLINICPROGRAMID = 551) || ' ' || " &
            "(SELECT COUNT(*) FROM CLINICPROGRAMLOCATION WHERE CLINICPROGRAMID = '551') || ' ' || (SELECT COUNT(*) FROM STATEPROGRAM WHERE STATEPROGRAMID = 1)"))
    End Sub

End Class
