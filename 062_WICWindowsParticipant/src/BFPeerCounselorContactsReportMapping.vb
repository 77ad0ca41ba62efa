Imports WIC.Reporting

''' <summary>
''' Purpose : Assigning database mapping object to client object for BF Peer Counselor Contacts Report.
''' </summary>
Public Class BFPeerCounselorContactsReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        ' Table DateRangeCounselor_TTX is filled from BFContactReferralListItem fields.
        MyBase.New("DateRangeCounselor_TTX", "BFContactReferralListItem")

        Dim fieldMapping() As TTXFieldMapping

        ' An upper bound of 13 gives 14 slots, indices 0 to 13. Several report column names
        ' differ from their fields: ClinicId and ClinicName read ServiceSite fields, and
        ' Counselor columns read BFCounselor fields. Refferred reads IsReferred, and
        ' WithinSevenDays, WithinFourteenDays and WithinTwentyOneDays read ContactProtocol1 to
        ' 3.
        ReDim fieldMapping(13)

        'ServiceSiteId	
        'int	
        fieldMapping(0) = (New TTXFieldMapping("ClinicId", "ServiceSiteId"))

        'ServiceSiteName	
        'varchar(30)	
        fieldMapping(1) = (New TTXFieldMapping("ClinicName", "ServiceSiteName"))

        'AgencyId	
        'int	
        fieldMapping(2) = (New TTXFieldMapping("AgencyId", "AgencyId"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(3) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'StateWicId	
        'char(8)	
        fieldMapping(4) = (New TTXFieldMapping("StateWicId", "StateWicId"))

        'ParticipantName	
        'varchar(100)
        fieldMapping(5) = (New TTXFieldMapping("ParticipantName", "ParticipantName"))

        'ActualDeliveryDate	
        'datetime
        fieldMapping(6) = (New TTXFieldMapping("ActualDeliveryDate", "ActualDeliveryDate"))

        'BFCounselorId	
        'int	
        fieldMapping(7) = (New TTXFieldMapping("CounselorId", "BFCounselorId"))

        'BFCounselorName	
        'varchar(100)
        fieldMapping(8) = (New TTXFieldMapping("CounselorName", "BFCounselorName"))

        'BFCounselorContactDate	
        'datetime	
        fieldMapping(9) = (New TTXFieldMapping("BFCounselorContactDate", "BFCounselorContactDate"))

        'IsReferred	
        'bit	
        fieldMapping(10) = (New TTXFieldMapping("Refferred", "IsReferred"))

        'ContactProtocol1	
        'varchar(13)	
        fieldMapping(11) = (New TTXFieldMapping("WithinSevenDays", "ContactProtocol1"))

        'ContactProtocol2	
        'varchar(13)	
        fieldMapping(12) = (New TTXFieldMapping("WithinFourteenDays", "ContactProtocol2"))

        'ContactProtocol3	
        'varchar(13)	
        fieldMapping(13) = (New TTXFieldMapping("WithinTwentyOneDays", "ContactProtocol3"))

        ' Assigned after all 14 slots are set.
        TTXFieldMappings = fieldMapping

    End Sub
End Class
