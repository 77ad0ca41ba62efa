''' <summary>
''' P8 Outreach Listing Report: the outreach agencies the report lists (055 ParticipantManager.GetOutReachAgencies,
''' V_OUTREACHAGENCY) are the agencies kept in OUTREACHAGENCY, with their agency's and county's names.
''' </summary>
Public Class OutreachListingJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheOutreachListingListsTheOutreachAgenciesKept()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO OUTREACHAGENCY (OUTREACHAGENCYID, AGENCYID, ORGANIZATIONNAME, CONTACTNAME, ADDRESS, CITY, STATECD, ZIPCODE, TELEPHONE, COUNTYCD) VALUES (5591, '010', 'Food Bank North', 'Pat Lee', '1 Main St', 'Capital', 'ST', '12345', '5551234567', '001')")
        Dim agencies = New WIC.Participant.ParticipantManager().GetOutReachAgencies("", "123").Cast(Of WIC.Utilities.OutreachAgencyListItem)().ToList()
        Dim bank = agencies.Single(Function(a) a.OrganizationName = "Food Bank North")
        Assert.Equal("1 Main St", bank.Address1)
        Assert.Equal("Central Agency", bank.AgencyName)
    End Sub

    ''' <summary>The outreach listing window (016 frmPrintAgencyListing) for all counties and a ZIP typed: the agency
    ''' with that ZIP is found and goes to the print dialog (OK there; the only error left may be that the test
    ''' machine has no printer), not "No data was found".</summary>
    <Fact>
    Public Sub TheOutreachListingFindsTheAgencyOfTheZipTyped()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO OUTREACHAGENCY (OUTREACHAGENCYID, AGENCYID, ORGANIZATIONNAME, CONTACTNAME, ADDRESS, CITY, STATECD, ZIPCODE, TELEPHONE, COUNTYCD, UPDATERECORD, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) VALUES (5592, '010', 'Harbor Pantry', 'Pat Lee', '2 Main St', 'Capital', 'ZZ', '99002', '5551234567', '001', 'N', 'setup', '2026-01-05', 'setup', '2026-01-05')")
        ' Every agency the window keeps has its audit dates (the list above inserts one without them).
        mServer.NewHelper().ExecuteNonQuery("UPDATE OUTREACHAGENCY SET CREATEDTTM = '2026-01-05', MODIFYDTTM = '2026-01-05' WHERE MODIFYDTTM IS NULL")
        Dim messages As New List(Of String)
        Using window = CType(Activator.CreateInstance(Type.GetType("WIC.AgencyOutreach.frmPrintAgencyListing, WIC.Windows.AgencyOutreach", True)), System.Windows.Forms.Form), user As New System.Windows.Forms.Timer With {.Interval = 200}
            window.Show()
            window.Controls.Find("umeZip", True).Single().Text = "99002"
            AddHandler user.Tick, Sub()
                                      For Each open In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                          If open Is window Then Continue For
                                          If open.GetType().Name.Contains("MessageBox") Then
                                              messages.Add(CStr(open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open)))
                                              open.Close()
                                          Else
                                              open.DialogResult = System.Windows.Forms.DialogResult.OK
                                          End If
                                      Next
                                  End Sub
            user.Start()
            CType(window.Controls.Find("btnOK", True).Single(), System.Windows.Forms.Button).PerformClick()
            user.Stop()
        End Using
        Assert.All(messages, Sub(m) Assert.StartsWith("Settings to access printer", m))
    End Sub

End Class
