' Describes the clinic activity report. The base constructor gets "ClinicActivity_ttx" and
' "ClinicActivityListItem", and thirteen pairs of upper-case first names and longer second names
' are then handed to TTXFieldMappings.
Imports WIC.Reporting

''' <summary>
''' Purpose: ClinicActivity report data bind class
''' </summary>
Public Class ClinicActivityReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        MyBase.New("ClinicActivity_ttx", "ClinicActivityListItem")

        Dim fieldMapping() As TTXFieldMapping

        ' Bound 12 means thirteen slots, 0 to 12.
        ReDim fieldMapping(12)


        fieldMapping(0) = (New TTXFieldMapping("AGENCYID", "AgencyId"))

        fieldMapping(1) = (New TTXFieldMapping("AGENCYNAME", "AgencyName"))

        fieldMapping(2) = (New TTXFieldMapping("SERVICESITEID", "ServiceSiteId"))

        fieldMapping(3) = (New TTXFieldMapping("SERVICESITENAME", "ServiceSiteName"))

        ' Abbreviated first names expand in the second name, e.g. "ACTUALPARTCNT" to
        ' "ActualParticipationCnt".
        fieldMapping(4) = (New TTXFieldMapping("ACTUALPARTCNT", "ActualParticipationCnt"))

        ' "CYM" is the same on both sides.
        fieldMapping(5) = (New TTXFieldMapping("CYM", "CYM"))

        fieldMapping(6) = (New TTXFieldMapping("EDUCNT", "EducationCnt"))

        fieldMapping(7) = (New TTXFieldMapping("FOODBENEFITCNT", "FoodBenefitCnt"))

        fieldMapping(8) = (New TTXFieldMapping("NEWCERTCNT", "NewCertCnt"))

        fieldMapping(9) = (New TTXFieldMapping("SUBCERTCNT", "SubCertCnt"))

        ' "TERMCNT" pairs with "TerminationCnt".
        fieldMapping(10) = (New TTXFieldMapping("TERMCNT", "TerminationCnt"))

        ' "TRANFERINCNT" and "TRANFEROUTCNT" pair with "TransferInCnt" and "TransferOutCnt"; the
        ' first names must stay as spelled.
        fieldMapping(11) = (New TTXFieldMapping("TRANFERINCNT", "TransferInCnt"))

        fieldMapping(12) = (New TTXFieldMapping("TRANFEROUTCNT", "TransferOutCnt"))

        TTXFieldMappings = fieldMapping


    End Sub


End Class
