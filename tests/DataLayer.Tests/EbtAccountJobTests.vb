''' <summary>
''' F7 EBT Household Demographics (062 frmEBTHouseholdDemo) of an EBT clinic's session, online: the household's account
''' with a card assigned is sent through the participant service to the EBT processor (the web services stand-in's
''' /EBTProcessor) and loaded back from it. F5 at the same clinic: the EBT issuance window as Issue Benefits opens it.
''' </summary>
Public Class EbtAccountJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        WIC.ServiceAgents.ServiceInstance.ParticipantServices().Url = mServices.Url & "Wic.Services/ParticipantServices.asmx"
    End Sub

    <Fact>
    Public Sub ACardAssignedAndSentIsLoadedBackFromTheProcessorAndItsCardholderKept()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("UPDATE EBTCONNECTIONINFO SET VALUE = '" & mServices.Url & "EBTProcessor' WHERE NAME = 'SOAPURI'")
        central.ExecuteNonQuery("INSERT INTO HOUSEHOLD (HOUSEHOLDID, MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, TELEPHONE1, HOUSEHOLDSIZE, CREATEUSERID, CREATEDTTM) VALUES ('30000001', '7 Oak Street', 'Capital City', 'ZZ', '99002', '5555550177', 2, 'setup', '2026-01-05')")
        Dim services = WIC.ServiceAgents.ServiceInstance.ParticipantServices()

        ' As the window does: the primary cardholder set and a card assigned, then Send EBT Data.
        Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), "vm")
        account.AddDemographicInfo("30000001", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "5555550177", "Evan", "", "Park", "7 Oak Street", "", "Capital City", "ZZ", "99002", Today.AddYears(-3), "012", "3"c)
        account.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "30000011")
        account.IssueCard("6001234567890125", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary)
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(account.DataSet, xml, "", "")
        Call New WIC.Common.DataSetTranslator().CheckForException(services.SaveEBTHouseholdAccount(xml, "012", "010", False))

        Dim loaded As New WIC.Participant.dsEBTHouseholdAccount()
        loaded.ReadXml(New IO.StringReader(services.LoadEBTHouseholdAccount("30000001", "vm", False, "012", "010")))
        Assert.Equal("6001234567890125", New WIC.Participant.EBTHouseholdAccount(loaded, "vm").GetPrimaryCardNumber().Trim())
        Assert.Equal("30000011", central.ExecuteScalar("SELECT EBTPRIMARYCARDHOLDERID FROM HOUSEHOLD WHERE HOUSEHOLDID = '30000001'"))
    End Sub

    ''' <summary>F7 View EBT Transaction History (062 frmEBTTransactionHistory): the account set-up the processor logged, at its time.</summary>
    <Fact>
    Public Sub TheTransactionHistoryListsTheAccountSetUpAtItsTime()
        mServices.NewCentralHelper().ExecuteNonQuery("UPDATE EBTCONNECTIONINFO SET VALUE = '" & mServices.Url & "EBTProcessor' WHERE NAME = 'SOAPURI'")
        Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), "vm")
        account.AddDemographicInfo("30000002", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "5555550178", "Rosa", "", "Diaz", "9 Oak Street", "", "Capital City", "ZZ", "99002", Today.AddYears(-30), "012", "3"c)
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(account.DataSet, xml, "", "")
        Call New WIC.Common.DataSetTranslator().CheckForException(WIC.ServiceAgents.ServiceInstance.ParticipantServices().SaveEBTHouseholdAccount(xml, "012", "010", False))

        Dim history = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetEBTTransactionHistory("30000002", Today, Today, "012", "010").HistoryDataset.TransactionHistory
        Assert.Equal("1000 Account Setup", history(0).TransactionCode & " " & history(0).TransactionDescription)
    End Sub

    ''' <summary>F7 the card's signature saved as frmEBTCaptureCardESignature saves it, and read back by View EBT Card History, View Signature (062 frmEBTViewSignature) for the day it was given.</summary>
    <Fact>
    Public Sub ACardsSignatureIsReadForItsDay()
        Dim services = WIC.ServiceAgents.ServiceInstance.ParticipantServices()
        Call New WIC.Common.DataSetTranslator().CheckForException(services.SaveEBTCardSignature("010", "012", "30000003", "Nora", "Hale", "", "6100430000000013", "40,30 120,80 200,30"))
        Assert.Equal("40,30 120,80 200,30", services.GetEBTCardSignature("30000003", "6100 4300 0000 0013", Today.ToString("MM/dd/yyyy")))
    End Sub

    ''' <summary>A history entry is shown at the time the processor logged it (HHmmssff).</summary>
    <Fact>
    Public Sub AHistoryEntryIsShownAtItsLoggedTime()
        Dim history As New WIC.Participant.EBTTransactionHistory(New WIC.Participant.dsEBTTransactionHistory(), "vm")
        history.TransactionTypes = New Ralrivel.PrineTix.QUALATIATransactionType(New Ralrivel.PrineTix.dsQUALATIATransactionType())
        history.TransactionTypes.DataSet.TransactionTypes.AddTransactionTypesRow("1000JPMTRANSACTIONTYPE", "1000", "JPMTRANSACTIONTYPE", "Account Setup")
        history.DeserializeTransactionResponse("<WIC_BEN_HIST_REPLY xmlns=""http://jpmc.com/cnws/schemas""><RETURN_CODE>0000</RETURN_CODE><HIST_ENTRY><LOG_TRAN_CODE>1000</LOG_TRAN_CODE><LOG_DATE>20261215</LOG_DATE><LOG_TIME>14050947</LOG_TIME><APPLIED_QUANTITY>0</APPLIED_QUANTITY></HIST_ENTRY></WIC_BEN_HIST_REPLY>")
        Assert.Equal(New Date(1, 1, 1, 14, 5, 9).ToLongTimeString(), history.HistoryDataset.TransactionHistory(0).TransactionTime)
    End Sub

    ''' <summary>
    ''' F5 at the EBT-only North Clinic: frmChecksIssuance opens the EBT issuance window in its Issued mode with the
    ''' household's aggregated benefits, which the window takes as they are and can send (no "Missing Issuance Data").
    ''' </summary>
    <Fact>
    Public Sub TheIssuanceWindowOpenedAsIssuedTakesTheAggregatedBenefitsAndCanSend()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("UPDATE EBTCONNECTIONINFO SET VALUE = '" & mServices.Url & "EBTProcessor' WHERE NAME = 'SOAPURI'")
        Dim firstOfMonth As New Date(Today.Year, Today.Month, 1)
        central.ExecuteNonQuery("INSERT INTO HOUSEHOLD (HOUSEHOLDID, MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, TELEPHONE1, HOUSEHOLDSIZE, CREATEUSERID, CREATEDTTM) VALUES ('30000003', '5 Elm Street', 'Capital City', 'ZZ', '99002', '5555550123', 1, 'setup', '2026-01-05')")
        central.ExecuteNonQuery(String.Format("INSERT INTO MEMBER (STATEWICID, USERID, HOUSEHOLDID, AGENCYID, SERVICESITEID, APPLICATIONDATE, LASTNAME, FIRSTNAME, MIDDLEINITIAL, DATEOFBIRTH, GENDER, RACEETHNICITY, WICSTATUS, TERMINATED, HIGHRISK, MEDICAID, ISSUANCEFREQUENCY, SSN, EXTERNALID, MEDICALHOMEID, FOLLOWUPTOPIC, CERTIFICATIONID, PENDINGCERTIFICATIONID, FIXEDLOCATIONID, MedicalClinicID, MedicalProviderID, VALIDCERTIFICATION, CERTIFICATIONDUEDATE, IDENTIFICATIONPROOF, RESIDENCYPROOF, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('30000031', 'clinic1', '30000003', '010', '012', '2026-01-05', 'Hale', 'Nora', '', '1996-04-10', 'F', '1', 'P', 'N', 'N', 'N', '1', '', '', 0, 0, 31, 0, 0, 0, 0, 'Y', '{0:yyyy-MM-dd}', '1', '1', 'setup', '2026-01-05', 'N')", firstOfMonth.AddMonths(6).AddDays(-1)))
        central.ExecuteNonQuery("INSERT INTO MEMBEROTHINFO (STATEWICID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('30000031', 'N', 'setup', '2026-01-05')")
        central.ExecuteNonQuery(String.Format("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, PREGNANCYID, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (31, '30000031', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '1', 31, '010', '012', 'P', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", firstOfMonth, firstOfMonth.AddMonths(6).AddDays(-1)))
        central.ExecuteNonQuery(String.Format("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, PREGRCDDATE, INFODATE, LMPSTART, EXPDELIVDATE, EXPECTMULTIPLEBIRTHS, BFAMTDURINGPREG, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (31, '30000031', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '{2:yyyy-MM-dd}', 'N', '4', 'setup', '{0:yyyy-MM-dd}', 'N')", firstOfMonth, Today.AddMonths(-4), Today.AddMonths(5)))
        central.ExecuteNonQuery(String.Format("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('30000031', '{0:yyyy-MM-dd}', 'P', 1, 'N', 'setup', '{0:yyyy-MM-dd}')", firstOfMonth))
        central.ExecuteNonQuery(String.Format("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('30000031', '{0:yyyy-MM-dd}', 101, 4, 'setup', '{0:yyyy-MM-dd}')", firstOfMonth))
        CType(Threading.Thread.CurrentPrincipal, WIC.Security.IStaffMember).SetLocation(New WIC.Security.Location With {.AgencyId = "010", .ClinicId = "012"})

        ' As frmChecksIssuance issues the household's benefits at the clinic and opens the EBT window.
        Dim process As New WIC.Windows.FoodInstruments.CheckProcess("012", "010")
        process.ServiceSite = New WIC.Utilities.ServiceSite With {.AgencyId = "010", .ServiceSiteId = "012"}
        process.IssuanceType = WIC.Windows.FoodInstruments.CheckProcess.IssuanceTypeEnum.EBT
        Dim issued = process.DistributeFoodInstrumentsForHousehold(process.DetermineBenefits(process.GetQualifiedMembers(process.GetMembersInfos("30000003"), False, False), DateTime.MinValue, False, False), False)
        Using window As New WIC.Windows.FoodInstruments.frmEBTIssuance
            window.EBTIssuanceMode = WIC.Common.Utilities.EBTBenefitMessageMode.Issued
            window.OrginalFIIssuanceList = issued
            window.AggregatedFIIssuanceList = process.AggregateMilkToGallons(issued)
            window.EBTIssuance = New WIC.FoodInstruments.EBTIssuance(process.ConvertFIIssuanceListToEBTIssuanceAggregatedTable(window.AggregatedFIIssuanceList))
            Dim aggregated = window.AggregatedFIIssuanceList
            window.SetUp()
            Assert.Same(aggregated, window.AggregatedFIIssuanceList)
            Assert.True(window.Controls.Find("btnSend", True).Single().Enabled)
        End Using
    End Sub

    ''' <summary>F5 the EBT issuance window's second issuance, printed before the first one's last date to use: it starts today.</summary>
    <Fact>
    Public Sub ALaterIssuancePrintedBeforeTheEarlierOneEndsStartsToday()
        Dim ds As New WIC.FoodInstruments.dsEBTIssuance()
        ds.Aggregated.AddAggregatedRow("30000001", "Evan", "Park", "1", "2026-01-01", "2026-01-31", "01", "001", "Milk", "1", "GAL", "2026-01-01", False, "1", "0")
        ds.Aggregated.AddAggregatedRow("30000001", "Evan", "Park", "2", "2026-02-01", "2026-02-28", "01", "001", "Milk", "1", "GAL", "2026-01-15", False, "1", "0")
        Assert.Equal(Date.Today, New WIC.FoodInstruments.EBTIssuance(ds).GetIssuancePrintedFDTU(2))
    End Sub

    ''' <summary>
    ''' F5 Benefit Management > Resolve EBT Issuances... at an online clinic (011 IssueChecks after a failed EBT send): the
    ''' agent reads the participant service's answer as the return code (a household without an EBT account: ProcedureError,
    ''' "No account/EDA found"); it read an XML document and ended in 'Conversion from string ... to type Integer'.
    ''' </summary>
    <Fact>
    Public Sub ResolvingTheEbtIssuancesOfAHouseholdWithoutAnAccountAnswersItsReturnCode()
        Assert.Equal(WIC.Common.Utilities.EBTIssuanceReturnCode.ProcedureError, WIC.ServiceAgents.Instance.ParticipantServicesAgent().ResolveEBTPendting("30000009", "012", "010"))
    End Sub

    ''' <summary>
    ''' F5 Resolve EBT Issuances... once the household's account is set up (F7 Send EBT Data): its issuance left pending
    ''' by a failed send is taken by the processor and moved from the pending tables into the food instrument tables.
    ''' </summary>
    <Fact>
    Public Sub APendingIssuanceOfAHouseholdWithAnAccountIsResolvedAndMoved()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("UPDATE EBTCONNECTIONINFO SET VALUE = '" & mServices.Url & "EBTProcessor' WHERE NAME = 'SOAPURI'")
        central.ExecuteNonQuery("INSERT INTO HOUSEHOLD (HOUSEHOLDID, MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, TELEPHONE1, HOUSEHOLDSIZE, CREATEUSERID, CREATEDTTM) VALUES ('30000004', '3 Elm Street', 'Capital City', 'ZZ', '99002', '5555550179', 1, 'setup', '2026-01-05')")
        central.ExecuteNonQuery("INSERT INTO EBTPENDING_HOUSEHOLDS (HOUSEHOLDID, STATEWICID, FOODINSTRUMENTSETID, EBTISSUANCENBR, ERRORCODE, CREATEUSERID, CREATEDTTM) VALUES ('30000004', '30000041', 3004, 34, '2', 'setup', '2026-12-01')")
        central.ExecuteNonQuery("INSERT INTO EBTPENDING_FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, ISSUEDDATE, FIRSTUSEDATE, LASTUSEDATE, CREATEUSERID, CREATEDTTM) VALUES (3004, '30000041', '010', '012', '2026-12-01', '2026-12-01', '2026-12-31', 'setup', '2026-12-01')")
        central.ExecuteNonQuery("INSERT INTO EBTPENDING_FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, DELIVERYSYSTEMTYPE, SERIALNO, CREATEUSERID, CREATEDTTM) VALUES (3004, 3004, '0', 'E', '10003004', 'setup', '2026-12-01')")
        central.ExecuteNonQuery("INSERT INTO EBTPENDING_FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID, CREATEUSERID, CREATEDTTM) VALUES (3004, 201, 4, 101, 'setup', '2026-12-01')")
        Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), "vm")
        account.AddDemographicInfo("30000004", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "5555550179", "Ines", "", "Vega", "3 Elm Street", "", "Capital City", "ZZ", "99002", Today.AddYears(-25), "012", "3"c)
        account.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "30000041")
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(account.DataSet, xml, "", "")
        Call New WIC.Common.DataSetTranslator().CheckForException(WIC.ServiceAgents.ServiceInstance.ParticipantServices().SaveEBTHouseholdAccount(xml, "012", "010", False))

        Assert.Equal(WIC.Common.Utilities.EBTIssuanceReturnCode.Success, WIC.ServiceAgents.Instance.ParticipantServicesAgent().ResolveEBTPendting("30000004", "012", "010"))
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM EBTPENDING_HOUSEHOLDS WHERE HOUSEHOLDID = '30000004'")))
        Assert.Equal(4L, CLng(central.ExecuteScalar("SELECT i.ITEMQUANTITY FROM FOODINSTRUMENTITEM i JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTID = i.FOODINSTRUMENTID JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID WHERE s.STATEWICID = '30000041'")))
    End Sub

    ''' <summary>
    ''' F2 Demographics of an EBT household (062 ctlDemographics): the account is loaded from the household as it is
    ''' (LoadFromSpirit), the household phone is cleared, and the save's check against the account (CheckForQUALATIAChanges)
    ''' reports the change with the phone sent as 0.
    ''' </summary>
    <Fact>
    Public Sub AClearedHouseholdPhoneIsReportedAsAChangeAndSentAsZero()
        Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), "vm")
        account.LoadFromSpirit("30000005", WIC.Common.Utilities.EBTHouseholdAccountActionCode.PrimaryCardholder, "5555550177", "Evan", "", "Park", "7 Oak Street", "", "Capital City", "ZZ", "99002", #4/10/2023#, "012", "E"c)
        Dim participant As New WIC.Participant.Participant()
        participant.Household = New WIC.Participant.Household With {.Telephone1 = "", .MailAddress = "7 Oak Street", .MailCity = "Capital City", .MailState = "ZZ", .MailZip = "99002"}
        participant.Member = New WIC.Participant.Member With {.FirstName = "Evan", .MiddleInitial = "", .LastName = "Park", .DateOfBirth = #4/10/2023#, .ClinicId = "012"}

        Assert.True(account.CheckForQUALATIAChanges(participant, WIC.Common.Utilities.EBTHouseholdAccountCardholderOwner.LocalParticipant, WIC.Common.Utilities.EBTHouseholdAccountCardholderOwner.LocalParticipant))
        Assert.Equal(0L, account.DataSet.EBTAccount(0).PhoneNumber)
    End Sub

    ''' <summary>F7 EBT Account Balance report (062 frmEBTGenerateAccountBalanceReport): the benefit months and their items follow the
    ''' issuance numbers, though the processor's balance rows come out of that order.</summary>
    <Fact>
    Public Sub TheBalanceReportsMonthsFollowTheIssuanceNumbersThoughTheRowsDoNot()
        Dim balance As New WIC.Participant.dsEBTAccountBalance()
        balance.CurrentRemainingBenefits.AddCurrentRemainingBenefitsRow("202", "02000", "3", "0", "0", "", "", "")
        balance.CurrentRemainingBenefits.AddCurrentRemainingBenefitsRow("101", "02000", "2", "0", "0", "", "", "")
        Dim sets As New Dictionary(Of String, List(Of WIC.FoodInstruments.EBTFoodSet)) From {
            {"101", New List(Of WIC.FoodInstruments.EBTFoodSet) From {New WIC.FoodInstruments.EBTFoodSet With {.FOODCATEGORYCD = "02", .FOODSUBCATEGORYCD = "000", .FOODSUBCATDESCRIPTION = "Milk", .FIRSTUSEDATE = #1/1/2026#, .LASTUSEDATE = #1/31/2026#}}},
            {"202", New List(Of WIC.FoodInstruments.EBTFoodSet) From {New WIC.FoodInstruments.EBTFoodSet With {.FOODCATEGORYCD = "02", .FOODSUBCATEGORYCD = "000", .FOODSUBCATDESCRIPTION = "Milk", .FIRSTUSEDATE = #2/1/2026#, .LASTUSEDATE = #2/28/2026#}}}}
        Dim report As New WIC.FoodInstruments.dsEBTAccountBalanceRpt()
        report.AccountBalance.AddAccountBalanceRow("30000001", "Evan Park, 30000011")

        Using form As New WIC.Windows.Participant.frmEBTGenerateAccountBalanceReport()
            form.ProcessRemaining(New DataView(balance.CurrentRemainingBenefits), report, sets, -1, New Dictionary(Of Date, Integer))
        End Using

        Assert.Equal({#1/31/2026#, #2/28/2026#}, report.MonthlyBalance.Select(Function(m) m.BenefitMonth))
        Assert.Equal({2D, 3D}, report.Items.Select(Function(i) i.Qty))
    End Sub

End Class
