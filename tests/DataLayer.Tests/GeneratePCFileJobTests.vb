' Tests for the state office's program-year file. The first test seeds one certified participant
' with two risk factors at a clinic lacking the state code, checks that the missing-code report
' lists that clinic, then sets the code and reads the participant's file row. The second test runs
' the form's private worker on its own thread while the test thread pumps messages. It then checks
' that every label update ran on the test thread.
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
        ' Rounds down to an even year: an odd year drops by one and an even year stays, so the
        ' certification dates below share one program year.
        Dim startYear As Integer = Today.Year - Today.Year Mod 2
        AddHousehold("10055901")
        AddMember("20055901", "10055901", "Ann", New Date(startYear - 30, 3, 8), "P", 55901, New Date(startYear, 11, 30))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (55901, '20055901', '{0}-05-01', '{0}-05-01', '{0}-11-30', '1', '010', '011', 'P')", startYear)
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID) VALUES (55901, '101')")
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID) VALUES (55901, '201')")
        Dim manager As New ParticipantManager()

        Dim missing = manager.CheckForMissingLADCodes("127.0.0.1," & mServer.Port, "WIC", "wic", "wic")
        ' The state code is not yet set, so the check reports one active participant at agency
        ' 010, site 011.
        Assert.Equal("1 010 011", String.Join(" ", missing.Rows(0)("NumActive"), missing.Rows(0)("AgencyID"), missing.Rows(0)("ServiceSiteID")))

        ' The code is set only after the missing-code check, so the file row below carries ZZ99.
        Exec("UPDATE STATEPROFILE SET FEDSTATECD = 'ZZ99'")
        Dim rows = manager.GetUSDAData("127.0.0.1," & mServer.Port, "WIC", "wic", "wic")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("ZZ99 20055901 P " & startYear & "0501  101 201", String.Join(" ", rows.Rows(0)("FedStateCD"), rows.Rows(0)("CaseID"), rows.Rows(0)("CertCategory"), rows.Rows(0)("DateOfCert"), rows.Rows(0)("NutritionRisks")))
    End Sub

    ''' <summary>The file's worker (frmGeneratePCFile.GetUSDAData, which its Load starts on a thread of its own) shows its
    ''' steps on the window's thread.</summary>
    <Fact>
    Public Sub TheWorkersStepsAreShownOnTheWindowsThread()
        Dim shownOn As New List(Of Integer)
        ' With a Windows Forms context installed on the test thread, work the worker posts back
        ' lands here and runs during DoEvents.
        System.Threading.SynchronizationContext.SetSynchronizationContext(New System.Windows.Forms.WindowsFormsSynchronizationContext())
        Using window As New WIC.Windows.Common.frmGeneratePCFile With {.ServerName = "127.0.0.1," & mServer.Port, .DatabaseName = "WIC", .UserId = "wic", .Password = "wic"}
            ' The worker needs a target file; the private field is set by reflection to a fresh
            ' temporary path.
            GetType(WIC.Windows.Common.frmGeneratePCFile).GetField("mFileName", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(window, IO.Path.GetTempFileName())
            AddHandler window.Controls.Find("lblEstimatedTime", True).Single().TextChanged, Sub() shownOn.Add(System.Threading.Thread.CurrentThread.ManagedThreadId)
            Dim worker As New System.Threading.Thread(Sub() GetType(WIC.Windows.Common.frmGeneratePCFile).GetMethod("GetUSDAData", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(window, Nothing)) With {.IsBackground = True}
            worker.Start()
            Dim deadline As Date = Now.AddSeconds(60)
            ' Pumping keeps posted label updates running while the worker lives; the deadline caps
            ' the wait at 60 seconds.
            Do While worker.IsAlive AndAlso Now < deadline
                System.Windows.Forms.Application.DoEvents()
            Loop
            ' Drains any update posted just before the worker finished.
            System.Windows.Forms.Application.DoEvents()
        End Using

        Assert.NotEmpty(shownOn)
        Assert.All(shownOn, Sub(id) Assert.Equal(System.Threading.Thread.CurrentThread.ManagedThreadId, id))
    End Sub
End Class
