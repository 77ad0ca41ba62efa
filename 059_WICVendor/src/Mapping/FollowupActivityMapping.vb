' Builds the field mapping that links follow-up activity properties to columns of the
' FOLLOWUPACTIVITY table. GetMappings first configures a value generator and then passes it to the
' id mapping, so the id comes from a data-side GetNextValue call instead of from the caller. Each
' other entry pairs a property name with a column name, a type name, a data type and a length.
' Some entries also carry a field type that marks them Internal or as audit columns.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Entities
Imports WIC.Vendor.BusinessLayer
Imports WIC.Vendor.BusinessObjects
Imports WIC.Vendor.Interface
Imports DRALENIA.BPDS.DataAccess.Exceptions

Namespace Mapping
    Public Class FollowupActivityMapping
        Inherits MappingBase
#Region "Methods"
        Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
            Dim mappings As New BPDS.DataAccess.FieldMappings
            Dim valueGenerator As BPDS.ValueGenerator

            ' The generator is rebuilt on each call, so the ModifyUserId parameter holds the name
            ' of the thread's current principal at the moment GetMappings runs. A mapping that is
            ' kept and reused later still carries that earlier name.
            valueGenerator = New BPDS.ValueGenerator
            valueGenerator.By = BPDS.ValueGenerator.Method.Data
            valueGenerator.Function = "GetNextValue"
            valueGenerator.Parameters.Add("keycode", "EventFollowUp")
            valueGenerator.Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            ' The empty value is passed under the same name that OutputPropertyName uses below,
            ' which names FollowUpActivityId as the property that receives the generated result.
            valueGenerator.Parameters.Add("FollowUpActivityId", "")
            valueGenerator.On = BPDS.ValueGenerator.Mode.Post
            valueGenerator.OutputPropertyName = "FollowUpActivityId"

            With mappings
                .TableName = "FOLLOWUPACTIVITY"
                .Add(New FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", BPDS.DataAccess.DataType.Int32, 0, valueGenerator))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", BPDS.DataAccess.DataType.String, 6))
                .Add(New FieldMapping("StartDate", "STARTDATE", False, "Date", BPDS.DataAccess.DataType.Date, 0))
                ' Type, SanctionPoints and SubType are flagged Internal, unlike the plain Int32
                ' and Date columns around them.
                .Add(New FieldMapping("Type", "TYPE", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("SanctionPoints", "SANCTIONPOINTS", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
                .Add(New FieldMapping("ActionDate", "ACTIONDATE", False, "Date", BPDS.DataAccess.DataType.Date, 0))
                ' The property and column names differ here: ExpirationDate is read from and
                ' written to APPLYUPTO.
                .Add(New FieldMapping("ExpirationDate", "APPLYUPTO", False, "Date", BPDS.DataAccess.DataType.Date, 0))
                .Add(New FieldMapping("UserId", "USERID", False, "String", BPDS.DataAccess.DataType.String, 20))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", BPDS.DataAccess.DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.Insert))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                ' The modify user and date are audit fields (ModifyUserId, AutoModify): both are
                ' stamped with the user and Now on every insert and update. FollowupRelationshipMapping
                ' uses ReadOnly and AutoModify for them instead.
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.AutoModify))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", BPDS.DataAccess.DataType.String, 70))
                .Add(New FieldMapping("SubType", "SUBTYPE", False, "Int32", BPDS.DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.Internal))
            End With
            Return mappings
        End Function
#End Region
    End Class
End Namespace
