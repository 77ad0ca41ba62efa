' Maps the HouseholdLock table, whose rows record which user and machine locked a household, and
' when it was locked, unlocked and had benefits issued. GetMappings returns a new list on each
' call. HouseholdLockId is the only entry passed True as the third argument.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Provides Field Mapping for the Household Lock tables 
    ''' </summary>
    Public Class HouseholdLockItemMapping

        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Provides the Mapping Fields for the Household Lock tables 
        ''' </summary>
        ''' <returns>DRALENIA.BPDS.DataAccess.FieldMappings object</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fieldMappings As New FieldMappings With { _
                .TableName = "HouseholdLock"}
            ' HouseholdLockId carries the Load tag rather than a value generator, so this mapping
            ' does not itself produce the id on insert.
            fieldMappings.Add(New FieldMapping("HouseholdLockId", "HouseholdLockId", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Load))
            fieldMappings.Add(New FieldMapping("HouseholdId", "HouseholdId", False, "String", DataType.String, 8))
            fieldMappings.Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
            ' LockedBy carries the ModifyUserId tag, and the ModifyDate tag appears on LockedDate,
            ' UnlockedDate, BenefitsIssuedDate and ModifyDate. As a result, each of these tags is
            ' shared by more than one column here.
            fieldMappings.Add(New FieldMapping("LockedBy", "LockedBy", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            ' MachineId allows 100 characters, far longer than the 20 used for the user id
            ' columns.
            fieldMappings.Add(New FieldMapping("MachineId", "MachineId", False, "String", DataType.String, 100))
            fieldMappings.Add(New FieldMapping("LockedDate", "LockedDttm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            fieldMappings.Add(New FieldMapping("UnlockedDate", "UnlockedDttm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            fieldMappings.Add(New FieldMapping("BenefitsIssuedDate", "BenefitsIssuedDttm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            fieldMappings.Add(New FieldMapping("CreateUserId", "CreateUserId", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            fieldMappings.Add(New FieldMapping("CreateDate", "CreateDttm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            fieldMappings.Add(New FieldMapping("ModifyUserId", "ModifyUserId", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            fieldMappings.Add(New FieldMapping("ModifyDate", "ModifyDttm", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            Return fieldMappings
        End Function      ' GetMappings()
    End Class
End Namespace
