Imports WIC.ServiceAgents
Imports WIC.Utilities

''' <summary>
''' The jobs of VendorList (040) down to the database, through the agents the windows call (offline here, as the
''' managers serve them) and the data layer's own procedures.
''' </summary>
Public Class VendorListJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    ''' <summary>V1: the search finds a vendor by its physical ZIP code and by an owner's name, and no other.</summary>
    <Fact>
    Public Sub SearchFindsAVendorByZipAndByOwner()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('000201', 'Corner Grocery', '2001', '3')")
        helper.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('000202', 'Main Street Market', '2002', '3')")
        Dim changes As New dsAddressesAndContacts
        changes.Addresses.AddAddressesRow(-1, "VENDOR", "000201", "Phys", "", "Y", "-1", "12 Elm St", "", "Springfield", "TS", "12345", "", "", "")
        changes.Contacts.AddContactsRow(-1, "VENDOR", "000202", "Owner", "", 100, "", "", Date.Today, #1/1/1900#, "Y", "-1", "", "Ann", "", "Baker", "", "5550001111", "", "", "", "111223333", #1/1/1900#, "", "", "1", "0")
        Call New SystemManager().SaveAddressesAndContacts(changes)

        Dim byZip = Instance.VendorServicesAgent().SearchForVendorListItems("", "", "", "", "3", "12345", "", "", "", "", "", "", "", "", "", "")
        Dim byOwner = Instance.VendorServicesAgent().SearchForVendorListItems("", "", "Baker", "", "", "", "", "", "", "", "", "", "", "", "", "")

        Assert.Equal("000201", Assert.Single(byZip).VendorId)
        Assert.Equal("Springfield", byZip(0).PhysicalCityName)
        Assert.Equal("Main Street Market", Assert.Single(byOwner).TradeName)
    End Sub

End Class
