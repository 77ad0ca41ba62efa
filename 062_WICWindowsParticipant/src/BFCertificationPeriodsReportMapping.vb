' Describes the breastfeeding certification periods report. The base constructor gets
' "BFCertificationPeriods_TTX" and "BFCertificationPeriodsListItems", and seven field pairs are
' then stored in the inherited TTXFieldMappings member.
Imports WIC.Reporting

Public Class BFCertificationPeriodsReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        MyBase.New("BFCertificationPeriods_TTX", "BFCertificationPeriodsListItems")

        Dim fieldMapping() As TTXFieldMapping

        ' Upper bound 6 gives seven slots, indices 0 to 6, one for each pair assigned below.
        ReDim fieldMapping(6)


        'AgencyID	
        'int	
        fieldMapping(0) = (New TTXFieldMapping("AgencyID", "AgencyId"))

        'ServiceSiteID	
        'int	
        fieldMapping(1) = (New TTXFieldMapping("ServiceSiteID", "ServiceSiteId"))

        'CountBF1stSixMonthsOnWIC
        'int
        fieldMapping(2) = (New TTXFieldMapping("CountBF1stSixMonthsOnWIC", "CountBF1stSixMonthsOnWIC"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(3) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'CountBF1stSixMonthsNotOnWIC
        'int	
        fieldMapping(4) = (New TTXFieldMapping("CountBF1stSixMonthsNotOnWIC", "CountBF1stSixMonthsNotOnWIC"))

        'CountBF2ndSixMonthsOnWIC
        'int	
        fieldMapping(5) = (New TTXFieldMapping("CountBF2ndSixMonthsOnWIC", "CountBF2ndSixMonthsOnWIC"))

        'CountBF2ndSixMonthsNotOnWIC
        'int	
        fieldMapping(6) = (New TTXFieldMapping("CountBF2ndSixMonthsNotOnWIC", "CountBF2ndSixMonthsNotOnWIC"))

        ' Set last, once every slot holds a pair. The "AgencyID" and "ServiceSiteID" pairs differ
        ' from their second names only in letter case, so keep both spellings as written.
        TTXFieldMappings = fieldMapping


    End Sub


End Class
