''' <summary>
''' Jobs walked at the state office and the online North Clinic, through the web services stand-in as
''' their windows ask.
''' </summary>
Public Class StateOfficeAndNorthClinicOnlineJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        WIC.ServiceAgents.ServiceInstance.ParticipantServices().Url = mServices.Url & "Wic.Services/ParticipantServices.asmx"
    End Sub

    ''' <summary>
    ''' Referrals from WIC to Outside Agencies at the state office: the agency picked in its agency dialog (010) finds
    ''' the referral made at its North Clinic; the state office's own agency (000, what the list sent) finds none.
    ''' </summary>
    <Fact>
    Public Sub TheReferralReportListsTheReferralsOfTheAgencyPicked()
        Dim helper = mServices.NewCentralHelper()
        helper.ExecuteNonQuery("INSERT INTO REFERRALCONTACT (STATEWICID, REFERRALDATE, AGENCYID, SERVICESITEID) VALUES ('R5000001', '" & Today.ToString("yyyy-MM-dd") & " 00:00:00.000', '010', '012')")
        helper.ExecuteNonQuery("INSERT INTO REFERRALCONTACTITEM (STATEWICID, REFERRALDATE, STATELOCAL, PROGRAMID, ORGANIZATIONID) VALUES ('R5000001', '" & Today.ToString("yyyy-MM-dd") & " 00:00:00.000', 'S', 2, NULL)")
        Dim agent = WIC.ServiceAgents.Instance.ParticipantServicesAgent()
        Dim items = agent.GetReferrals("010", {"011", "012"}, Today.AddDays(-1), Today)
        Assert.Equal({"R5000001:Central Agency:North Clinic:Food bank"}, items.Cast(Of WIC.Participant.ReferralContactReportListItem)().Select(Function(i) i.StateWicId & ":" & i.AgencyName & ":" & i.ServiceSiteName & ":" & i.StateProgram))
        Assert.Empty(agent.GetReferrals("000", {"011", "012"}, Today.AddDays(-1), Today).Cast(Of Object)())
    End Sub

    ''' <summary>
    ''' Send Form Letters, a custom letter to a vendor by e-mail (064 frmVendorLetterGenerationCustom): the vendor agent
    ''' asks the web services whether the e-mail server answers before it submits the mail; a server listening answers.
    ''' </summary>
    <Fact>
    Public Sub TheEmailServerListeningIsAvailableToTheVendorLetters()
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        Try
            WIC.ServiceAgents.ServiceInstance.VendorServices().Url = mServices.Url & "Wic.Services/VendorServices.asmx"
            Assert.True(WIC.ServiceAgents.Instance.VendorServicesAgent().IsEmailServerAvailable("127.0.0.1", CType(server.LocalEndpoint, Net.IPEndPoint).Port.ToString()))
        Finally
            server.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Send Form Letters (064 frmVendorLetterGenerationCustom): an e-mail server host whose port is closed refuses the
    ''' connection at once, and is not available to the vendor letters.
    ''' </summary>
    <Fact>
    Public Sub TheEmailServerRefusingTheConnectionIsNotAvailableToTheVendorLetters()
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        Dim port As String = CType(server.LocalEndpoint, Net.IPEndPoint).Port.ToString()
        server.Stop()
        WIC.ServiceAgents.ServiceInstance.VendorServices().Url = mServices.Url & "Wic.Services/VendorServices.asmx"
        Assert.False(WIC.ServiceAgents.Instance.VendorServicesAgent().IsEmailServerAvailable("127.0.0.1", port))
    End Sub

    ''' <summary>
    ''' The vendor folder's address manager, Lookup (061 frmAddressLookup): the addresses kept whose line holds what was
    ''' typed, with their id, which the address edited takes to share the address picked.
    ''' </summary>
    <Fact>
    Public Sub TheAddressLookupListsTheAddressesKeptThatMatch()
        WIC.ServiceAgents.ServiceInstance.SystemServices().Url = mServices.Url & "Wic.Services/SystemService.asmx"
        Dim found = CType(WIC.Common.Utilities.FromXMLToObject(WIC.ServiceAgents.ServiceInstance.SystemServices().LookupAddress("Main", "", "", "", ""), GetType(DataSet)), DataSet)
        Assert.Equal({"1:20 Main Street:99002", "2:45 Main Street:99002"}, found.Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) r("AddressID") & ":" & r("Address1") & ":" & CStr(r("ZIPCode")).Substring(0, 5)))
    End Sub

    ''' <summary>
    ''' VF1: the shipped vendor addresses hold their ZIP as the address manager writes it, nine digits, which
    ''' its ZIP box (061 ZipControl) takes unchanged at OK (a five-digit 99002 was refused: 'The ZIP must have 5 or 9 digits').
    ''' </summary>
    <Fact>
    Public Sub TheShippedVendorAddressesZipPassesTheAddressBox()
        WIC.ServiceAgents.ServiceInstance.SystemServices().Url = mServices.Url & "Wic.Services/SystemService.asmx"
        Dim found = CType(WIC.Common.Utilities.FromXMLToObject(WIC.ServiceAgents.ServiceInstance.SystemServices().LookupAddress("Main", "", "", "", ""), GetType(DataSet)), DataSet)
        Using zip As New WIC.Windows.Common.ZipControl()
            zip.Text = CStr(found.Tables(0).Rows(0)("ZIPCode"))
            Assert.True(zip.IsValid())
        End Using
    End Sub

    ''' <summary>
    ''' VF1: the owner's phone (064 frmOwnerInfo: mask 999-999-9999, DataMode Raw, bound by Text) gives its digits
    ''' to the contact row (it gave "555-555-0219", cut to "555-555-02" by the ten-character column).
    ''' </summary>
    <Fact>
    Public Sub AnOwnersPhoneBoundByTextGivesItsDigits()
        Using phone As New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
            phone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
            phone.InputMask = "999-999-9999"
            phone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
            phone.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
            phone.Text = "5555550219"
            Assert.Equal("5555550219", phone.Text)
        End Using
    End Sub

    ''' <summary>
    ''' VF1: a vendor's mailing address (061 ctlAddressManager), Same as Physical ticked, shows the physical address
    ''' (it showed nothing); unticked, it is saved as an address of its own (it was saved over the physical address).
    ''' </summary>
    <Fact>
    Public Sub AMailingAddressUntickedFromPhysicalIsSavedApart()
        WIC.ServiceAgents.ServiceInstance.SystemServices().Url = mServices.Url & "Wic.Services/SystemService.asmx"
        Dim ds As New WIC.Utilities.dsAddressesAndContacts
        Dim phys = ds.Addresses.NewAddressesRow()
        phys.AddressID = 3 : phys.AddressCrossRefID = 3 : phys.TableName = "VENDOR" : phys.TableKey = "103" : phys.AddressType = "Phys"
        phys.Address1 = "3 State Street" : phys.City = "Capital City" : phys.StateCd = "ZZ" : phys.ZIPCode = "990010000"
        ds.Addresses.AddAddressesRow(phys)
        ds.AcceptChanges()
        Dim mail = ds.Addresses.NewAddressesRow()
        mail.TableName = "VENDOR" : mail.TableKey = "103" : mail.AddressType = "Mail"
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), manager As New WIC.Windows.Common.ctlAddressManager()
            form.Controls.Add(manager)
            manager.PhysAddress = phys
            manager.DisplayType = WIC.Windows.Common.ctlAddressManager.DisplayTypes.VendorMailingAddress
            manager.Address = mail
            Dim same = CType(manager.Controls.Find("chkSameAsPhysical", True).Single(), System.Windows.Forms.CheckBox)
            same.Checked = True
            Assert.Equal("3 State Street", manager.Controls.Find("txtAddress1", True).Single().Text)
            same.Checked = False
            manager.Controls.Find("umeZip", True).Single().Text = "990010000"
            manager.Verify()
            Assert.NotEqual("3", CStr(manager.Address.AddressID))
        End Using
    End Sub

    ''' <summary>
    ''' VF1: an owner whose store counts are blank (the shipped 103 Paul Pharma), the WIC stores box passed through and OK
    ''' (064 frmOwnerInfo), is saved with no stores (it stopped on 'Conversion from string "" to type 'Decimal'').
    ''' </summary>
    <Fact>
    Public Sub AnOwnersBlankStoreCountsPassedThroughAreSavedAsNone()
        WIC.ServiceAgents.ServiceInstance.SystemServices().Url = mServices.Url & "Wic.Services/SystemService.asmx"
        Dim ds As New WIC.Utilities.dsAddressesAndContacts
        Dim owner = ds.Contacts.NewContactsRow()
        owner.ContactCrossRefID = 3 : owner.ContactID = "3" : owner.TableName = "VENDOR" : owner.TableKey = "103" : owner.ContactType = "Owner"
        owner.FirstName = "Paul" : owner.LastName = "Pharma" : owner.Telephone = "5555550213" : owner.EmailAddress1 = "paul@example.org"
        owner("WICStores") = DBNull.Value : owner("NonWICStores") = DBNull.Value
        ds.Contacts.AddContactsRow(owner)
        Dim home = ds.Addresses.NewAddressesRow()
        home.AddressID = 3 : home.AddressCrossRefID = 7 : home.TableName = "ContactXR" : home.TableKey = "3" : home.AddressType = "Phys"
        home.Address1 = "3 State Street" : home.City = "Capital City" : home.StateCd = "ZZ" : home.ZIPCode = "990010000"
        ds.Addresses.AddAddressesRow(home)
        ds.AcceptChanges()
        Dim shown As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToList()
                                        shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                                        box.DialogResult = System.Windows.Forms.DialogResult.OK
                                    Next
                                End Sub
        answer.Start()
        Dim staff = WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        WIC.Shared.Security.ApplicationManager.CurrentStaffMember = CType(Activator.CreateInstance(GetType(InfantEditJobTests).GetNestedType("AllowedStaffMember", Reflection.BindingFlags.NonPublic), True), WIC.Security.IStaffMember)
        Using form As New WIC.Windows.Vendor.frmOwnerInfo With {.ProgramMode = WIC.Windows.Common.FormModeTypeEnum.Edit, .ContactCrossRefID = 3, .AddressesAndContacts = ds, .VendorID = "103", .VendorName = "Capital Pharmacy"}
            form.Show()
            Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim stores = form.Controls.Find("umeNumberOfWICStoresOwned", True).Single()
            stores.GetType().GetMethod("OnValidating", flags).Invoke(stores, New Object() {New System.ComponentModel.CancelEventArgs()})
            form.GetType().GetMethod("btnOK_Click", flags).Invoke(form, New Object() {Nothing, EventArgs.Empty})
        End Using
        answer.Stop()
        WIC.Shared.Security.ApplicationManager.CurrentStaffMember = staff

        Assert.Empty(shown)
        Dim saved = mServices.NewCentralHelper().ExecuteDataSet("SELECT WICStores, NonWICStores FROM Contact WHERE ContactID = 3").Tables(0).Rows(0)
        Assert.Equal("0 0", saved(0).ToString() & " " & saved(1).ToString())
    End Sub

End Class
