Imports WIC.BatchProcess

Public Class BatchProcessManagerTests
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' The class fixture is shared by every test here, so this is the same database for all of
    ''' them.
    ''' </summary>
    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        ' The managers below are built with no server argument, so the fixture is made the local
        ' database before any test runs.
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub EndOfDayTerminatesMembersWhoseCertificationLapsedOverThirtyDaysAgoWithoutAPendingOne()
        Dim helper = mServer.NewHelper()
        ' Each row holds a member number, the days since the certification fell due, and a pending
        ' certification id. The pending id is spliced into the SQL as written, so "NULL" stores no
        ' pending certification. Only W1 (40 days overdue, nothing pending) should be terminated;
        ' W2 is 20 days overdue, and W3 has pending certification 9.
        Dim members = {New Object() {1, 40, "NULL"}, New Object() {2, 20, "NULL"}, New Object() {3, 40, "9"}}
        For Each row In members
            ' The member number doubles as the certification id, and the due date is written as
            ' MM/dd/yyyy, e.g. 40 days before today for W1.
            helper.ExecuteNonQuery(String.Format("INSERT INTO MEMBER (STATEWICID, CERTIFICATIONID, TERMINATED, CERTIFICATIONDUEDATE, PENDINGCERTIFICATIONID) VALUES ('W{0}', {0}, 'N', '{1:MM/dd/yyyy}', {2})", row(0), Today.AddDays(-CInt(row(1))), row(2)))
            ' Each certification gets a contact row, which is where the run records the
            ' termination reason checked below.
            helper.ExecuteNonQuery(String.Format("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID) VALUES ({0}, 'W{0}')", row(0)))
        Next

        ' The recertification check is one step of DoAdjustments, the end-of-day run.
        GetType(BatchProcessManager).GetMethod("CheckRecertifyFailure", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(New BatchProcessManager(), Nothing)

        Assert.Equal("Y", helper.ExecuteScalar("SELECT TERMINATED FROM MEMBER WHERE STATEWICID = 'W1'"))
        Assert.Equal("C", helper.ExecuteScalar("SELECT CERTTERMREASON FROM CERTCONTACT WHERE CERTIFICATIONID = 1"))
        Assert.Equal("N", helper.ExecuteScalar("SELECT TERMINATED FROM MEMBER WHERE STATEWICID = 'W2'"))
        Assert.Equal("N", helper.ExecuteScalar("SELECT TERMINATED FROM MEMBER WHERE STATEWICID = 'W3'"))
    End Sub

    <Fact>
    Public Sub AScheduledEndOfDayRunShowsAsScheduledCompletedWithItsLogMessagesUntilTheyArePurged()
        Dim helper = mServer.NewHelper()
        ' Event ids equal their ages (20 and 2 days old), so the single row left after the purge
        ' shows which age survived.
        For Each age As Integer In {20, 2}
            helper.ExecuteNonQuery(String.Format("INSERT INTO EVENTLOG (EVENTLOGID, CREATEDTTM) VALUES ({0}, '{1:MM/dd/yyyy}')", age, Today.AddDays(-age)))
        Next
        Dim manager As New BatchProcessManager()
        manager.SaveScheduledJobControl("WICEOD", True, False)
        Dim started As DateTime = manager.GetCurrentDBDateTime()
        manager.UpdateProcessStatus("WICEOD", False)
        Assert.True(manager.IsProcessAlreadyRunning("WICEOD"))
        manager.DoPurgeRecords()
        ' A status of 0 leaves HasErrors false, whereas 9 in the last test sets it.
        manager.SaveScheduledJobStatus("WICEOD", started, 0)
        manager.UpdateProcessStatus("WICEOD", True)

        Assert.Equal(2, CInt(helper.ExecuteScalar("SELECT EVENTLOGID FROM EVENTLOG")))
        Dim status As BatchProcessStatus = manager.GetBatchProcessStatus("WICEOD")
        Assert.True(status.HasScheduled)
        Assert.False(status.HasErrors)
        Assert.Equal(Today, status.LastTranDate.Date)
        Assert.False(manager.IsProcessAlreadyRunning("WICEOD"))
        Dim messages As BatchProcessLogMessages = manager.GetBatchProcessLogMessages("WICEOD", Today, Today)
        ' The three messages are those logged for today by the run steps above.
        Assert.Equal(3, messages.Count)
        Assert.Contains("PurgeAppointments3MonthsOld completed", messages.GetFormattedLogMessage().ToString())

        manager.PurgeBatchProcessLogMessages("WICEOD", Today, Today)
        Assert.Equal(0, manager.GetBatchProcessLogMessages("WICEOD", Today, Today).Count)
    End Sub

    <Fact>
    Public Sub TheMonthEndBankReconciliationGivesTheMonthsPaidBenefitsTheBanksTotalAndADailyTotalForEachDay()
        Dim helper = mServer.NewHelper()
        ' The two instruments paid on April 3 (12.50 + 7.50) make 20, matching the bank total
        ' saved for the month ending 4/30.
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, PROGRAMCODE, PAIDAMT, PAIDDATE) VALUES (1, '0', 12.5, '2024-04-03')")
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, PROGRAMCODE, PAIDAMT, PAIDDATE) VALUES (2, '0', 7.5, '2024-04-03')")
        Dim manager As New BatchProcessManager()
        manager.SaveBankReconciliationTotal(#4/30/2024#, 20D)

        Dim status As BankReconciliationStatus = manager.GetBankReconciliationStatus(#4/30/2024#)
        Assert.Equal(20D, status.FoodInstrument(0).AmountPaid)
        Assert.Equal(20D, status.Totals(0).AmountPaid)
        Dim days As New DataSet()
        ' DailyTotals is a DataSet serialized as XML, with one row per day of April (30 rows); row
        ' 2 is April 3.
        days.ReadXml(New IO.StringReader(status.DailyTotals))
        Assert.Equal(30, days.Tables(0).Rows.Count)
        Assert.Equal(20D, CDec(days.Tables(0).Rows(2)("TotalPaid")))
    End Sub

    ''' <summary>Fm5: a site's bank payment file posts the payment of an issued benefit and makes a bank exception of a
    ''' payment of a benefit never issued (the header, checked first, is read with the details).</summary>
    <Fact>
    Public Sub ABankPaymentFilePostsAnIssuedBenefitAndMakesAnExceptionOfOneNeverIssued()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO VENDORSTAMP (STAMPNUMBER, VENDORID) VALUES ('001001', '101')")
        ' Instrument 4 is issued with serial 00770001 and no paid amount; 00770002 is never
        ' inserted, so its payment should become an exception.
        helper.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, SERIALNO, PROGRAMCODE, DELIVERYSYSTEMTYPE, PRESENTMENTAMT, CREATEDTTM) VALUES (4, '00770001', '0', 'C', 0, '2026-12-01')")
        ' {0} is the serial and {1} the amount. From the assert below, 0001850 posts as 18.50. The
        ' trailer's 4125 is 1850 + 2275, the sum of the two details.
        Dim detail As String = "RBAY{0}12142026{1}12312026 {1}0010010"
        ' The site's files arrive in Banking/Receive below the working folder: a fresh one here.
        Dim workingFolder As String = Environment.CurrentDirectory
        ' The file is read from Banking/Receive under the current directory. A fresh GUID folder
        ' keeps leftover files out, and the directory is set two levels above Receive.
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "wic-bank-" & Guid.NewGuid().ToString("N"), "Banking", "Receive")).Parent.Parent.FullName
        IO.File.WriteAllLines("Banking/Receive/PD121526.txt", {"RAAFRBANKSTATE112152026PD121526  01      0", String.Format(detail, "00770001", "0001850"), String.Format(detail, "00770002", "0002275"), "RA90000002000000000000004125000000000004125"})
        Dim style As MsgBoxStyle, answer As String

        ' CurrentDirectory is process-wide, so it is restored even when the import throws.
        Try
            answer = New BatchProcessManager().BankFileProcess("State Office", #12/15/2026#, style, "tester")
        Finally
            Environment.CurrentDirectory = workingFolder
        End Try
        Assert.Equal("Import of bank file 12/15/2026 complete.", answer)
        Assert.Equal(18.5D, CDec(helper.ExecuteScalar("SELECT PAIDAMT FROM FOODINSTRUMENT WHERE FOODINSTRUMENTID = 4")))
        Assert.Equal("29", helper.ExecuteScalar("SELECT ERRORMSGID FROM BANKEXCEPTIONS WHERE SERIALNO = '00770002'"))
    End Sub

    ''' <summary>The three-month rolling average sets each peer group's maximum price of an item from that peer group's
    ''' own paid instruments of the type, not every peer group's to the last one's.</summary>
    <Fact>
    Public Sub TheRollingAverageSetsEachPeerGroupsMaximumPriceFromItsOwnPaidInstruments()
        Dim helper = mServer.NewHelper()
        ' The bank file case pays an instrument of no type in a peer group; the average reads every paid type.
        helper.ExecuteNonQuery("UPDATE FOODINSTRUMENT SET FOODINSTRUMENTTYPE = 'RA0' WHERE FOODINSTRUMENTTYPE IS NULL AND PAIDDATE IS NOT NULL")
        ' Each row holds an instrument id, a peer group and a paid amount. Each instrument is paid
        ' a week ago, inside the three months, for item 203.
        For Each row In {New Object() {9101, 1, 10}, New Object() {9102, 2, 20}}
            helper.ExecuteNonQuery(String.Format("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, PROGRAMCODE, DELIVERYSYSTEMTYPE, FOODINSTRUMENTTYPE, PEERGROUP, PAIDAMT, PAIDDATE) VALUES ({0}, '0', 'E', 'RA1', {1}, {2}, '{3:yyyy-MM-dd}')", row(0), row(1), row(2), Today.AddDays(-7)))
            helper.ExecuteNonQuery(String.Format("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID) VALUES ({0}, 203)", row(0)))
        Next

        Call New BatchProcessManager().Calculate3MonthRollingAverage()

        ' Each group's maximum equals its own single paid amount: 10 for group 1, 20 for group 2.
        Assert.Equal(10D, CDec(helper.ExecuteScalar("SELECT MAXPRICE FROM PEERGROUPFOODITEM WHERE PEERGROUP = 1 AND DISTRIBUTIONITEMID = 203")))
        Assert.Equal(20D, CDec(helper.ExecuteScalar("SELECT MAXPRICE FROM PEERGROUPFOODITEM WHERE PEERGROUP = 2 AND DISTRIBUTIONITEMID = 203")))
    End Sub

    <Fact>
    Public Sub AStuckJobsFilesAreClearedAndTheInterrogatorLogListsEveryProcessUntilPurged()
        Dim manager As New BatchProcessManager()
        manager.UpdateProcessStatus("BIRS", False)
        manager.SaveScheduledJobStatus("BIRS", manager.GetCurrentDBDateTime(), 9)
        manager.SaveBatchProcessLogMessage("Batch issue resolution stopped.", "BIRS")
        manager.SaveBatchProcessLogMessage("Month End has been scheduled.", "MONTHEND")
        Assert.True(manager.GetBatchProcessStatus("BIRS").HasErrors)
        Assert.Equal("BIRS", manager.GetCurrentlyExecuting()(0).ProcessId)

        manager.DeleteCurrentlyExecutingInfo("BIRS")
        manager.DeleteScheduledJobStatus()

        Assert.Equal(0, manager.GetCurrentlyExecuting().Count)
        Assert.False(manager.GetBatchProcessStatus("BIRS").HasErrors)
        ' An empty process id reads every process's messages. The count is 2 only when no other
        ' messages dated today remain in the shared database.
        Assert.Equal(2, manager.GetBatchProcessLogMessages("", Today, Today).Count)
        manager.PurgeBatchProcessLogMessages("", Today, Today)
        Assert.Equal(0, manager.GetBatchProcessLogMessages("", Today, Today).Count)
    End Sub

End Class
