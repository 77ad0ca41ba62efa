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

End Class
