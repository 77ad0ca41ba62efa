' Describes the breast pump loaned location report. The base constructor receives
' "BreastpumpLoanedLocation_TTX" and "BreastpumpLoanedLocation"; the second name, unlike its
' siblings, has no ListItem suffix. Sixteen field pairs then go to the inherited TTXFieldMappings
' member. They cover agency, loan date and location, pump id, product and brand details, and
' service site. The two subclass description pairs rename their first names; the rest repeat the
' same name on both sides.
Imports WIC.Reporting

Public Class BreastpumpLoanedLocationReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        ' First statement of the constructor, as VB requires for MyBase.New.
        MyBase.New("BreastpumpLoanedLocation_TTX", "BreastpumpLoanedLocation")


        Dim fieldMapping() As TTXFieldMapping

        ' Bound 15 means sixteen slots, 0 to 15.
        ReDim fieldMapping(15)

        'AgencyId	
        'int	
        fieldMapping(0) = (New TTXFieldMapping("AgencyId", "AgencyId"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(1) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'LoanedDate	
        'datetime	
        fieldMapping(2) = (New TTXFieldMapping("LoanedDate", "LoanedDate"))

        'LocationName	
        'varchar(30)	
        fieldMapping(3) = (New TTXFieldMapping("LocationName", "LocationName"))

        'PumpId	
        'varchar(20)	
        fieldMapping(4) = (New TTXFieldMapping("PumpId", "PumpId"))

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


        'SubClassUseDescription	
        'varchar(30)	
        fieldMapping(12) = (New TTXFieldMapping("ProductSubClassUseDesc", "SubClassUseDescription"))

        'SubClassTypeDescription	
        'varchar(20)	
        fieldMapping(13) = (New TTXFieldMapping("ProductSubClassTypeDesc", "SubClassTypeDescription"))

        'ServiceSiteId	
        'int	
        fieldMapping(14) = (New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"))

        'ServiceSiteName	
        'varchar(30)
        fieldMapping(15) = (New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"))


        ' Assigned after all sixteen slots hold a pair.
        TTXFieldMappings = fieldMapping


    End Sub
End Class
