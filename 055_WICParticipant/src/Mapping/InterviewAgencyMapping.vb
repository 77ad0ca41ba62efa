' Describes how the InterviewAgency table's columns map to object properties, giving each field's
' column name, type, size and role. GetMappings builds the list, and a value generator it makes is
' attached to the key field.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class InterviewAgencyMapping
    Inherits DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DataAccess.FieldMappings

        Dim mappings As New FieldMappings

        ' The generator is built from these two names. Only the InterviewAgencyID mapping below
        ' uses it.
        Dim InterviewAgencyIDGenerator = Wic.Common.Utilities. _
        CreateValueGenerator("GetNextInterviewAgencyID", _
          "InterviewAgencyID")

        With mappings
            .TableName = "InterviewAgency"

            ' This is the only mapping that passes True as the third argument and a generator as
            ' the last.
            .Add(New FieldMapping("InterviewAgencyID", "InterviewAgencyID", _
                                  True, "Int32", DataType.Integer, InterviewAgencyIDGenerator))

            ' InterviewID is tagged CriteriaOnly, unlike the plain data fields.
            .Add(New FieldMapping("InterviewID", "InterviewID", False, "Int32", _
                                   DataType.Integer, 0, DataAccess.FieldMapping.FieldTypeEnum.CriteriaOnly))

            ' The number after the data type is a size: 3, 1, 1 and 10 for these strings, and 0
            ' for the Int32 and Date fields.
            .Add(New FieldMapping("AgencyID", "AgencyID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("WICStatus", "WICStatus", False, "String", DataType.String, 1))
            .Add(New FieldMapping("AgeCategoryID", "AgeCategoryID", False, "String", DataType.String, 1))

            .Add(New FieldMapping("AmountBreastfeeding", "AmountBreastfeeding", _
                                  False, "String", DataType.String, 10))

            .Add(New FieldMapping("CreateUserID", "CreateUserID", _
                                  False, "String", DataType.String, 20, _
                                  DataAccess.FieldMapping.FieldTypeEnum.CreateUser))

            ' The property is CreateDate but the column is CreateDtTm, so the two names differ
            ' here, as they do for ModifyDate.
            .Add(New FieldMapping("CreateDate", "CreateDtTm", False, "Date", _
                                  DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserID", "ModifyUserID", False, _
                                  "String", DataType.String, 20, _
                                  DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))

            .Add(New FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", _
                                  DataType.DateTime, 0, DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings

    End Function

End Class
End Namespace
