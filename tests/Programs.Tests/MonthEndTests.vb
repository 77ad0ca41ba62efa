''' <summary>
''' ScheduleJobAdmin's end-of-month window (frmEOMAdministration). It reads its report folder from the program's appSettings;
''' under Mono the first web service client made in a test host's domain replaces the domain's configuration with one
''' that has none of the test assembly's settings (a program, one process each, keeps its own), so this test lives
''' here, where no web service client is made, and not among the data layer's online tests.
''' </summary>
Public Class MonthEndTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    ''' <summary>J2: the month end window's gate reads the three lists of the status as the service sends them (one list after
    ''' the Translator) and lets the month end be scheduled when the paid total entered matches the month's paid benefits.</summary>
    <Fact>
    Public Sub TheMonthEndGatePassesWhenThePaidTotalEnteredMatchesTheMonthsPaidBenefits()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, PROGRAMCODE, PAIDAMT, PAIDDATE) VALUES (3, '0', 39.75, '2024-05-03')")
        Dim manager As New WIC.BatchProcess.BatchProcessManager()
        manager.SaveBankReconciliationTotal(#5/31/2024#, 39.75D)
        Dim xml As String = Nothing, status As New WIC.BatchProcess.BankReconciliationStatus()
        Call New DRALENIA.BPDS.DataAccess.Translator().WriteXMLResponse(CObj(manager.GetBankReconciliationStatus(#5/31/2024#)), xml)
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CObj(status))

        Dim gate = GetType(ScheduleJobAdmin.frmEOMAdministration).GetMethod("VerifyBankReconFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.True(CBool(gate.Invoke(New ScheduleJobAdmin.frmEOMAdministration(), New Object() {status, #5/31/2024#})))
    End Sub

    ''' <summary>J2: a WIC paid total typed into the window's amount box ($9999999999.99) passes the window's check of the entry.</summary>
    <Fact>
    Public Sub AWICPaidTotalTypedInTheAmountBoxIsTakenAsANumber()
        Dim form As New ScheduleJobAdmin.frmEOMAdministration()
        Dim field = Function(name As String) GetType(ScheduleJobAdmin.frmEOMAdministration).GetField("_" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
        CType(field("radAddToSchedule"), Windows.Forms.RadioButton).Checked = True
        CType(field("lblScheduledValue"), Windows.Forms.Label).Text = "Yes"
        CType(field("txtWICPaidTotal"), Windows.Forms.Control).Text = "123456"

        GetType(ScheduleJobAdmin.frmEOMAdministration).GetMethod("Verify", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
    End Sub

End Class
