' Gives the base constructor two names, then fills thirteen name pairs into TTXFieldMappings.
' Every pair repeats one name on both sides, except slot 11.
' PeerCounselorPrenatalContactReportMapping passes the same base names and pairs.
Imports WIC.Reporting

Public Class PWPCReferralsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("PWPCReferralContacts", "PeerCounselorReferral")
        ' Bound 12 means thirteen slots, indexes 0 to 12.
        TTXFieldMappings = New TTXFieldMapping(12) {}
        TTXFieldMappings(0) = New TTXFieldMapping("AgencyID", "AgencyID")
        TTXFieldMappings(1) = New TTXFieldMapping("AgencyName", "AgencyName")
        TTXFieldMappings(2) = New TTXFieldMapping("ClinicID", "ClinicID")
        TTXFieldMappings(3) = New TTXFieldMapping("ClinicName", "ClinicName")
        TTXFieldMappings(4) = New TTXFieldMapping("StateWICID", "StateWICID")
        TTXFieldMappings(5) = New TTXFieldMapping("ParticipantName", "ParticipantName")
        TTXFieldMappings(6) = New TTXFieldMapping("Address", "Address")
        TTXFieldMappings(7) = New TTXFieldMapping("CityStZIP", "CityStZIP")
        TTXFieldMappings(8) = New TTXFieldMapping("Phone", "Phone")
        TTXFieldMappings(9) = New TTXFieldMapping("ReferralDate", "ReferralDate")
        TTXFieldMappings(10) = New TTXFieldMapping("ReferralReason", "ReferralReason")
        ' This is the only pair here whose two names differ: "ExpectedDelivDate" on the first side
        ' and "ExpectedDeliveryDate" on the second. Neither name can be derived from the other.
        TTXFieldMappings(11) = New TTXFieldMapping("ExpectedDelivDate", "ExpectedDeliveryDate")
        TTXFieldMappings(12) = New TTXFieldMapping("NextCheckSetAvail", "NextCheckSetAvail")
    End Sub

End Class
