''' <summary>
''' ParticipantList's start-up (Startup.Main) on an offline workstation of a state that uses local MIMETO servers: the
''' State Office (and CAS) mode stops there; the clinic mode goes on.
''' </summary>
Public Class ParticipantListTests
    Implements IClassFixture(Of StandInServer)

    Private Const StateOfficeRefusal As String = "The State Office application cannot run at this time because the WIC Session Manager is in offline mode."

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub OfflineTheStateOfficeModeRefusesToRunAndOpensNoWindow()
        Dim run As ProgramRun = ProgramRun.Run(Sub() ParticipantList.Startup.Main({"state"}))

        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Dim message As ProgramRun.Message = Assert.Single(run.Messages)
        Assert.Equal("State Office", message.Caption)
        Assert.Equal(StateOfficeRefusal, message.Text)
        Assert.Empty(run.Windows)
    End Sub

    <Fact>
    Public Sub OfflineTheClinicModeGoesOnPastTheOfflineCheck()
        ' Past the offline check the clinic mode configures remoting from the process's config file, which the test runner
        ' does not have (bin/xunit.console.exe.config), so it stops there: the start-up error handler reports that under
        ' the program's caption, not as an offline refusal.
        Dim run As ProgramRun = ProgramRun.Run(Sub() ParticipantList.Startup.Main({"clinic"}))

        Assert.False(run.TimedOut, run.ToString())
        Assert.Null(run.Exception)
        Dim message As ProgramRun.Message = Assert.Single(run.Messages)
        Assert.Equal("Participant List", message.Caption)
        Assert.NotEqual(StateOfficeRefusal, message.Text)
        Assert.DoesNotContain("offline mode", message.Text)
        Assert.DoesNotContain("Another copy of this application", message.Text)
        Assert.Empty(run.Windows)
    End Sub

    ''' <summary>P5 Work with On-site Group: labels first with an official notification, on the first (here the only) label
    ''' printer, Avery4013 from position 1, are not refused as past the sheet (w65g's walk: "must be between 1 and 0").</summary>
    <Fact>
    Public Sub OnSiteGroupLabelsOnTheFirstPrinterFromPositionOneAreNotRefused()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using form As New ParticipantList.frmOnSiteGroup()
            CType(form.Controls.Find("PendingTerminationCheckBox", True)(0), System.Windows.Forms.CheckBox).Checked = True
            With CType(form.Controls.Find("CtlAddressLabels", True)(0), WIC.Windows.Common.ctlAddressLabels)
                .chkGenerateLabelsFirst.Checked = True
                .cboLabelPrinters.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelPrinters.DataSource = {"WIC_Printer"} : .cboLabelPrinters.SelectedIndex = 0
                .cboLabelType.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelType.DataSource = {"Avery4013"} : .cboLabelType.SelectedIndex = 0
                .txtStartingLabelPosition.Text = "1"
            End With
            ' Verify throws for the rules broken (no member is included here); the label position is not among them.
            Assert.Throws(Of Reflection.TargetInvocationException)(Sub() GetType(ParticipantList.frmOnSiteGroup).GetMethod("Verify", flags).Invoke(form, Nothing))
            Dim rules = System.Linq.Enumerable.Cast(Of Object)(CType(GetType(ParticipantList.frmOnSiteGroup).GetField("mBrokenRules", flags).GetValue(form), Collections.IEnumerable))
            Assert.DoesNotContain(rules, Function(r) CStr(CallByName(r, "Message", CallType.Get)).Contains("starting label position"))
        End Using
    End Sub

    ''' <summary>P5 Work with On-site Group: labels first with Mailing Benefits alone, Avery5160 from position 1, are not refused
    ''' as past the sheet (on the walk: "must be between 1 and 0").</summary>
    <Fact>
    Public Sub OnSiteGroupLabelsWithMailingAloneFromPositionOneAreNotRefused()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using form As New ParticipantList.frmOnSiteGroup()
            CType(form.Controls.Find("chkMailingChecks", True)(0), System.Windows.Forms.CheckBox).Checked = True
            With CType(form.Controls.Find("CtlAddressLabels", True)(0), WIC.Windows.Common.ctlAddressLabels)
                .chkGenerateLabelsFirst.Checked = True
                .cboLabelPrinters.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelPrinters.DataSource = {"WIC_Printer"} : .cboLabelPrinters.SelectedIndex = 0
                .cboLabelType.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelType.DataSource = {"Avery5160"} : .cboLabelType.SelectedIndex = 0
                .txtStartingLabelPosition.Text = "1"
            End With
            Assert.Throws(Of Reflection.TargetInvocationException)(Sub() GetType(ParticipantList.frmOnSiteGroup).GetMethod("Verify", flags).Invoke(form, Nothing))
            Dim rules = System.Linq.Enumerable.Cast(Of Object)(CType(GetType(ParticipantList.frmOnSiteGroup).GetField("mBrokenRules", flags).GetValue(form), Collections.IEnumerable))
            Assert.DoesNotContain(rules, Function(r) CStr(CallByName(r, "Message", CallType.Get)).Contains("starting label position"))
        End Using
    End Sub

    ''' <summary>P5 Work with On-site Group: Generate Labels First cleared and checked again (with a notification) still offers the
    ''' label stocks (on the walk: the printer and stock lists were empty, and Apply said 'Invalid Label Type.').</summary>
    <Fact>
    Public Sub OnSiteGroupLabelsCheckedAgainStillOfferTheLabelStocks()
        Using form As New ParticipantList.frmOnSiteGroup()
            CType(form.Controls.Find("PendingTerminationCheckBox", True)(0), System.Windows.Forms.CheckBox).Checked = True
            With CType(form.Controls.Find("CtlAddressLabels", True)(0), WIC.Windows.Common.ctlAddressLabels)
                .cboLabelPrinters.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelPrinters.DataSource = {"WIC_Printer"}
                .cboLabelType.BindingContext = New System.Windows.Forms.BindingContext : .cboLabelType.DataSource = {"Avery5160", "Avery5163"}
                .chkGenerateLabelsFirst.Checked = True
                .chkGenerateLabelsFirst.Checked = False
                .chkGenerateLabelsFirst.Checked = True
                Assert.Contains("Avery5160", .cboLabelType.Items.Cast(Of Object)().Select(Function(item) .cboLabelType.GetItemText(item)))
            End With
        End Using
    End Sub

    ''' <summary>A period without benefits gets a read-only empty text cell in its check box's place, the row's
    ''' other cells staying in their columns (Mono's cell setter inserts), for two members with two and one periods.</summary>
    <Fact>
    Public Sub APeriodWithoutBenefitsLosesItsCheckBoxInPlace()
        Dim dt As New WIC.Participant.ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable
        Dim next1 = New Date(Today.Year, Today.Month, 1).AddMonths(1)
        For Each id In {"20000120", "20000121"}
            Dim r = dt.NewPARTICIPANTSFORBATCHRow()
            r.STATEWICID = id : r.HOUSEHOLDID = "10000120" : r.FIRSTNAME = "A" : r.MIDDLEINITIAL = "" : r.LASTNAME = "B"
            r.CATEGORY = "B" : r.ISBATCH = "Y" : r.ISSELECTED = True
            r.FDTU2 = next1.ToString("yyyy-MM-dd") : r.LDTU2 = next1.AddMonths(1).AddDays(-1).ToString("yyyy-MM-dd")
            If id = "20000120" Then r.FDTU3 = next1.AddMonths(1).ToString("yyyy-MM-dd") : r.LDTU3 = next1.AddMonths(2).AddDays(-1).ToString("yyyy-MM-dd")
            dt.Rows.Add(r)
        Next
        Using form As New ParticipantList.frmBatchIssueOptions(dt, "010", "011")
            form.AddRowsToGrid()
            GetType(ParticipantList.frmBatchIssueOptions).GetMethod("HideCheckboxesForNonChecks", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)

            Dim grid = CType(form.Controls.Find("DGV", True)(0), System.Windows.Forms.DataGridView)
            Assert.Equal({grid.ColumnCount, grid.ColumnCount}, {grid.Rows(0).Cells.Count, grid.Rows(1).Cells.Count})
            Assert.IsType(Of System.Windows.Forms.DataGridViewCheckBoxCell)(grid.Rows(0).Cells("colCheck3"))
            Dim empty = Assert.IsType(Of System.Windows.Forms.DataGridViewTextBoxCell)(grid.Rows(1).Cells("colCheck3"))
            Assert.True(empty.ReadOnly AndAlso CStr(empty.Value) = "" AndAlso empty.ColumnIndex = grid.Columns("colCheck3").Index)
            Assert.Equal(next1, grid.Rows(1).Cells("colFDTU2").Value)
        End Using
    End Sub

    ''' <summary>The local MIMETO server and database given at start-up (061 frmGetLocalServerAndDB, which
    ''' CorrectLocalMIMETOServer shows again while the local database cannot be reached): OK on the dialog a second time
    ''' still saves each name encrypted once, so they are read back as given.</summary>
    <Fact>
    Public Sub TheLocalServerGivenAgainIsSavedReadable()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim current As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            IO.File.WriteAllText("SessionSettings.xml", "<SessionSettings><T1></T1><T2></T2></SessionSettings>")
            Using dialog As New WIC.Windows.Common.frmGetLocalServerAndDB()
                Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                dialog.GetType().GetMethod("frmGetLocalServerAndDB_Load", flags).Invoke(dialog, {Nothing, EventArgs.Empty})
                dialog.Controls.Find("cboLocalMIMETOServer", True)(0).Text = "CLINICSQL"
                dialog.Controls.Find("cboDatabase", True)(0).Text = "WICLOCAL"
                For i = 1 To 2
                    dialog.GetType().GetMethod("btnOK_Click", flags).Invoke(dialog, {Nothing, EventArgs.Empty})
                Next

                Dim saved As New System.Data.DataSet()
                saved.ReadXml("LocalMIMETOServers.xml", System.Data.XmlReadMode.ReadSchema)
                Assert.Equal({"CLINICSQL"}, saved.Tables("Servers").Rows.Cast(Of System.Data.DataRow)().Select(Function(r) dialog.Decrypt(CStr(r("Name")))).Distinct())
                Assert.Equal({"WICLOCAL"}, saved.Tables("Databases").Rows.Cast(Of System.Data.DataRow)().Select(Function(r) dialog.Decrypt(CStr(r("DatabaseName")))).Distinct())
            End Using
        Finally
            Environment.CurrentDirectory = current
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>P13 Transfer history, Print (030 frmXferHistory): a report printed later in the session starts a day before
    ''' it is printed, not a day before the first report of the session.</summary>
    <Fact>
    Public Sub ATransferHistoryReportPrintedLaterStartsADayBeforeItIsPrinted()
        Dim first As New ParticipantList.XferHistoryReportDefinition(New WIC.Participant.XferHistoryListItems())
        Threading.Thread.Sleep(50)
        Dim printed As Date = Date.Now
        Dim later As New ParticipantList.XferHistoryReportDefinition(New WIC.Participant.XferHistoryListItems())

        Dim startDate As Date = CDate(later.Parameters.Single(Function(p) p.Name = "parReportStartDate").Value)
        Assert.True(startDate >= printed.AddDays(-1), startDate.ToString("o") & " is before " & printed.AddDays(-1).ToString("o"))
    End Sub

    ''' <summary>P1 Find Participant (030 frmParticipantList): the last-name box takes a hyphen and an apostrophe as typed
    ''' (O'NEIL-LEE), which the middle initial's letters-only filter dropped.</summary>
    <Fact>
    Public Sub TheLastNameBoxTakesAHyphenAndAnApostrophe()
        Dim user As WIC.Security.IUser = WIC.Security.UserFactory.Create()
        user.UserId = "clinic1"
        WIC.Shared.Security.ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(user, New WIC.Security.Roles, New WIC.Security.Location)
        Using form As New ParticipantList.frmParticipantList()
            Dim box = form.Controls.Find("txtLastName", True)(0)
            Dim onKeyPress = GetType(System.Windows.Forms.Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim handled = {"-"c, "'"c}.Select(Function(c)
                                                   Dim e As New System.Windows.Forms.KeyPressEventArgs(c)
                                                   onKeyPress.Invoke(box, {e})
                                                   Return e.Handled
                                               End Function)
            Assert.Equal({False, False}, handled)
        End Using
    End Sub
End Class
