' Describes the breastfeeding supply issuance report. The base constructor gets
' "BFSupplyIssue_TTX" and "BFSupplyIssueListItem". Seventeen field pairs are then built and handed
' to the inherited TTXFieldMappings member. They cover agency and service site, the participant's
' identity and name, and product class, manufacturer, brand and quantity. Every pair in this file
' uses the same name on both sides.
Imports WIC.Reporting

Public Class BFSupplyIssueListItemReportMapping
    Inherits TTXTableMapping


    ''' <summary>
    ''' All of the mapping work happens here, once per instance. Nothing else in the class changes
    ''' the pairs afterwards.
    ''' </summary>
    Public Sub New()

        ' MyBase.New must be the first statement, so the two base names are set before the field
        ' array is built.
        MyBase.New("BFSupplyIssue_TTX", "BFSupplyIssueListItem")

        Dim fieldMapping() As TTXFieldMapping

        ' Upper bound 16 yields 17 slots (0 to 16). Adding a pair means raising this number, or
        ' the extra index assignment throws an IndexOutOfRangeException.
        ReDim fieldMapping(16)


        'AgencyId	
        'int	
        fieldMapping(0) = (New TTXFieldMapping("AgencyId", "AgencyId"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(1) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'StateWicId	
        'char(8)	
        fieldMapping(2) = (New TTXFieldMapping("StateWicId", "StateWicId"))

        'ServiceSiteId	
        'int	
        fieldMapping(3) = (New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"))

        'ServiceSiteName	
        'varchar(30)	
        fieldMapping(4) = (New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"))


        'IssueDate	
        'datetime	
        fieldMapping(5) = (New TTXFieldMapping("IssueDate", "IssueDate"))

        'CustomerID	
        'varchar(50)	
        fieldMapping(6) = (New TTXFieldMapping("CustomerID", "CustomerID"))

        'FirstName	
        'varchar(50)	
        fieldMapping(7) = (New TTXFieldMapping("FirstName", "FirstName"))

        'MiddleInitial	
        'char(1)	
        fieldMapping(8) = (New TTXFieldMapping("MiddleInitial", "MiddleInitial"))

        'LastName	
        'varchar(50)	
        fieldMapping(9) = (New TTXFieldMapping("LastName", "LastName"))


        'ProductClass	
        'varchar(3)	
        fieldMapping(10) = (New TTXFieldMapping("ProductClass", "ProductClass"))

        'ProductSubClass	
        'varchar(2)	
        fieldMapping(11) = (New TTXFieldMapping("ProductSubClass", "ProductSubClass"))

        'ManufacturerName	
        'varchar(30)	
        fieldMapping(12) = (New TTXFieldMapping("ManufacturerName", "ManufacturerName"))

        'Brand	
        'varchar(50)	
        fieldMapping(13) = (New TTXFieldMapping("Brand", "Brand"))

        'BrandType	
        'varchar(18)	
        fieldMapping(14) = (New TTXFieldMapping("BrandType", "BrandType"))

        'BrandTypeId	
        'int	
        fieldMapping(15) = (New TTXFieldMapping("BrandTypeId", "BrandTypeId"))

        'Quantity	
        'int	  
        fieldMapping(16) = (New TTXFieldMapping("Quantity", "Quantity"))

        ' Published after all 17 slots are assigned.
        TTXFieldMappings = fieldMapping


    End Sub


End Class
