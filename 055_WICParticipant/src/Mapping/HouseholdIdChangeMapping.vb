' Maps the HOUSEHOLDCHANGE table, which records a participant's old and new household ids, and
' generates the HouseholdChangeId key on insert. GetMappings builds a ValueGenerator that runs the
' same stored procedure HealthnoteMapping uses. It passes the machine id and a parameter named
' after the output property. It then attaches the generator to the key mapping before adding the
' remaining columns.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Utilities

Namespace Mapping

    ''' <summary>
    ''' Provides Field Mapping for the HOUSEHOLDCHANGE table 
    ''' </summary>
    Public Class HouseholdIdChangeMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Provides the Mapping Fields for the HOUSEHOLDCHANGE table 
        ''' </summary>
        ''' <returns>DRALENIA.BPDS.DataAccess.FieldMappings object</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fieldMappings As New FieldMappings With { _
                .TableName = "HOUSEHOLDCHANGE"}

            ' This generator differs from the HEALTHNOTE one only in OutputPropertyName and the
            ' matching parameter name, so both tables draw their ids from
            ' GetNextParticipantConsignmentId.
            Dim valGenObj As New ValueGenerator With { _
                .By = ValueGenerator.Method.StoredProcedure, _
                .Function = "GetNextParticipantConsignmentId", _
                .On = ValueGenerator.Mode.Insert, _
                .OutputPropertyName = "HouseholdChangeId"}
            ' GetMachineId runs on every GetMappings call, because the generator and its
            ' parameters are rebuilt each time.
            valGenObj.Parameters.Add("MachineId", GetMachineId())
            valGenObj.Parameters.Add("HouseholdChangeId", "")

            fieldMappings.Add(New FieldMapping("HouseholdChangeId", "HOUSEHOLDCHANGEID", True, "Int32", DataType.Decimal, 0, valGenObj))
            fieldMappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
            fieldMappings.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            ' The old and new household ids both use length 8, the same as HOUSEHOLDID in
            ' HouseholdHistoryMapping.
            fieldMappings.Add(New FieldMapping("OldHouseholdId", "OLDHOUSEHOLDID", False, "String", DataType.String, 8))
            fieldMappings.Add(New FieldMapping("NewHouseholdId", "NEWHOUSEHOLDID", False, "String", DataType.String, 8))
            ' ChangeReasonCode and UpdateRecordCode are single-character codes, and this mapping
            ' places no check on which characters they hold.
            fieldMappings.Add(New FieldMapping("ChangeReasonCode", "CHANGEREASON", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            fieldMappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            fieldMappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            fieldMappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            Return fieldMappings
        End Function      ' GetMappings()
    End Class

End Namespace
