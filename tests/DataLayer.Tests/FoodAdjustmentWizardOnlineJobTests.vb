''' <summary>
''' 062 Food Adjustment Wizard at the online North Clinic: after an EBT issuance the household's remaining
''' benefits (the processor's account balance, which the wizard's change page takes as the most that can be changed) are
''' the benefits issued, read through the web services stand-in as the wizard reads them.
''' </summary>
Public Class FoodAdjustmentWizardOnlineJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        WIC.ServiceAgents.ServiceInstance.ParticipantServices().Url = mServices.Url & "Wic.Services/ParticipantServices.asmx"
        WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().Url = mServices.Url & "Wic.Services/FoodInstrumentService.asmx"
        mServices.NewCentralHelper().ExecuteNonQuery("UPDATE EBTCONNECTIONINFO SET VALUE = '" & mServices.Url & "EBTProcessor' WHERE NAME = 'SOAPURI'")
    End Sub

    <Fact>
    Public Sub TheRemainingBenefitsAreTheBenefitsIssuedLessVoided()
        Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), "vm")
        account.AddDemographicInfo("30000502", WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "5555550502", "Eva", "", "Rowe", "2 Birch Street", "", "Capital City", "ZZ", "99002", Today.AddYears(-27), "012", "3"c)
        account.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, "30000521")
        Dim xml As String = Nothing
        Call New WIC.Common.DataSetTranslator().WriteXMLResponse(account.DataSet, xml, "", "")
        Dim services = WIC.ServiceAgents.ServiceInstance.ParticipantServices()
        Call New WIC.Common.DataSetTranslator().CheckForException(services.SaveEBTHouseholdAccount(xml, "012", "010", False))

        Dim items As New WIC.Participant.dsQUALATIAScriptItem()
        items.ScriptItems.AddScriptItemsRow("02", "01", "00200", "100", "201", "0", "0")
        items.ScriptItems.AddScriptItemsRow("03", "00", "03600", "100", "203", "0", "0")
        services.SaveEBTBenefitMessage("01", "30000502", Today.ToString("yyyyMMdd"), Today.AddDays(30).ToString("yyyyMMdd"), "100", "012", "2", items.GetXml(), "vm", "010", "012")

        ' A void (as SendEBTVoid sends one for future benefits) of one of the two.
        Dim voided As New WIC.Participant.dsQUALATIAScriptItem()
        voided.ScriptItems.AddScriptItemsRow("02", "01", "00100", "100", "201", "0", "0")
        services.SaveEBTBenefitMessage("02", "30000502", Today.ToString("yyyyMMdd"), Today.AddDays(30).ToString("yyyyMMdd"), "100", "012", "1", voided.GetXml(), "vm", "010", "012")

        Dim balance = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetRemainingEbtBenefits("30000502", "30000521", "012", "010", True, "000000000000000")
        Assert.Equal({"0201:1", "0300:36"}, balance.CurrentRemainingBenefits.Select(Function(b) b.CatSubcat & ":" & b.AvailQuantity & "@" & CInt(b.IssuanceNumber)).Select(Function(s) s.Replace("@100", "")).OrderBy(Function(s) s))
    End Sub

End Class
