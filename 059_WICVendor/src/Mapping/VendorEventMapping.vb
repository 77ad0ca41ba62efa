' Builds the FieldMappings for the EVENT table, which holds vendor events with dates, sanction
' points, type codes and audit columns. A ValueGenerator is configured first and then passed into
' the EventId mapping, so the key is produced by the GetNextValue stored procedure on insert
' instead of being taken from the object. Each call creates a fresh generator and a fresh list.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class VendorEventMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim m As New FieldMappings

            Dim VgenForEventId As ValueGenerator
            VgenForEventId = New ValueGenerator()

            With VgenForEventId
                ' The generator calls GetNextValue with keycode EventFollowUp, runs only in INSERT
                ' mode and writes its output into the EventId property.
                .By = ValueGenerator.Method.STORED_PROC_FIELD
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "EventFollowUp")
                ' The user name is read from the current thread's principal when GetMappings runs,
                ' not when the insert happens, so it reflects whoever is signed in on the thread
                ' that built the mappings.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("EventId", "")
                .On = ValueGenerator.Mode.INSERT
                .OutputPropertyName = "EventId"
            End With

            With m

                .TableName = "EVENT"


                ' EventId is the only field flagged True, and it takes the generator where the
                ' other fields take a FieldTypeEnum value.
                .Add(New FieldMapping("EventId", "EVENTID", True, "Int32", DataType.Decimal, 0, VgenForEventId))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 70))
                .Add(New FieldMapping("StartDate", "STARTDATE", False, "Date", DataType.DateTime, 0))
                ' Type and SubType are the only fields here marked ReferenceOnly.
                .Add(New FieldMapping("Type", "TYPE", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReferenceOnly))
                .Add(New FieldMapping("SanctionPoints", "SANCTIONPOINTS", False, "Int32", DataType.Decimal, 0))
                .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.String, 20))
                ' The ExpirationDate property reads and writes the APPLYUPTO column, so any filter
                ' written against column names must use APPLYUPTO.
                .Add(New FieldMapping("ExpirationDate", "APPLYUPTO", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ActionDate", "ACTIONDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDateTime))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDateTime))
                .Add(New FieldMapping("SubType", "SUBTYPE", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReferenceOnly))

            End With

            Return m

        End Function

    End Class
End Namespace
