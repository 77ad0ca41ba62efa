' Maps the COMPLIANCEBUY table, which holds participant details for a compliance buy. These
' include name and birth date, the authorized representative's name, WIC status, agency and
' service site, a first and last date to use, and investigator and food package references.
' GetMappings builds a new collection on each call, with ComplianceBuyId as the only True-flagged
' field and no value generator, so nothing in this mapping produces that id. Most property and
' column names match, but a few differ, and callers must use the property side.
Namespace Mapping
    Public Class ComplianceBuyMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "COMPLIANCEBUY"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ComplianceBuyId", "COMPLIANCEBUYID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 6))
                ' ProgramCode, and WicStatusCode stored in WICSTATUS, are single characters. The
                ' code values themselves are not defined here.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramCode", "PROGRAMCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))


                ' StateWicId and HouseHoldID are both eight characters, the same lengths
                ' ComplianceBuyParticipantMapping uses for them.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 8))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 25))
                ' FirstDateToUse and LastDateToUse are independent DbDate columns, and this
                ' mapping enforces no ordering between them.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstDateToUse", "FIRSTDATETOUSE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastDateToUse", "LASTDATETOUSE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate))
                ' Name lengths follow the participant fields: 25 for the last name, 20 for the
                ' first name and 1 for the middle initial.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AuthRepLastName", "AUTHREPLASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AuthrepFirstName", "AUTHREPFIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AuthRepMiddleInitial", "AUTHREPMIDDLEINITIAL", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                ' AgencyId and ServiceSiteId are both three-character codes.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 3))


                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ActionDate", "ACTIONDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate))


                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.DoNotCompare))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Modify))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseHoldID", "HOUSEHOLDID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 8))
                ' InvestigatorID and FoodPackageID map to the columns ComplianceBuyInvestigatorID
                ' and ComplianceBuyPackageID, so lookups must use the property names. Both are
                ' integers tagged Primary.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InvestigatorID", "ComplianceBuyInvestigatorID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodPackageID", "ComplianceBuyPackageID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Primary))
                ' IssuanceFrequency is a one-character code and the last field in the collection.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IssuanceFrequency", "IssuanceFrequency", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbChar, 1))
            End With
            Return mappings
        End Function
    End Class
End Namespace
