' Maps state-profile records onto STATEPROFILE, keyed by the two-character StateCode.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class StateProfileMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "STATEPROFILE"
                ' HealthFacilityMapping also maps a StateCode property to a STATECD column of the
                ' same two-character width.
                .Add(New FieldMapping("StateCode", "STATECD", True, GetType(System.String).Name, DataType.Char, 2))
                .Add(New FieldMapping("Name", "NAME", False, GetType(System.String).Name, DataType.Char, 20))
                ' FederalStateCode allows 20 characters, while DualPartStateAgencyCode allows 2.
                .Add(New FieldMapping("FederalStateCode", "FEDSTATECD", False, GetType(System.String).Name, DataType.Char, 20))
                .Add(New FieldMapping("DualPartStateAgencyCode", "DUALPARTSTATEAGENCYCD", False, GetType(System.String).Name, DataType.Char, 2))
                .Add(New FieldMapping("StateAgencyName", "STATEAGENCYNAME", False, GetType(System.String).Name, DataType.Char, 25))
                .Add(New FieldMapping("StateLocation", "STATELOCATION", False, GetType(System.String).Name, DataType.Char, 20))
                ' Unlike most sibling mappings, the user-ID audit fields here are 10 characters
                ' wide and carry no SystemAssigned field type. Only the two date fields are tagged
                ' for system assignment.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(System.String).Name, DataType.Char, 10))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(System.String).Name, DataType.Char, 10))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))
            End With

            Return mappings
        End Function

    End Class

End Namespace
