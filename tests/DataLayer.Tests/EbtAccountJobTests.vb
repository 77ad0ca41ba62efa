''' <summary>
''' F7 EBT Household Demographics (062 frmEBTHouseholdDemo) of an EBT clinic's session, online: the household's account
''' with a card assigned is sent through the participant service to the EBT processor (the web services stand-in's
''' /EBTProcessor) and loaded back from it.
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

    ''' <summary>F7 View EBT Card History, View Signature (062 frmEBTViewSignature): the signature kept for the card on the day it was given.</summary>
    <Fact>
    Public Sub ACardsSignatureIsReadForItsDay()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO EBTCardSignature (SignatureID, StateWicID, PAN, ESignature, CreateDate) VALUES (1, '30000003', '6100430000000013', 'SIGDATA', GetDate())")
        Assert.Equal("SIGDATA", WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetEBTCardSignature("30000003", "6100 4300 0000 0013", Today.ToString("MM/dd/yyyy")))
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

End Class
