' Describes the breast pump issuance detail report. The base constructor receives
' "BreastpumpIssue_TTX" and "BreastpumpIssueListItem", and thirty field pairs are then handed to
' the inherited TTXFieldMappings member. The pairs run through several groups: pump serial number
' and return details, the participant's address and telephone, participant identity and name,
' agency and service site, and finally product class, brand, subclass use/type and quantity. Most
' pairs use one name on both sides; the two subclass description pairs are the exceptions.
Imports WIC.Reporting

Public Class BreastPumpIssuanceDetailReportMapping
    Inherits TTXTableMapping


    ''' <summary>
    ''' The constructor takes no arguments; every instance builds an identical mapping.
    ''' </summary>
    Public Sub New()

        ' Being the first statement, the base call fixes the two names before any pair exists.
        MyBase.New("BreastpumpIssue_TTX", "BreastpumpIssueListItem")

        ' Filled slot by slot below, each index assigned exactly once.
        Dim fieldMapping() As TTXFieldMapping

        ' Bound 29 gives thirty slots, 0 to 29. When inserting a pair mid-list, the later indices
        ' must be shifted and this bound raised, or a slot is overwritten or left Nothing.
        ReDim fieldMapping(29)

        'SerialNumber	
        'varchar(20)	
        fieldMapping(0) = (New TTXFieldMapping("SerialNumber", "SerialNumber"))

        'ReturnedDate	
        'datetime	
        fieldMapping(1) = (New TTXFieldMapping("ReturnedDate", "ReturnedDate"))

        'DeliveryDate	
        'datetime	
        fieldMapping(2) = (New TTXFieldMapping("DeliveryDate", "DeliveryDate"))

        'ReturnedReason	
        'varchar(20)	
        fieldMapping(3) = (New TTXFieldMapping("ReturnedReason", "ReturnedReason"))

        'ParticipantAddress	
        'varchar(200)	
        fieldMapping(4) = (New TTXFieldMapping("ParticipantAddress", "ParticipantAddress"))

        'ParticipantCity	
        'varchar(100)	
        fieldMapping(5) = (New TTXFieldMapping("ParticipantCity", "ParticipantCity"))

        'ParticipantState	
        'varchar(2)	
        fieldMapping(6) = (New TTXFieldMapping("ParticipantState", "ParticipantState"))

        'ParticipantZip	
        'varchar(10)	
        fieldMapping(7) = (New TTXFieldMapping("ParticipantZip", "ParticipantZip"))

        'ParticipantTelephone	
        'varchar(10)	
        fieldMapping(8) = (New TTXFieldMapping("ParticipantTelephone", "ParticipantTelephone"))


        'StateWicId	
        'char(8)	
        fieldMapping(9) = (New TTXFieldMapping("StateWicId", "StateWicId"))

        'IssueDate	
        'datetime	
        fieldMapping(10) = (New TTXFieldMapping("IssueDate", "IssueDate"))

        'CustomerID	
        'varchar(50)	
        fieldMapping(11) = (New TTXFieldMapping("CustomerID", "CustomerID"))

        'FirstName	
        'varchar(50)	
        fieldMapping(12) = (New TTXFieldMapping("FirstName", "FirstName"))

        'LastName	
        'varchar(50)	
        fieldMapping(13) = (New TTXFieldMapping("LastName", "LastName"))

        'MiddleInitial	
        'char(1)
        fieldMapping(14) = (New TTXFieldMapping("MiddleInitial", "MiddleInitial"))


        'AgencyId	
        'int	
        fieldMapping(15) = (New TTXFieldMapping("AgencyId", "AgencyId"))

        'AgencyName	
        'varchar(30)	
        fieldMapping(16) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        'ServiceSiteId	
        'int	
        fieldMapping(17) = (New TTXFieldMapping("ServiceSiteId", "ServiceSiteId"))

        'ServiceSiteName	
        'varchar(30)	
        fieldMapping(18) = (New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"))

        'ProductClass	
        'varchar(3)	
        fieldMapping(19) = (New TTXFieldMapping("ProductClass", "ProductClass"))

        'ProductSubClass	
        'varchar(2)	
        fieldMapping(20) = (New TTXFieldMapping("ProductSubClass", "ProductSubClass"))

        'ManufacturerName	
        'varchar(30)	
        fieldMapping(21) = (New TTXFieldMapping("ManufacturerName", "ManufacturerName"))

        'Brand	
        'varchar(50)	
        fieldMapping(22) = (New TTXFieldMapping("Brand", "Brand"))

        'BrandType	
        'varchar(18)	
        fieldMapping(23) = (New TTXFieldMapping("BrandType", "BrandType"))

        'BrandTypeId	
        'int	
        fieldMapping(24) = (New TTXFieldMapping("BrandTypeId", "BrandTypeId"))

        'ProductSubClassUse	
        'varchar(2)	
        fieldMapping(25) = (New TTXFieldMapping("ProductSubClassUse", "ProductSubClassUse"))

        'ProductSubClassType	
        'varchar(2)	
        fieldMapping(26) = (New TTXFieldMapping("ProductSubClassType", "ProductSubClassType"))


        'SubClassUseDescription	
        'varchar(30)	
        fieldMapping(27) = (New TTXFieldMapping("ProductSubClassUseDesc", "SubClassUseDescription"))

        'SubClassTypeDescription	
        'varchar(20)	
        fieldMapping(28) = (New TTXFieldMapping("ProductSubClassTypeDesc", "SubClassTypeDescription"))

        'Quantity	
        'int
        fieldMapping(29) = (New TTXFieldMapping("Quantity", "Quantity"))

        ' Assigned once every slot is filled. "ProductSubClassUseDesc" and
        ' "ProductSubClassTypeDesc" are paired here with "SubClassUseDescription" and
        ' "SubClassTypeDescription"; the sibling breast pump report mappings follow the same
        ' renaming except the returned-to-manufacturer one.
        TTXFieldMappings = fieldMapping

    End Sub


End Class
