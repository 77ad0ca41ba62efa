' Defines two maps for alerts: AlertMapping reads and writes the ALERT table, and
' AlertListItemMapping lists alerts from V_ALERT with member names and a fixed sort. AlertMapping
' attaches a value generator to its key, so on insert the alert id comes from the function
' GetNextParticipantConsignmentId. That function is called with the machine id and an empty
' AlertId parameter, and its result goes to the AlertId property. The list map shares the alert
' columns but has no generator and no audit columns. It adds three member name columns and a
' five-key ordering.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common

Namespace Mapping

Public Class AlertMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        ' One constant serves as the key's property name, the generator's parameter name and its
        ' output property name, so all three stay in step.
        Const primaryKeyIdentifier As String = "AlertId"
        Dim vg As New BPDS.ValueGenerator
        vg.By = BPDS.ValueGenerator.Method.ByFunction
        vg.Function = "GetNextParticipantConsignmentId"
        ' The machine id is read when GetMappings runs and stored as a parameter value, so each
        ' call captures it afresh.
        vg.Parameters.Add("MachineId", Common.Utilities.GetMachineId)
        ' The AlertId parameter starts as an empty string, and OutputPropertyName below names
        ' AlertId as the property that receives the generated value.
        vg.Parameters.Add(primaryKeyIdentifier, "")
        vg.On = BPDS.ValueGenerator.Mode.OnInsert
        vg.OutputPropertyName = primaryKeyIdentifier
        With mappings
            .TableName = "ALERT"
            .Add(New FieldMapping(primaryKeyIdentifier, "ALERTID", True, GetType(Integer).Name, DataType.ftInteger, 0, vg))
            .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, GetType(String).Name, DataType.ftString, 8))
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, GetType(String).Name, DataType.ftString, 8))
            ' IsProtected, like IsHousehold and IsFarmerMarket, is a Boolean property kept in a
            ' one-character string column, so the conversion between the two is left to the data
            ' access layer.
            .Add(New FieldMapping("IsProtected", "PROTECTED", False, GetType(Boolean).Name, DataType.ftString, 1))
            .Add(New FieldMapping("MessageText", "MESSAGETEXT", False, GetType(String).Name, DataType.ftString, 4000))
            .Add(New FieldMapping("ActiveDate", "ACTIVEDATE", False, "Date", DataType.ftDate, 0))
            .Add(New FieldMapping("IsHousehold", "HOUSEHOLDDISPLAY", False, GetType(Boolean).Name, DataType.ftString, 1))
            .Add(New FieldMapping("IsFarmerMarket", "FMALERT", False, GetType(Boolean).Name, DataType.ftString, 1))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, GetType(String).Name, DataType.ftString, 1))
            'Auditing Fields
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(String).Name, DataType.ftString, 20, FieldMapping.FieldTypeEnum.ftCreatedBy))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.ftDate, 0, FieldMapping.FieldTypeEnum.ftCreated))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(String).Name, DataType.ftString, 20, FieldMapping.FieldTypeEnum.ftModifiedBy))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.ftDate, 0, FieldMapping.FieldTypeEnum.ftModified))
        End With
        Return mappings
    End Function
End Class

Public Class AlertListItemMapping
    Inherits MappingBase
    Public shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        Dim orderBys As New DRALENIA.BPDS.DataAccess.OrderbyClause
        With mappings
            .TableName = "V_ALERT"

            ' The type name here is the literal "Integer", whereas GetType(Integer).Name in
            ' AlertMapping yields "Int32". This key also passes no length and no generator.
            .Add(New FieldMapping("AlertId", "ALERTID", True, "Integer", DataType.ftInteger))
            .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, GetType(String).Name, DataType.ftString, 8))
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, GetType(String).Name, DataType.ftString, 8))
            .Add(New FieldMapping("IsProtected", "PROTECTED", False, GetType(Boolean).Name, DataType.ftString, 1))
            .Add(New FieldMapping("MessageText", "MESSAGETEXT", False, GetType(String).Name, DataType.ftString, 4000))
            .Add(New FieldMapping("ActiveDate", "ACTIVEDATE", False, "Date", DataType.ftDate))
            .Add(New FieldMapping("IsHousehold", "HOUSEHOLDDISPLAY", False, GetType(Boolean).Name, DataType.ftString, 1))
            .Add(New FieldMapping("IsFarmerMarket", "FMALERT", False, GetType(Boolean).Name, DataType.ftString, 1))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, GetType(String).Name, DataType.ftString, 1))
            ' These three member name columns appear only in the list map, and they are what the
            ' first three sort keys use.
            .Add(New FieldMapping("MemberFirstName", "MEMBERFIRSTNAME", False, GetType(String).Name, DataType.ftString, 20))
            .Add(New FieldMapping("MemberLastName", "MEMBERLASTNAME", False, GetType(String).Name, DataType.ftString, 25))
            .Add(New FieldMapping("MemberMiddleInitial", "MEMBERMIDDLEINITIAL", False, GetType(String).Name, DataType.ftString, 1))

            'Sort the alerts by member last name, first name, middle initial, active date, and alert id
            orderBys.Add("MemberLastName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            orderBys.Add("MemberFirstName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            orderBys.Add("MemberMiddleInitial", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            .OrderBy = orderBys
            ' The first three sort keys are given as property names, but these last two are given
            ' as column names.
            .OrderBy.Add("ACTIVEDATE", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
            .OrderBy.Add("ALERTID", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

        End With
        Return mappings
    End Function
End Class

End Namespace
