' Describes the report of breast pumps returned to the manufacturer. The base constructor gets
' "ReturnedToManufacturer_TTX" and "BreastpumpReturnedToManufacturerListItem". Twenty field pairs
' are then published through the inherited TTXFieldMappings member. The pairs hold the return
' date, reason and damage description, agency, product and brand details, service site, and the
' participant's state WIC id and name. Unlike the issuance and loaned location mappings, the
' subclass description pairs keep "ProductSubClassUseDesc" and "ProductSubClassTypeDesc" unchanged
' on both sides.
Imports WIC.Reporting

Public Class BreastpumpReturnedToManufacturerReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        ' Runs first, so the base names are fixed before the array below.
        MyBase.New("ReturnedToManufacturer_TTX", "BreastpumpReturnedToManufacturerListItem")

        Dim fieldMapping() As TTXFieldMapping

        ' Upper bound 19 gives twenty slots, 0 to 19. Adding a pair requires raising it, or the
        ' new index throws an IndexOutOfRangeException.
        ReDim fieldMapping(19)

        'ReturnedDate	
        'datetime	
        fieldMapping(0) = (New TTXFieldMapping("ReturnedDate", "ReturnedDate"))

        'ReturnedReason	
        'varchar(20)	
        fieldMapping(1) = (New TTXFieldMapping("ReturnedReason", "ReturnedReason"))

        'DescriptionOfDamage	
        'varchar(50)	
        fieldMapping(2) = (New TTXFieldMapping("DescriptionOfDamage", "DescriptionOfDamage"))

        'AgencyId
        'int
        fieldMapping(3) = (New TTXFieldMapping("AgencyId", "AgencyId"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(4) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'ProductClass	
        'varchar(3)	
        fieldMapping(5) = (New TTXFieldMapping("ProductClass", "ProductClass"))

        'ProductSubClass	
        'varchar(2)	
        fieldMapping(6) = (New TTXFieldMapping("ProductSubClass", "ProductSubClass"))

        'ManufacturerName	
        'varchar(30)	
        fieldMapping(7) = (New TTXFieldMapping("ManufacturerName", "ManufacturerName"))

        'Brand	
        'varchar(50)	
        fieldMapping(8) = (New TTXFieldMapping("Brand", "Brand"))

        'BrandType	
        'varchar(18)	
        fieldMapping(9) = (New TTXFieldMapping("BrandType", "BrandType"))

        'ProductSubClassUse	
        'varchar(2)	
        fieldMapping(10) = (New TTXFieldMapping("ProductSubClassUse", "ProductSubClassUse"))

        'ProductSubClassType	
        'varchar(2)	
        fieldMapping(11) = (New TTXFieldMapping("ProductSubClassType", "ProductSubClassType"))

        'ProductSubClassUseDesc	
        'varchar(30)
        fieldMapping(12) = (New TTXFieldMapping("ProductSubClassUseDesc", "ProductSubClassUseDesc"))

        'ProductSubClassTypeDesc	
        'varchar(20)
        fieldMapping(13) = (New TTXFieldMapping("ProductSubClassTypeDesc", "ProductSubClassTypeDesc"))

        'ServiceSiteId	
        'int	
        fieldMapping(14) = (New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"))

        'ServiceSiteName	
        'varchar(30)	
        fieldMapping(15) = (New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"))

        'StateWicId	
        'char(8)
        fieldMapping(16) = (New TTXFieldMapping("StateWicId", "StateWicId"))

        'FirstName	
        'varchar(50)	
        fieldMapping(17) = (New TTXFieldMapping("FirstName", "FirstName"))

        'LastName	
        'varchar(50)	
        fieldMapping(18) = (New TTXFieldMapping("LastName", "LastName"))

        'MiddleInitial	
        'char(1)	
        fieldMapping(19) = (New TTXFieldMapping("MiddleInitial", "MiddleInitial"))

        ' Published once every slot from 0 to 19 is assigned.
        TTXFieldMappings = fieldMapping


    End Sub


End Class
