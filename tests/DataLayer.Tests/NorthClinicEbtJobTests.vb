''' <summary>
''' At the online North Clinic (EBT): the participant and food instrument operations the Participant List and
''' Folder call online, through the web services stand-in as the clients call them; Print Benefits after an EBT issuance.
''' </summary>
Public Class NorthClinicEbtJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        WIC.ServiceAgents.ServiceInstance.ParticipantServices().Url = mServices.Url & "Wic.Services/ParticipantServices.asmx"
        WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().Url = mServices.Url & "Wic.Services/FoodInstrumentService.asmx"
        mServices.NewCentralHelper().ExecuteNonQuery("UPDATE EBTCONNECTIONINFO SET VALUE = '" & mServices.Url & "EBTProcessor' WHERE NAME = 'SOAPURI'")
    End Sub

    ''' <summary>030 search by card number (ValidatePAN): the household the processor gave the card to, its card active; a card it never gave is no household's.</summary>
    <Fact>
    Public Sub ACardNumberGivesTheHouseholdTheProcessorGaveItTo()
        Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), "vm")
        account.AddDemographicInfo("30000051", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "5555550151", "Ada", "", "Moss", "1 Birch Street", "", "Capital City", "ZZ", "99002", Today.AddYears(-28), "012", "3"c)
        account.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "30000511")
        account.IssueCard("6001234567890513", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary)
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(account.DataSet, xml, "", "")
        Dim services = WIC.ServiceAgents.ServiceInstance.ParticipantServices()
        Call New WIC.Common.DataSetTranslator().CheckForException(services.SaveEBTHouseholdAccount(xml, "012", "010", False))

        Dim record As New WIC.Participant.dsEBTHouseholdIDRecord()
        record.ReadXml(New IO.StringReader(services.LoadEBTHouseholdID("6001234567890513", "vm", "012", "010")))
        Dim found As New WIC.Participant.EBTHouseholdIDRecord(record, "vm")
        Assert.Equal("30000051", CStr(found.HOUSEHOLD_ID).Trim())
        Assert.Equal("01", CStr(found.CARD_STATUS_CODE))
        Assert.Contains("DT", services.LoadEBTHouseholdID("6001234567890999", "vm", "012", "010"))
    End Sub

    ''' <summary>062 food adjustment wizard (formula replacement): the participant's prescription of a day, read online through the agent.</summary>
    <Fact>
    Public Sub APrescriptionOfADayIsReadOnlineWithItsItems()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('30000521', '2026-12-01', 'I', 1, 'N', 'setup', '2026-12-01')")
        central.ExecuteNonQuery("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('30000521', '2026-12-01', 103, 9, 'setup', '2026-12-01')")

        Dim prescription = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodPrescription("30000521", #12/1/2026#)
        Assert.False(prescription.IsNew)
        Assert.Equal(103, CInt(prescription.FoodPrescriptionItems(0).FoodItemId))
    End Sub

    ''' <summary>009 SendEBTVoid / the wizard's Send EBT Data: the benefit message's item details are saved (a failed message's to the pending table).</summary>
    <Fact>
    Public Sub ABenefitMessagesItemDetailsAreSaved()
        Dim message As New WIC.Participant.EBTBenefitMessage(New WIC.Participant.dsEBTBenefitMessage(), "vm")
        message.AddFoodInstrumentItemDetailRow("0", "02", "01", "7", "3", "2", "clinic1", "clinic1", "0", "0", "530001", "0", "30000053")
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(message.DataSet, xml, "", "")
        WIC.ServiceAgents.ServiceInstance.ParticipantServices().SaveFoodInstrumentItemDetails(xml, False)
        Assert.Equal(3D, CDec(mServices.NewCentralHelper().ExecuteScalar("SELECT ITEMQUANTITY FROM FOODINSTRUMENTITEMDETAIL WHERE FOODINSTRUMENTID = 530001")))
    End Sub

    ''' <summary>009 EBTIssuance / SendEBTVoid on a processor error: the text of its return code for the transaction.</summary>
    <Fact>
    Public Sub AProcessorReturnCodeIsGivenAsItsText()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION, SORTVALUE, ACTIVE, SYSTEMDEFINED, HIDDEN) VALUES ('JPMTRANSCODE', '2010DT41', 'Benefit not available', 1, 'Y', 'Y', 'N')")
        Dim text As String = ""
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().GetQualatiaErrorMessage("2010", "DT41"), text)
        Assert.Contains("Benefit not available (DT41)", text)
    End Sub

    ''' <summary>SendEBTVoid when the processor does not answer and Retry is declined: the household's void is pending (code 7).</summary>
    <Fact>
    Public Sub AnUnansweredVoidIsLoggedAsPending()
        WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().EbtVoidLogAsEbtPending("7", "30000055", "30000551", "0")
        Assert.Equal("7", mServices.NewCentralHelper().ExecuteScalar("SELECT ERRORCODE FROM EBTPENDING_HOUSEHOLDS WHERE HOUSEHOLDID = '30000055' AND STATEWICID = '30000551'"))
    End Sub

    ''' <summary>062 Change Household (EBT): the representatives' birth dates kept for the old household, and one proxy's by the member.</summary>
    <Fact>
    Public Sub TheOldHouseholdsProxiesAndAProxysBirthDateAreRead()
        Dim services = WIC.ServiceAgents.ServiceInstance.ParticipantServices()
        services.SaveProxyDOB("30000561", "2", #3/7/1985#, "30000056")

        Dim proxies As New WIC.Participant.dsEBTProxy()
        proxies.ReadXml(New IO.StringReader(services.GetProxyDataHHChange("30000056")))
        Assert.Equal(#3/7/1985#, New WIC.Participant.EBTProxy(proxies).GetProxyDOBHHChange("2", "30000056"))
        Dim dob As String = ""
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(services.GetProxyDOB("30000561", "2"), dob)
        Assert.Equal(#3/7/1985#, CDate(dob))
    End Sub

    ''' <summary>
    ''' F7 EBT Household Demographics with an account change not yet sent: Exit asks "Do you want to save your changes?"
    ''' once, and Yes sends the account to the processor as Send EBT Data does and closes the window (the
    ''' dialog's Exit asked twice, its Cancel result and its own Close each raising the closing).
    ''' </summary>
    <Fact>
    Public Sub ExitAnsweredYesSendsTheAccountAndCloses()
        CType(Threading.Thread.CurrentPrincipal, WIC.Security.IStaffMember).SetLocation(New WIC.Security.Location With {.AgencyId = "010", .ClinicId = "012"})
        Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), "vm")
        account.AddDemographicInfo("30000058", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "5555550158", "Ida", "", "Lane", "8 Birch Street", "", "Capital City", "ZZ", "99002", Today.AddYears(-31), "012", "3"c)
        account.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "30000581")
        Dim asked As Integer
        ' The message boxes answered as the user does: Yes to the save question, OK to "saved".
        Dim user As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler user.Tick, Sub()
                                  For Each box As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
                                      For Each button As System.Windows.Forms.Button In box.Controls.OfType(Of System.Windows.Forms.Button)()
                                          Dim text As String = button.Text.Replace("&", "")
                                          If box.GetType().Name.Contains("MessageBox") AndAlso (text = "Yes" OrElse text = "OK") Then
                                              If text = "Yes" Then asked += 1
                                              button.PerformClick()
                                              Exit For
                                          End If
                                      Next
                                  Next
                              End Sub
        Using window As New WIC.Windows.Participant.frmEBTHouseholdDemo()
            window.EBTHouseholdAccount = account
            ' Shown as a dialog, as the folder shows it; Exit clicked once it is up.
            AddHandler window.Shown, Sub() window.BeginInvoke(New Action(AddressOf CType(window.Controls.Find("btnExit", True)(0), System.Windows.Forms.Button).PerformClick))
            user.Start()
            Assert.Equal(System.Windows.Forms.DialogResult.OK, window.ShowDialog())
            user.Stop()
        End Using
        Assert.Equal(1, asked)
        Dim loaded As New WIC.Participant.dsEBTHouseholdAccount()
        loaded.ReadXml(New IO.StringReader(WIC.ServiceAgents.ServiceInstance.ParticipantServices().LoadEBTHouseholdAccount("30000058", "vm", False, "012", "010")))
        Assert.Equal("Lane", loaded.EBTAccount(0).LastName.Trim())
    End Sub

    ''' <summary>Print Benefits after an EBT issuance (009 frmEBTBenefitIssuanceReport) loads its definition and shows the benefits issued.</summary>
    <Fact>
    Public Sub PrintBenefitsShowsTheBenefitsIssued()
        Dim data As New WIC.FoodInstruments.dsBenefitIssuanceReport()
        data.NameMonthItem.AddNameMonthItemRow("30000057", "Nora Hale, 30000571", 0, "Nora Hale", "December 2026", "Milk, gallon", 4D)
        data.NameMonthItem.AddNameMonthItemRow("30000057", "Nora Hale, 30000571", 0, "Nora Hale", "December 2026", "Cereal", 36D)
        Dim output As String = IO.Path.Combine(IO.Path.GetTempPath(), "wic-ebt-issuance-" & Guid.NewGuid().ToString("N") & ".pdf")

        Dim definition As New WIC.Windows.FoodInstruments.EBT_BenefitIssuance(data)
        ' The definition the window names, beside bin/ (the test runner's base folder has no closing separator).
        definition.ReportPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "EBT_BenefitIssuance.rpt")
        Call New WIC.Windows.Reporting.ReportEngine().CreateReport(definition, New WIC.Windows.Reporting.PDFOutputSettings(output))

        Dim text As String = IO.File.ReadAllText(output)
        Assert.Contains("Milk, gallon", text)
        Assert.Contains("Cereal", text)
        IO.File.Delete(output)
    End Sub

End Class
