''' <summary>
''' Maps WicReferralListItem data onto the ReferralsFromWic_TTX table for the referrals report; the
''' base constructor takes both names, and each of the five field pairs uses one name on both sides.
''' </summary>
Public Class ReferralsFromWicReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("ReferralsFromWic_TTX", "WicReferralListItem")
        MyBase.TTXFieldMappings = New WIC.Reporting.TTXFieldMapping() _
            { _
                New WIC.Reporting.TTXFieldMapping("ClinicName", "ClinicName"), _
                New WIC.Reporting.TTXFieldMapping("ReferredAgency", "ReferredAgency"), _
                New WIC.Reporting.TTXFieldMapping("ReferralDate", "ReferralDate"), _
                New WIC.Reporting.TTXFieldMapping("ReferralLevel", "ReferralLevel"), _
                New WIC.Reporting.TTXFieldMapping("Quantity", "Quantity") _
            }
    End Sub
End Class
