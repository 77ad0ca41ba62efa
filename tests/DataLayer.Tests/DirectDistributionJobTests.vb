Imports WIC.ServiceAgents

''' <summary>DirectDistribution's counter configuration (D1) and reports (D3) as 001's windows and 062's food center report call the direct-distribution service, on the web services stand-in.</summary>
Public Class DirectDistributionJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub TheFoodDistributedSumsTheUnitsHandedOutAtTheClinicsAskedForInTheRange()
        Dim helper = mServices.NewCentralHelper()
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, AGENCYID, SERVICESITEID, LASTNAME, FIRSTNAME) VALUES ('D0000001', 'H0000001', '010', '011', 'Rivera', 'Ana')")
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, AGENCYID, SERVICESITEID, LASTNAME, FIRSTNAME) VALUES ('D0000002', 'H0000002', '010', '012', 'Moss', 'Lee')")
        helper.ExecuteNonQuery("INSERT INTO DIRECTDISTRIBUTIONTRANS (DIRECTDISTRIBUTIONTRANSID, TRANSDT, STATEWICID) VALUES (1, '2026-11-03', 'D0000001'), (2, '2026-11-20', 'D0000001'), (3, '2026-11-04', 'D0000002'), (4, '2026-12-02', 'D0000001')")
        helper.ExecuteNonQuery("INSERT INTO DIRECTDISTRIBUTIONTRANSITEM (DIRECTDISTRIBUTIONTRANSID, LINEITEMSEQ, DISTRIBUTIONITEMID, INVENTORYQTY) VALUES (1, 1, 201, 2), (1, 2, 202, 1), (2, 1, 201, 3), (3, 1, 201, 5), (4, 1, 201, 7)")

        Dim data As New DataSet()
        data.ReadXml(New IO.StringReader(ServiceInstance.DirectDistributionServices.GetDIRFoodDistributed("11/01/2026", "11/30/2026", "010", "010,011" & vbCr & "010,013", False, True)))

        Dim milk As DataRow = data.Tables("DIRFoodDistributed").Select("ItemDescription = 'Milk, 1 gallon'").Single()
        Assert.Equal({"Central Clinic", "5"}, {milk("ServiceSiteName"), CDec(milk("RedeemedQty")).ToString("0")})
        Assert.Equal(2, data.Tables("DIRFoodDistributed").Rows.Count)
    End Sub

    <Fact>
    Public Sub TheCountersConfigurationSavedIsReadBack()
        Dim configuration As New WIC.DirectDistribution.dsSystemConfiguration()
        configuration.DirectDistributionConfiguration.AddDirectDistributionConfigurationRow(0, "POS1", "Counter", "PC01", "FoodBank", "2.0", "N", "COM1", "9600", "", Now, "", Now, "I")

        ServiceInstance.DirectDistributionServices.SaveSystemConfiguration(configuration.GetXml())

        Dim saved As New WIC.DirectDistribution.dsSystemConfiguration()
        saved.ReadXml(New IO.StringReader(ServiceInstance.DirectDistributionServices.GetSystemConfiguration()))
        Dim row = saved.DirectDistributionConfiguration.Rows.Cast(Of WIC.DirectDistribution.dsSystemConfiguration.DirectDistributionConfigurationRow)().Single()
        Assert.Equal({"Counter", "PC01", "COM1"}, {row.AppName, row.ComputerName, row.ScaleCommPort})
    End Sub

End Class
