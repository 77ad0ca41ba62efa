' Builds the field map that ties food instrument set objects to rows of FOODINSTRUMENTSET, giving
' each property its column, .NET type, column type and length. GetMappings is shared and creates a
' new FieldMappings and a new value generator on every call, so nothing is kept between calls. On
' insert the key is drawn from the GetNextFoodInstrumentSetId stored procedure, and the four audit
' columns are marked by role rather than treated as plain data.
Imports DRALENIA


Namespace Mapping
Public Class FoodInstrumentSetMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
        Dim mappings As New BPDS.DataAccess.FieldMappings
        ' The generator is set up before the mappings so it can be handed to the key's
        ' FieldMapping; it works by stored procedure and only in insert mode.
        Dim foodInstrumentSetIdGenerator As New BPDS.ValueGenerator

        ' Create value generter for is primary key
        foodInstrumentSetIdGenerator.By = BPDS.ValueGenerator.Method.StoredProcedure
        foodInstrumentSetIdGenerator.Function = "GetNextFoodInstrumentSetId"
        ' GetMachineId is read once, while GetMappings runs, and the result is fixed into the
        ' parameter list; only a new call picks up a different value.
        foodInstrumentSetIdGenerator.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
        ' This second parameter has the same name as OutputPropertyName below, the name under
        ' which the generated key comes back.
        foodInstrumentSetIdGenerator.Parameters.Add("FoodInstrumentSetId", "")
        foodInstrumentSetIdGenerator.On = BPDS.ValueGenerator.Mode.Insert
        foodInstrumentSetIdGenerator.OutputPropertyName = "FoodInstrumentSetId"

        With mappings
            .TableName = "FOODINSTRUMENTSET"
            ' This is the only entry with True as its third argument and the only one given the
            ' generator, so it is the key filled on insert.
            .Add(New BPDS.DataAccess.FieldMapping("FoodInstrumentSetID", "FOODINSTRUMENTSETID", True, "Int32", BPDS.DataAccess.DataType.int, 0, foodInstrumentSetIdGenerator))
            .Add(New BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", BPDS.DataAccess.DataType.VarChar, 9))
            .Add(New BPDS.DataAccess.FieldMapping("AgencyID", "AGENCYID", False, "String", BPDS.DataAccess.DataType.VarChar, 3))
            .Add(New BPDS.DataAccess.FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", BPDS.DataAccess.DataType.VarChar, 3))
            .Add(New BPDS.DataAccess.FieldMapping("WicStatusCode", "WICSTATUS", False, "String", BPDS.DataAccess.DataType.VarChar, 2))
            .Add(New BPDS.DataAccess.FieldMapping("IssuedDate", "ISSUEDDATE", False, "Date", BPDS.DataAccess.DataType.datetime, 0))
            .Add(New BPDS.DataAccess.FieldMapping("ParticipationDate", "PARTICIPATIONDATE", False, "String", BPDS.DataAccess.DataType.VarChar, 0))
            .Add(New BPDS.DataAccess.FieldMapping("FirstUseDate", "FIRSTUSEDATE", False, "Date", BPDS.DataAccess.DataType.datetime, 0))
            .Add(New BPDS.DataAccess.FieldMapping("LastUseDate", "LASTUSEDATE", False, "Date", BPDS.DataAccess.DataType.datetime, 0))
            .Add(New BPDS.DataAccess.FieldMapping("PackageSize", "PACKAGESIZE", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("OverrideReasonCode", "OVERRIDEREASON", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            ' IsComplianceBuy is a Boolean on the object but a one-character VarChar in the table,
            ' so the mapping layer converts between the two; CycleAdjust, Added and Replacement
            ' follow the same pattern.
            .Add(New BPDS.DataAccess.FieldMapping("IsComplianceBuy", "COMPLIANCEBUY", False, "Boolean", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("Mailed", "MAILED", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("Priority", "PRIORITY", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("SubPriority", "SUBPRIORITY", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            ' The four audit entries carry FieldTypeEnum roles (create user, create time, modify
            ' user, modify time) instead of a generator.
            .Add(New BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDateTime))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", BPDS.DataAccess.DataType.VarChar, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", BPDS.DataAccess.DataType.datetime, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDateTime))

            .Add(New BPDS.DataAccess.FieldMapping("AmountBreastfed", "AMOUNTBREASTFED", False, "String", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("PrintedFDTU", "PRINTEDFDTU", False, "Date", BPDS.DataAccess.DataType.datetime, 0))
            .Add(New BPDS.DataAccess.FieldMapping("CycleAdjust", "CycleAdjust", False, "Boolean", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("Added", "Added", False, "Boolean", BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New BPDS.DataAccess.FieldMapping("Replacement", "Replacement", False, "Boolean", BPDS.DataAccess.DataType.VarChar, 1))

        End With

        Return mappings
    End Function

End Class
End Namespace
