' Describes, for the data-access layer, how four item types line up with database tables or a
' view. Each class has one shared GetMappings function that builds a new FieldMappings collection,
' sets its TableName and adds one FieldMapping per property. Each FieldMapping gets the property
' name, the column name, a Boolean flag, the property's type name as a string, the column's
' DataType, a length, and sometimes a FieldTypeEnum tag. Nothing is cached or shared between calls
' or between classes, so callers can use the functions in any order.
Namespace Mapping
''' <summary>
''' Mappings between the ClinicEligiblesItem object and the CLINICELIGIBLES table.
''' </summary>
Public Class ClinicEligiblesItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Returns the field mappings for ClinicEligiblesItem
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' A new collection is built on every call, so a caller that changes its copy never affects
        ' the mappings another caller receives.
        Dim FieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With FieldMappings
            ' Set the table name.
            .TableName = "CLINICELIGIBLES"

            ' Add the mappings.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FiscalYearId", "FISCALYEARID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 4))
            ' Only FiscalYearId, AgencyId and ServiceSiteId pass True as the third argument in
            ' this class; every count, priority and audit mapping passes False.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            ' Property and column names differ here: PregnantWomanCount reads PREGNANTWOMEN, so a
            ' search by one name will not find the other. Int and TimeStamp columns pass 0 as the
            ' length; only VarChar and Char columns carry a width, such as 4 for FISCALYEARID or
            ' 20 for the user-id columns.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PregnantWomanCount", "PREGNANTWOMEN", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PostPartumWomanCount", "POSTPARTUMWOMEN", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InfantCount", "INFANTS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ChildrenCount", "CHILDREN", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            ' The priority and count columns in this class pass no FieldTypeEnum argument, unlike
            ' ASSIGNEDCASELOAD and the view's counts, which are tagged Number.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Priority1", "PRIORITY1", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Priority2", "PRIORITY2", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Priority3", "PRIORITY3", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            ' The audit mappings take a seventh argument, a FieldTypeEnum value of CreateUser,
            ' CreateDate, ModifyUser or ModifyDate, that sets them apart from plain data columns.
            ' The same four audit columns appear in all three table classes.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            ' The property type "Date" is paired with a TimeStamp column, the same pairing used
            ' for every date in the file.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return FieldMappings
    End Function


End Class


''' <summary>
''' Mappings between the ClinicStatusAssignedCaseLoad and the STATUSASSIGNEDCASELOADSS table.
''' </summary>
Public Class ClinicStatusAssignedCaseLoadMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase


    ''' <summary>
    ''' Rows of STATUSASSIGNEDCASELOADSS are flagged True on agency, service site and WIC status,
    ''' the only three True mappings in this class.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim FieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With FieldMappings

            .TableName = "STATUSASSIGNEDCASELOADSS"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AGENCYID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            ' WICSTATUS is the only Char column in the file; every other text column uses VarChar.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WICSTATUS", True, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 1))
            ' A "Boolean" property is paired with a one-character VarChar column, so the stored
            ' value is text while the item exposes a Boolean.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsInfantFullyBreastFeeding", "INFANTBREASTFED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
            ' ASSIGNEDCASELOAD is the only column in this class tagged FieldTypeEnum.Number.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AssignedCaseLoad", "ASSIGNEDCASELOAD", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Number))
            ' The audit properties here are named CreateUser and ModifyUser, not CreateUserId and
            ' ModifyUserId as in the other table classes, though the columns CREATEUSERID and
            ' MODIFYUSERID are the same. A rename on either side has to be matched in this
            ' mapping.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUser", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return FieldMappings
    End Function
End Class


''' <summary>
''' Mappings between the Comparison Of Pre And Post Certification List object and the V_COMP_PRE_POST_NATAL_CERT view.
''' </summary>
Public Class ComparisonOfPreAndPostCertListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Returns the field mappings for ComparisonOfPreAndPostCertListItem
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' The view mapping passes False as the third argument for every column, so no column is
        ' flagged here. The column names keep the view's mixed case.
        Dim FieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With FieldMappings
            ' Set the table name.
            .TableName = "V_COMP_PRE_POST_NATAL_CERT"

            ' Add the mappings.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyName", "AgencyName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
            ' StateCode is the one property in this class whose column name differs, StateCd;
            ' every other property maps to a column of the same name.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateCode", "StateCd", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 2))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            ' All four count columns are Int, length 0, and tagged Number, and each property name
            ' equals its column name.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CountNBFOnWIC", "CountNBFOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Number))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CountNBFNotOnWIC", "CountNBFNotOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Number))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CountBFOnWIC", "CountBFOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Number))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CountBFNotOnWIC", "CountBFNotOnWIC", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Number))
            ' CertEffectiveDate is a TimeStamp without a FieldTypeEnum tag. Unlike CreateDate and
            ' ModifyDate, it is therefore not marked as an audit field.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CertEffectiveDate", "CertEffectiveDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0))
        End With

        Return FieldMappings
    End Function
End Class

''' <summary>
''' Mappings between the CountyEstimatedItem object and the COUNTYESTIMATED table.
''' </summary>
Public Class CountyEstimatedItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Returns the field mappings for CountyEstimatedItem
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' County rows are flagged True on FiscalYearId and CountyCode, two keys rather than the
        ' clinic classes' agency and service site.
        Dim FieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With FieldMappings
            ' Set the table name.
            .TableName = "COUNTYESTIMATED"

            ' Add the mappings.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FiscalYearId", "FISCALYEARID", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 4))
            ' COUNTYCD keeps the three-character VarChar width used for the agency and
            ' service-site columns elsewhere in the file.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CountyCode", "COUNTYCD", True, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))
            ' The names differ widely here: EstimatedEligiblesBalanceAmount reads
            ' BALANCEESTIMATEDELIGIBLES, so only this line links the two.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EstimatedEligiblesBalanceAmount", "BALANCEESTIMATEDELIGIBLES", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AffirmativeActionScore", "AFFIRMATIVEACTIONSCORE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int, 0))
            ' The audit block repeats ClinicEligiblesItemMapping's property names, CreateUserId
            ' and ModifyUserId, along with its widths and tags.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.TimeStamp, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        ' The caller receives the filled collection. The With block only shortens the member calls
        ' and adds no behavior.
        Return FieldMappings
    End Function


End Class


End Namespace
