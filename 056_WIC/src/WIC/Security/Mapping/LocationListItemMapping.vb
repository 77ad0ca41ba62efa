' Builds the field description for writing rows to the LOCATION table, together with a value
' generator attached to LocationId for inserts. Each GetMappings call creates a new generator and
' a new field list, so nothing is shared between calls. The user name handed to the generator is
' read from the thread's current principal at the moment of each call.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.ValueGenerator

Namespace WIC.Security.Mapping
Public Class LocationListItemMapping
    Inherits MappingBase

    Private Shared Mappings As FieldMappings

    Public Shared Function GetMappings() As FieldMappings
        ' Set up to run stored procedure GetNextValue with keycode Location and the current
        ' principal's name, only in Insert mode, reporting its result under LocationId, the
        ' property whose mapping receives this generator below.
        Dim generator As New DRALENIA.BPDS.ValueGenerator

        With generator
            .By = Method.Stored_Procedure
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "Location")
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            .Parameters.Add("LocationId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "LocationId"
        End With

        Dim result As New FieldMappings
        With result
            .TableName = "LOCATION"
            ' LocationId is the only field passed True as the third argument and the only one
            ' given the generator.
            .Add(New FieldMapping("LocationId", "LocationID", True, "Integer", DRALENIA.BPDS.DataAccess.DataType.Int32, 9, generator))
            .Add(New FieldMapping("ClinicId", "ServiceSiteID", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 3))
            .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DRALENIA.BPDS.DataAccess.DataType.AnsiStringFixedLength, 3))
            ' The create pair uses the IgnoreOnUpdate tags and the modify pair the IgnoreOnInsert
            ' tags, with the Timestamp forms on the two date columns.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdate))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnUpdateTimestamp))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsert))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.IgnoreOnInsertTimestamp))
        End With

        Return result
    End Function
End Class
End Namespace
