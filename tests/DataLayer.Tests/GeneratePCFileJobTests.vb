Imports WIC.Participant

''' <summary>
''' The state office's Generate PC20XX File (061 frmGeneratePCFile): its check for clinics without the code
''' the file's lines start with (uspGetMissingPC20XXAgencies) and the rows of the program year it writes (uspGetUSDAData).
''' </summary>
Public Class GeneratePCFileJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AClinicWithoutTheStateCodeStopsTheFileAndOnceRecordedTheCertifiedParticipantIsItsRow()
        Dim startYear As Integer = Today.Year - Today.Year Mod 2
        AddHousehold("10055901")
        AddMember("20055901", "10055901", "Ann", New Date(startYear - 30, 3, 8), "P", 55901, New Date(startYear, 11, 30))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (55901, '20055901', '{0}-05-01', '{0}-05-01', '{0}-11-30', '1', '010', '011', 'P')", startYear)
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID) VALUES (55901, '101')")
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID) VALUES (55901, '201')")
        Dim manager As New ParticipantManager()

        Dim missing = manager.CheckForMissingLADCodes("127.0.0.1," & mServer.Port, "WIC", "wic", "wic")
        Assert.Equal("1 010 011", String.Join(" ", missing.Rows(0)("NumActive"), missing.Rows(0)("AgencyID"), missing.Rows(0)("ServiceSiteID")))

        Exec("UPDATE STATEPROFILE SET FEDSTATECD = 'ZZ99'")
        Dim rows = manager.GetUSDAData("127.0.0.1," & mServer.Port, "WIC", "wic", "wic")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("ZZ99 20055901 P " & startYear & "0501  101 201", String.Join(" ", rows.Rows(0)("FedStateCD"), rows.Rows(0)("CaseID"), rows.Rows(0)("CertCategory"), rows.Rows(0)("DateOfCert"), rows.Rows(0)("NutritionRisks")))
    End Sub
End Class
