Imports WIC.ServiceAgents

''' <summary>
''' Jobs of the folder at the online North Clinic that go through the central web services stand-in: the agents as the
''' windows call them (062 ctlCertificationHistory, frmCertificationDetails; 009 CheckProcess's class enrollment kept).
''' </summary>
Public Class NorthClinicCertificationHistoryJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>F1: the Certification History tab lists a member's ended certification, and Show Details gives its details.</summary>
    <Fact>
    Public Sub TheCertificationHistoryListsACertificationAndItsDetails()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTENDDATE, CERTWICSTATUS, AGENCYID, SERVICESITEID, CREATEUSERID) VALUES (53001, 'W0053001', '2026-01-05', '2026-07-31', 'P', '010', '012', 'clinic1')")

        Dim history = Instance.ParticipantServicesAgent().GetCertificationHistory("W0053001")
        Dim line As String = CStr(history.CertificationHistory.Rows(0)("CERTHISTORYLINE"))
        Assert.StartsWith("Certification 01/05/2026 - 07/31/2026", line)

        Dim detail = Instance.ParticipantServicesAgent().GetCertificationDetail(CInt(history.CertificationHistory.Rows(0)("CERTIFICATIONID")))
        Assert.Equal("01/05/2026", CStr(detail.CertificationDetail.Rows(0)("STARTDATE")))
    End Sub

    ''' <summary>F5: benefits issued at the North Clinic to a member enrolled in a class today mark the enrollment kept.</summary>
    <Fact>
    Public Sub AClassEnrollmentIsMarkedKept()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO CLASSENROLLMENT (ENROLLMENTID, STATEWICID, CLASSSCHEDULEID, HOUSEHOLDID, ENROLLMENTKEPT) VALUES (53002, 'W0053002', 1, 'H0053002', 'N')")

        Instance.CalendarServicesAgent().MarkClassEnrollmentKept(53002)

        Assert.Equal("Y", central.ExecuteScalar("SELECT ENROLLMENTKEPT FROM CLASSENROLLMENT WHERE ENROLLMENTID = 53002"))
    End Sub

End Class
