' Opens a read-only Demographics page for a seeded infant whose household is not homeless and
' checks that the homeless date-verified calendar stays empty. The constructor logs in and sets
' the current staff member at agency 010, clinic 011. The test then inserts household, member and
' other-info rows and hosts the page on a form. It disables the page's controls before showing it,
' assigns the participant a second time, and reads the calendar's value.
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' The Demographics page (062 ctlDemographics) of a folder opened read-only.
''' </summary>
Public Class ReadOnlyDemographicsJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
        ' Logs in and builds the current staff member with an empty Roles set at agency 010,
        ' clinic 011, the same agency and site as the member row inserted below.
        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim clinic As New WIC.Security.Location
        clinic.AgencyId = "010"
        clinic.ClinicId = "011"
        ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, New WIC.Security.Roles, clinic)
    End Sub

    ''' <summary>F1: an infant of a household that is not homeless, her folder read-only (an incomplete certification:
    ''' frmParticipantFolder disables the page before it loads), shows no Homeless Date Verified (it showed 03/18/2013).</summary>
    <Fact>
    Public Sub AReadOnlyPageOfAHouseholdNotHomelessShowsNoDateVerified()
        Dim helper = mServer.NewHelper()
        ' HOMELESS is 'N', which the first assertion reads back as IsHomeless being False.
        helper.ExecuteNonQuery("INSERT INTO HOUSEHOLD (HOUSEHOLDID, ADDRESS, STATECD, ZIPCODE, COUNTYCD, LOCALMUNICIPALITYID, LEGALMUNICIPALITYID, HOWHEARDABOUTWIC, MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, TELEPHONE1, HOUSEHOLDSIZE, LANGUAGE1, LANGUAGEPREFERENCE, HOMELESS, MIGRANT, TANF, FOODSTAMPS, FDPIR, INTERPRETERNEEDED, HOUSEHOLDSMOKING, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('10000611', '7 Elm Street', 'ZZ', '99001', '001', '0001', '0001', '1', '7 Elm Street', 'Capital City', 'ZZ', '99001', '5555550161', 2, 'E', 'E', 'N', 'N', 'N', 'N', 'N', 'N', 'N', 'setup', '2026-01-05', 'N')")
        ' The member's certification and pending certification ids are 0, and its agency and site
        ' match the staff member's location.
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, USERID, HOUSEHOLDID, AGENCYID, SERVICESITEID, APPLICATIONDATE, LASTNAME, FIRSTNAME, MIDDLEINITIAL, DATEOFBIRTH, GENDER, RACEETHNICITY, WICSTATUS, TERMINATED, HIGHRISK, MEDICAID, ISSUANCEFREQUENCY, SSN, EXTERNALID, MEDICALHOMEID, FOLLOWUPTOPIC, CERTIFICATIONID, PENDINGCERTIFICATIONID, FIXEDLOCATIONID, MedicalClinicID, MedicalProviderID, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('20000611', 'clinic1', '10000611', '010', '011', '2026-12-01', 'Picker', 'Paula', '', '2026-12-01', 'F', '1', 'I', 'N', 'N', 'N', '1', '', '', 0, 0, 0, 0, 0, 0, 0, 'setup', '2026-12-01', 'N')")
        ' The member's other-info row is written along with the member row.
        helper.ExecuteNonQuery("INSERT INTO MEMBEROTHINFO (STATEWICID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('20000611', 'N', 'setup', '2026-12-01')")

        ' Using disposes both the host form and the page when the test ends, even if an assertion
        ' fails.
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), page As New WIC.Windows.Participant.ctlDemographics()
            Dim participant = Instance.ParticipantServicesAgent().GetParticipant("20000611")
            page.Participant = participant
            form.Controls.Add(page)
            page.Initialize()
            ' Controls are disabled before the form is shown.
            page.EnableControls(False)
            form.Show()
            ' The loaded flag is cleared before Participant is assigned again, so this second
            ' assignment happens on a page that is already shown with its controls disabled.
            page.mLoadedDemo1 = False
            page.Participant = participant

            Assert.False(participant.Household.IsHomeless)
            ' Find searches nested controls too, and Single fails unless exactly one control has
            ' that name; an empty calendar is expected to hold DBNull.Value.
            Assert.Equal(DBNull.Value, CType(page.Controls.Find("uccDateVerify", True).Single(), Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).Value)
        End Using
    End Sub
End Class
