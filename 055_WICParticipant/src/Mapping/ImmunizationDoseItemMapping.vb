' Maps immunization dose properties to the IMMUNIZATIONDOSE table and sets up an insert-mode
' generator for the integer dose identifier. The generator is built first and handed to the
' ImmunizationDoseId entry. An order by vaccine, then by received date, is attached before the map
' is returned.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

Public Class ImmunizationDoseItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim doseMappings As New FieldMappings
        Dim doseOrder As New OrderbyClause
        ' Configured the same way as the household generator. It calls the function named in
        ' .Function with the machine id and an ImmunizationDoseId parameter, runs on insert, and
        ' writes the result to ImmunizationDoseId.
        Dim doseIDGenerator As New DRALENIA.BPDS.ValueGenerator
        With doseIDGenerator
            .By = ValueGenerator.Method.Function
            .Function = "GetNextParticipantConsignmentId"
            .Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
            .Parameters.Add("ImmunizationDoseId", "")
            .On = ValueGenerator.Mode.Insert
            .OutputPropertyName = "ImmunizationDoseId"
        End With

        With doseMappings
            .TableName = "IMMUNIZATIONDOSE"
            ' The generated identifier is declared Int32 with code 7 and length 0, unlike the
            ' string identifiers in the household and series maps.
            .Add(New FieldMapping("ImmunizationDoseId", "IMMUNIZATIONDOSEID", True, "Int32", 7, 0, doseIDGenerator))
            .Add(New FieldMapping("StateWicId", "STATEWICID", , "String", 16, 8))
            ' SeriesId uses a length of 15, the same as the SeriesId entry in the series mapping.
            .Add(New FieldMapping("SeriesId", "SERIESID", , "String", 16, 15))
            .Add(New FieldMapping("VaccineId", "VACCINEID", , "String", 16, 24))
            .Add(New FieldMapping("ReceivedDate", "RECEIVEDDATE", , "Date", 6, 0))
            .Add(New FieldMapping("VaccineDose", "VACCINEDOSE", , "String", 16, 10))
            .Add(New FieldMapping("DoseProvider", "DOSEPROVIDER", , "String", 16, 10))
            .Add(New FieldMapping("IsReceivedOnsite", "RECEIVEDONSITE", , "Boolean", 16, 1))
            .Add(New FieldMapping("DoseSerialNumber", "DOSESERIALNUMBER", , "String", 16, 2))
            .Add(New FieldMapping("SeriesDose", "SERIESDOSE", , "Int32", 7, 0))
            .Add(New FieldMapping("IsSentToRegistry", "SENTTOREGISTRY", , "Boolean", 16, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , "String", 16, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", 6, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", , "String", 16, 1))
            ' Sorting is by VaccineId first and ReceivedDate second, both ascending. Doses of the
            ' same vaccine therefore stay grouped together, and within a group the earlier dose is
            ' listed first.
            doseOrder.Add("VaccineId", SortDirection.Ascending)
            doseOrder.Add("ReceivedDate", SortDirection.Ascending)
            .OrderBy = doseOrder
        End With

        Return doseMappings
    End Function
End Class
End Namespace
