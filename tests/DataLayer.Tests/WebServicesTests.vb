Imports System.Net
Imports System.Web.Services.Protocols
Imports WIC.ServiceAgents

''' <summary>The programs' SOAP clients (057 ServiceInstance) against the central web services stand-in.</summary>
Public Class WebServicesTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub APeerGroupOfTheCentralDatabaseComesThroughTheVendorService()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO PEERGROUP (PEERGROUP, DESCRIPTION, PERCENTOVER, BILLINGPERCENT, ISOVER50) VALUES (7, 'Rural supermarkets', '10', 0, 'N')")

        Dim peerGroups As New WIC.Vendor.PeerGroups()
        Call New Translator().fromXML(ServiceInstance.VendorServices().GetPeerGroups(), CType(peerGroups, BusinessObjectCollection))

        Assert.Equal("Rural supermarkets", peerGroups.Cast(Of WIC.Vendor.PeerGroup)().Single(Function(p) p.PeerGroupCode = 7).Description)
    End Sub

    <Fact>
    Public Sub AFailingOperationReachesTheCallerAsASoapExceptionWithItsMessage()
        Dim fault = Assert.Throws(Of SoapException)(Sub() ServiceInstance.SecurityServices().GetUser("nobody"))

        Assert.Contains("The User ID or Password is invalid.", fault.Message)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        mServices.WorkOnlineAs("clinic1", "Clinic123?")

        Dim refused = Assert.Throws(Of WebException)(Sub() ServiceInstance.SecurityServices().GetUser("clinic1"))

        Assert.Equal(HttpStatusCode.Unauthorized, CType(refused.Response, HttpWebResponse).StatusCode)
    End Sub

    ''' <summary>Online, the session manager counts a wrong password (the services' 401) toward the lockout.</summary>
    <Fact>
    Public Sub AWrongPasswordOnlineIsALoginsInvalidPassword()
        Assert.Equal(WIC.Shared.Security.LoginResultType.InvalidPassword, WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123?").ResultType)
    End Sub

    ''' <summary>Y2: a medical clinic added online comes back from the save with the id it was stored under.</summary>
    <Fact>
    Public Sub AMedicalClinicSavedOnlineComesBackWithItsId()
        Dim clinic As New WIC.Participant.MedicalClinic()
        clinic.AgencyID = "010"
        clinic.MedicalClinicName = "RIVERSIDE FAMILY HEALTH"
        clinic.IsActive = True
        Dim xml As String = Nothing
        Call New Translator().toXML(clinic, xml)

        Dim saved As New WIC.Participant.MedicalClinic()
        Call New Translator().fromXML(ServiceInstance.ParticipantServices().SaveMedicalClinic(xml), CType(saved, Object))

        Assert.True(saved.MedicalClinicId > 0)
        Assert.Equal("RIVERSIDE FAMILY HEALTH", saved.MedicalClinicName)
    End Sub

    <Fact>
    Public Sub APostpartumComesOnlineFromThePostpartumOperation()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, ACTDELIVDATE, CREATEDTTM) VALUES (6801, '20006801', '2026-03-04', '2026-03-05')")

        Dim postpartum = Instance.ParticipantServicesAgent().GetPostpartumByStatewicid("20006801")

        Assert.Equal(#3/4/2026#, postpartum.ActualDeliveryDate)
    End Sub

    ''' <summary>Y1 Clinic Information (007 frmClinics): the second clinic picked, Edit, area code 217 (and its issuance
    ''' frequency), OK; the list still shows each clinic once, so Edit on the first row opens the first clinic.</summary>
    <Fact>
    Public Sub AClinicEditedInY1IsListedOnceBesideTheOthers()
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each dialog In System.Windows.Forms.Application.OpenForms.OfType(Of WicSystemAdmin.frmClinic)().ToList()
                                        answer.Stop()
                                        CType(dialog.Controls.Find("cboIssuanceFrequency", True).Single(), System.Windows.Forms.ComboBox).SelectedIndex = 1
                                        dialog.Controls.Find("umeAreaCode", True).Single().Text = "217"
                                        CType(dialog.Controls.Find("btnOK", True).Single(), System.Windows.Forms.Button).PerformClick()
                                    Next
                                End Sub
        answer.Start()
        Using form As New WicSystemAdmin.frmClinics With {.AgencyId = "010"}
            form.Show()
            Dim grid = CType(form.Controls.Find("dgServiceSites", True).Single(), System.Windows.Forms.DataGrid)
            grid.CurrentCell = New System.Windows.Forms.DataGridCell(1, 0)
            form.GetType().GetMethod("dgServiceSites_MouseUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {grid, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, 0, 0, 0)})
            CType(form.Controls.Find("btnEdit", True).Single(), System.Windows.Forms.Button).PerformClick()

            Assert.Equal({"011 Central Clinic ", "012 North Clinic 217"}, CType(grid.DataSource, IList).Cast(Of WIC.Utilities.ServiceSite)().Select(Function(s) s.ServiceSiteId & " " & s.Name & " " & s.Areacode))
        End Using
        answer.Dispose()
    End Sub

    <Fact>
    Public Sub SelectClinicFindsAClinicOnlineUnlessTheCentralDatabaseFlagsItOffline()
        ' What Select Clinic (X3) asks: North Clinic has no offline flag, here or at the central server.
        Assert.Equal(WIC.Common.ClinicStatusWithLocks.Online, Instance.SystemServicesAgent.GetClinicStatus("010", "012"))
        Assert.False(Instance.SystemServicesAgent.IsClinicOnline("010", "011"))
    End Sub

    ''' <summary>A sign-on locked out online (031 Startup) saves the profile and reads the answer back as the
    ''' profile (an empty answer gave "Root element is missing." in place of the lockout message).</summary>
    <Fact>
    Public Sub AProfileSavedLockedOutOnlineComesBackLocked()
        Dim profile As New WIC.Security.UserProfile()
        Call New Translator().fromXML(ServiceInstance.SecurityServices().GetUserProfile("aide01"), CType(profile, BusinessObject))
        profile.IsLockedOut = True
        profile.SetLockedOutDtTm = True
        Dim sent As String = Nothing
        Call New Translator().toXML(profile, sent)

        Dim saved As New WIC.Security.UserProfile()
        Call New Translator().fromXML(CStr(ServiceInstance.SecurityServices().SaveUserProfile(sent)), CType(saved, BusinessObject))

        Assert.True(saved.IsLockedOut)
    End Sub

    ''' <summary>Y4 EBT management's QUALATIA Return File Service log (007 frmEBTManagementUtil) lists a row of
    ''' that process from SCHEDULEDJOBLOG, as the end-of-day log, and its Purge takes it away.</summary>
    <Fact>
    Public Sub AReturnFileServiceLogRowIsListedThenPurged()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO SCHEDULEDJOBLOG (LOGID, PROCESSID, LOGDTTM, LOGTEXT) VALUES (9114, 'QUALATIAReturnFileService', '" & Today.ToString("yyyy-MM-dd") & " 08:15', 'Return file read')")
        Dim service = ServiceInstance.BatchProcessService()
        Dim listed = Function()
                         Dim data As New WIC.Utilities.dsEBTManageUtil()
                         data.ReadXml(New IO.StringReader(service.GetQUALATIAReturnFileServiceData(Now, Now)))
                         Return data.EBTEODLogData.Select(Function(r) r.Item("LogText").ToString()).ToArray()
                     End Function

        Assert.Equal({"Return file read"}, listed())
        service.PurgeEBTReturnFileServiceLog(Now, Now)
        Assert.Empty(listed())
    End Sub

    ''' <summary>Y4 as above: a row logged in the last minute of the end day (23:59:30) goes with the Purge too.</summary>
    <Fact>
    Public Sub AReturnFileServiceLogRowOfTheEndDaysLastMinuteIsPurged()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO SCHEDULEDJOBLOG (LOGID, PROCESSID, LOGDTTM, LOGTEXT) VALUES (9115, 'QUALATIAReturnFileService', '" & Today.ToString("yyyy-MM-dd") & " 23:59:30', 'Return file read late')")
        Dim service = ServiceInstance.BatchProcessService()
        Dim listed = Function()
                         Dim data As New WIC.Utilities.dsEBTManageUtil()
                         data.ReadXml(New IO.StringReader(service.GetQUALATIAReturnFileServiceData(Now, Now)))
                         Return data.EBTEODLogData.Select(Function(r) r.Item("LogText").ToString()).ToArray()
                     End Function

        Assert.Contains("Return file read late", listed())
        service.PurgeEBTReturnFileServiceLog(Now, Now)
        Assert.DoesNotContain("Return file read late", listed())
    End Sub

End Class
