' Maps the ORGANIZATION table, including its address, contact, status and audit columns. A
' ValueGenerator is attached to the key so that a new OrganizationId is obtained through the
' GetNextValue procedure call. Each GetMappings call builds a new generator and a new
' FieldMappings. The current thread's principal name is read at that moment and used as the
' generator's ModifyUserId parameter.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports System.Threading

Namespace Mapping

    Public Class OrganizationMapping
        Inherits MappingBase

        'gets the field mapping objects ....
        Public Shared Function GetMappings() As FieldMappings
            Dim oMappings As FieldMappings
            ' One generator is created per call and belongs only to the key mapping it is passed
            ' to.
            Dim oValueGenerator As ValueGenerator

            oMappings = New FieldMappings

            ' << get next value for primarykey >> 
            oValueGenerator = New ValueGenerator
            ' BySPCall, together with the Function GetNextValue and Mode.OnCreate, ties this
            ' generator to record creation. ORGANIZATION is passed as its KeyCode parameter.
            oValueGenerator.By = ValueGenerator.Method.BySPCall
            oValueGenerator.Function = "GetNextValue"
            oValueGenerator.Parameters.Add("KeyCode", "ORGANIZATION")
            ' Identity.Name is read when GetMappings runs and stored as the parameter value. If
            ' the mappings are kept and reused later, they still pass the name of the user who
            ' built them.
            oValueGenerator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            oValueGenerator.Parameters.Add("OrganizationId", "")
            oValueGenerator.On = ValueGenerator.Mode.OnCreate
            ' OutputPropertyName names the same OrganizationId property that the key mapping below
            ' uses, so renaming one requires renaming the other.
            oValueGenerator.OutputPropertyName = "OrganizationId"

            With oMappings
                .TableName = "ORGANIZATION"

                ' The generator is passed in place of a field type argument; this is the only
                ' mapping here built that way.
                .Add(New FieldMapping("OrganizationId", "ORGANIZATIONID", True, "Int32", DataType.Decimal, 0, oValueGenerator))
                .Add(New FieldMapping("OrganizationName", "NAME", False, "String", DataType.String))
                .Add(New FieldMapping("Address1", "ADDRESS1", False, "String", DataType.String))
                .Add(New FieldMapping("Address2", "ADDRESS2", False, "String", DataType.String))
                .Add(New FieldMapping("City", "CITY", False, "String", DataType.String))
                .Add(New FieldMapping("StateCode", "STATECD", False, "String", DataType.String))
                .Add(New FieldMapping("ZipCode", "ZIPCODE", False, "String", DataType.String))
                .Add(New FieldMapping("CountyCode", "COUNTYCD", False, "String", DataType.String))
                .Add(New FieldMapping("Telephone1", "TELEPHONE1", False, "String", DataType.String))
                .Add(New FieldMapping("Telephone2", "TELEPHONE2", False, "String", DataType.String))
                .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DataType.String))
                .Add(New FieldMapping("ContactName", "CONTACTNAME", False, "String", DataType.String))
                .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.String))
                .Add(New FieldMapping("IsOutreachAgency", "ISOUTREACHAGENCY", False, "Boolean", DataType.String))
                ' SortValue is the only non-key, non-audit field in this class flagged
                ' vDBFieldTypeNonInsertNonUpdate.
                .Add(New FieldMapping("SortValue", "SORTVALUE", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeNonInsertNonUpdate))

                'audit fields
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.vDBFieldTypeCreateAuditUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeCreateAuditDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.vDBFieldTypeModifyAuditUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.vDBFieldTypeModifyAuditDateTime))
            End With

            Return oMappings
        End Function

    End Class
End Namespace
