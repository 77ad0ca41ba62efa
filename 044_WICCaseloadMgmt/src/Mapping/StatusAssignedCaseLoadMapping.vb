' Maps the StatusAssignedCaseLoad entity onto the STATUSASSIGNEDCASELOAD table. GetMappings builds
' a new FieldMappings object on every call, sets its table name and adds one FieldMapping per
' property. Each FieldMapping pairs a property name with a column name, a type name, a DataType
' and a length. Nothing is kept between calls.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ' Summary description for StatusAssignedCaseLoadMapping
    Public Class StatusAssignedCaseLoadMapping
        Inherits MappingBase
        ''' <summary>
        ''' Returns the mappings for StatusAssignedCaseLoad entity
        ''' </summary>
        ''' <returns>The <see cref="FieldMappings">field mappings</see> for StatusAssignedCaseLoad entity.</returns>
        Public Shared Function GetMappings() As FieldMappings
            Dim fieldMappings As New FieldMappings()

            With fieldMappings
                .TableName = "STATUSASSIGNEDCASELOAD"
                ' AgencyId and WicStatus are the only mappings in this table whose third argument
                ' is True; their lengths are 3 and 1.
                .Add(New FieldMapping("AgencyId", "AGENCYID", True, "String", DataType.String, 3))
                .Add(New FieldMapping("WicStatus", "WICSTATUS", True, "String", DataType.String, 1))
                .Add(New FieldMapping("IsInfantFullyBreastFeeding", "INFANTBREASTFED", False, "Boolean", DataType.Boolean, 1))
                ' The length argument is 0 for the Int and Date columns and a character width for
                ' the String columns.
                .Add(New FieldMapping("AssignedCaseLoad", "ASSIGNEDCASELOAD", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                ' The last four mappings are the only ones tagged Create, CreateDate, Modify and
                ' ModifyDate instead of Normal.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Modify))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return fieldMappings
        End Function
    End Class
End Namespace
