Imports WIC.Participant
Imports WIC.ServiceAgents

''' <summary>
''' P7 Labels (062 frmGenerateLabels: ParticipantServicesAgent.GetHouseholdAddressLabels): a label for each member of
''' the chosen clinics in the chosen WIC categories, at her household's mailing address, to its authorized representative.
''' </summary>
Public Class DocumentsAndLabelsJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AddressLabelsAreTheChosenCategoriesMembersAtTheirHouseholdsMailingAddress()
        AddHousehold("10000041")
        AddMember("20000041", "10000041", "Ada", Today.AddYears(-25), "N")
        AddMember("20000042", "10000041", "Bo", Today.AddYears(-2), "C")
        Exec("UPDATE HOUSEHOLD SET AUTHREPFIRSTNAME = 'Ada', AUTHREPLASTNAME = 'Lee' WHERE HOUSEHOLDID = '10000041'")

        Dim labels = Instance.ParticipantServicesAgent().GetHouseholdAddressLabels({"011"}, {"N"}).Cast(Of HouseholdAddressLabel)().ToList()

        Assert.Equal({"20000041"}, labels.Select(Function(l) l.StateWicId))
        Assert.Equal("Ada Lee, 5 Elm Street, Capital City", labels(0).FirstName & " " & labels(0).LastName & ", " & labels(0).Address & ", " & labels(0).City)
    End Sub
End Class
