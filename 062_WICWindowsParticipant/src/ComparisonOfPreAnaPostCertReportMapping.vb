Imports WIC.Reporting

''' <summary>
''' Purpose : Assigning database mapping object to client object for Comparison Of Pre And Post Certification Report.
''' </summary>
Public Class ComparisonOfPreAnaPostCertReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        ' Table ComparisonOfPreAndPostCert_TTX is filled from
        ' ComparisonOfPreAndPostCertListItem fields.
        MyBase.New("ComparisonOfPreAndPostCert_TTX", "ComparisonOfPreAndPostCertListItem")

        Dim fieldMapping() As TTXFieldMapping

        ' An upper bound of 6 gives seven slots, indices 0 to 6: agency, site, agency name and
        ' the four breastfeeding counts.
        ReDim fieldMapping(6)


        'AgencyID	
        'int	
        fieldMapping(0) = (New TTXFieldMapping("AgencyID", "AgencyId"))

        'ServiceSiteID	
        'int	
        fieldMapping(1) = (New TTXFieldMapping("ServiceSiteID", "ServiceSiteId"))

        'CountNBFOnWIC	
        'int	
        fieldMapping(2) = (New TTXFieldMapping("CountNBFOnWIC", "CountNBFOnWIC"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(3) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'CountNBFNotOnWIC	
        'int	
        fieldMapping(4) = (New TTXFieldMapping("CountNBFNotOnWIC", "CountNBFNotOnWIC"))

        'CountBFOnWIC	
        'int	
        fieldMapping(5) = (New TTXFieldMapping("CountBFOnWIC", "CountBFOnWIC"))

        'CountBFNotOnWIC	
        'int	
        fieldMapping(6) = (New TTXFieldMapping("CountBFNotOnWIC", "CountBFNotOnWIC"))

        ' Assigned after every slot below is set.
        TTXFieldMappings = fieldMapping


    End Sub

End Class
