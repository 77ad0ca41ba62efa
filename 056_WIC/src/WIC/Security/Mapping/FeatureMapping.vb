' Builds a new set of field mappings from properties to FEATURE table columns on each call. The
' FeatureId mapping carries a value generator that runs the GetNextValue stored procedure in
' insert mode and writes its result to the FeatureId property. The audit columns carry field-type
' flags: the create fields are skipped on update and the modify fields are skipped on insert.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace WIC.Security.Mapping
Public Class FeatureMapping
    Inherits MappingBase

    ''' <summary>
    ''' Maps FEATURE rows. FeatureId is flagged True and is filled on insert from GetNextValue with
    ''' keycode Feature.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim generator As New DRALENIA.BPDS.ValueGenerator

        With generator
            .By = Method.Stored_Procedure
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "Feature")
            ' The generator is built per call, so the principal's name is read each time
            ' GetMappings runs.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            ' FeatureId is passed as an empty string here, and OutputPropertyName below names
            ' FeatureId as the property that receives the generated value.
            .Parameters.Add("FeatureId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "FeatureId"
        End With

        Dim mappings As New FieldMappings
        With mappings
            .TableName = "FEATURE"
            ' FeatureId is the only mapping here whose third argument is True and the only one
            ' given the generator; its length argument is 0.
            .Add(New FieldMapping("FeatureId", "FEATUREID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, generator))
            ' FeatureDescription and FeatureGroup are mapped with no length given.
            .Add(New FieldMapping("FeatureDescription", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.String))
            .Add(New FieldMapping("FeatureGroup", "FEATUREGROUP", False, "String", DRALENIA.BPDS.DataAccess.DataType.String))
            ' Both user-id columns have a length of 20, and the Timestamp forms of the ignore
            ' flags apply only to the two date columns.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdate))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdateTimestamp))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsert))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertTimestamp))
        End With

        Return mappings
    End Function
End Class
End Namespace
