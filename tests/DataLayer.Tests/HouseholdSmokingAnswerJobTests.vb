''' <summary>
''' F2 Health Information: the household smoking answer (055 ParticipantManager.SaveHouseholdSmokingCode, run
''' again by every later save of the participant) is kept as SQL Server keeps it, '1' in its varchar(1) columns.
''' </summary>
Public Class HouseholdSmokingAnswerJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheHouseholdSmokingAnswerSurvivesALaterSaveOfTheHousehold()
        AddHousehold("67200001")
        AddMember("67200011", "67200001", "Ava", Today.AddYears(-2), "C")
        Exec("INSERT INTO CHILD (STATEWICID, HOUSEHOLDSMOKING) VALUES ('67200011', '1')")
        Dim manager As New WIC.Participant.ParticipantManager()
        manager.SaveHouseholdSmokingCode("67200001", "67200011")    ' her Health Information save ("Yes")
        manager.SaveHouseholdSmokingCode("67200001", "67200011")    ' a later save (a Demographics comment changed)
        Assert.Equal("1", mServer.NewHelper().ExecuteScalar("SELECT HOUSEHOLDSMOKING FROM HOUSEHOLD WHERE HOUSEHOLDID = '67200001'"))
        Assert.Equal("1", mServer.NewHelper().ExecuteScalar("SELECT HOUSEHOLDSMOKING FROM CHILD WHERE STATEWICID = '67200011'"))
    End Sub

End Class
