' Describes the report of breast pumps issued to breastfeeding counselors. The base constructor
' gets "BreastpumpIssuanceCounselors_TTX" and "BreastpumpIssueToBFCounselorsListItem".
' Twenty-three field pairs are then stored in the inherited TTXFieldMappings member. Unlike the
' participant issuance mapping, the name fields carry counselor first name, last name and middle
' initial, and no address or telephone fields are mapped. The two subclass description pairs
' rename "ProductSubClassUseDesc" and "ProductSubClassTypeDesc" to "SubClassUseDescription" and
' "SubClassTypeDescription"; all other pairs repeat one name.
Imports WIC.Reporting

Public Class BreastpumpIssuanceToBreastfeedingCounselorsReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        ' Must stay the first statement of the constructor.
        MyBase.New("BreastpumpIssuanceCounselors_TTX", "BreastpumpIssueToBFCounselorsListItem")


        Dim fieldMapping() As TTXFieldMapping

        ' Bound 22 yields 23 slots, 0 to 22. The count here and the highest index below must move
        ' together.
        ReDim fieldMapping(22)


        'SerialNumber	
        'varchar(20)	
        fieldMapping(0) = (New TTXFieldMapping("SerialNumber", "SerialNumber"))

        'ReturnedDate	
        'datetime	
        fieldMapping(1) = (New TTXFieldMapping("ReturnedDate", "ReturnedDate"))


        'ReturnedReason	
        'varchar(20)	
        fieldMapping(2) = (New TTXFieldMapping("ReturnedReason", "ReturnedReason"))

        'IssueDate	
        'datetime		
        fieldMapping(3) = (New TTXFieldMapping("IssueDate", "IssueDate"))

        'CustomerID	
        'varchar(50)	
        fieldMapping(4) = (New TTXFieldMapping("CustomerID", "CustomerID"))

        'BFCounselorFirstName	
        'varchar(50)	
        fieldMapping(5) = (New TTXFieldMapping("BFCounselorFirstName", "BFCounselorFirstName"))

        'BFCounselorLastName	
        'varchar(50)	
        fieldMapping(6) = (New TTXFieldMapping("BFCounselorLastName", "BFCounselorLastName"))

        'BFCounselorMI	
        'char(1)	
        fieldMapping(7) = (New TTXFieldMapping("BFCounselorMI", "BFCounselorMI"))


        'AgencyId	
        'int	
        fieldMapping(8) = (New TTXFieldMapping("AgencyId", "AgencyId"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(9) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'ServiceSiteId	
        'int	
        fieldMapping(10) = (New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"))

        'ServiceSiteName	
        'varchar(30)	
        fieldMapping(11) = (New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"))

        'ProductClass	
        'varchar(3)	
        fieldMapping(12) = (New TTXFieldMapping("ProductClass", "ProductClass"))

        'ProductSubClass	
        'varchar(2)	
        fieldMapping(13) = (New TTXFieldMapping("ProductSubClass", "ProductSubClass"))

        'ManufacturerName	
        'varchar(30)	
        fieldMapping(14) = (New TTXFieldMapping("ManufacturerName", "ManufacturerName"))

        'Brand	
        'varchar(50)	
        fieldMapping(15) = (New TTXFieldMapping("Brand", "Brand"))

        'BrandType	
        'varchar(18)	
        fieldMapping(16) = (New TTXFieldMapping("BrandType", "BrandType"))

        'BrandTypeId	
        'int	
        fieldMapping(17) = (New TTXFieldMapping("BrandTypeId", "BrandTypeId"))

        'ProductSubClassUse
        'varchar(2)
        fieldMapping(18) = (New TTXFieldMapping("ProductSubClassUse", "ProductSubClassUse"))

        'ProductSubClassType	
        'varchar(2)	
        fieldMapping(19) = (New TTXFieldMapping("ProductSubClassType", "ProductSubClassType"))


        'SubClassUseDescription	
        'varchar(30)	
        fieldMapping(20) = (New TTXFieldMapping("ProductSubClassUseDesc", "SubClassUseDescription"))

        'SubClassTypeDescription	
        'varchar(20)	
        fieldMapping(21) = (New TTXFieldMapping("ProductSubClassTypeDesc", "SubClassTypeDescription"))

        'Quantity	
        'int
        fieldMapping(22) = (New TTXFieldMapping("Quantity", "Quantity"))

        ' Set only after the last slot is filled.
        TTXFieldMappings = fieldMapping

    End Sub
End Class
