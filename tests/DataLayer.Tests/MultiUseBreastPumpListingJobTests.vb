''' <summary>
''' Issue 51: ParticipantList (state office) > Activities > Manage Inventory > Breastfeeding Inventory Reports > Multiple-use
''' Breast Pump Detail Listing (025 frmBreastfeedingInventoryReports, 051 InventoryManager).
''' </summary>
Public Class MultiUseBreastPumpListingJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    ''' <summary>The listing holds each tracked multi-user pump with its clinic and status (the shipped pumps AM1001 and AM1002, consigned to the Central Clinic).</summary>
    <Fact>
    Public Sub TheListingHoldsEachMultiUserPumpWithItsClinicAndStatus()
        Dim items = New WIC.Inventory.InventoryManager().GetMultipleUseBreastpumpDetailListItems()

        Dim listed = items.Cast(Of WIC.Inventory.MultiuseBreastpumpDetailListItem)().Select(Function(i) i.BreastPumpId & " " & i.ServiceSiteName & " " & i.InventoryStatus).OrderBy(Function(s) s).ToArray()
        Assert.Equal({"AM1001 Central Clinic Consigned", "AM1002 Central Clinic Consigned"}, listed)
    End Sub

End Class
