' Maps race and ethnicity list items onto RACEETHNICITY, keyed by the three-character
' WicRaceEthnicityCode. The per-race flags are String properties over one-character Varchar
' columns. They therefore hold the stored code as it is, unlike the Boolean-over-Char fields in
' other mappings.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common.Mapping

    Public Class RaceEthnicityListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "RACEETHNICITY"
                ' The line continuation splits one constructor call. The key is the only field
                ' passed True.
                .Add(New FieldMapping("WicRaceEthnicityCode", "WICRACEETHNICITYCD", True, _
                    GetType(System.String).Name, DataType.Char, 3))
                .Add(New FieldMapping("EthnicityCode", "ETHNICITYCD", False, GetType(System.String).Name, DataType.Varchar, 1))
                ' Each Is* property maps to a numbered column, RACE1CD through RACE5CD. The names
                ' alone do not tie a number to a race, so this pairing of property to column is
                ' what does. Editing a column name here changes which flag a property reads.
                .Add(New FieldMapping("IsAmericanIndian", "RACE1CD", False, GetType(System.String).Name, DataType.Varchar, 1))
                .Add(New FieldMapping("IsAsian", "RACE2CD", False, GetType(System.String).Name, DataType.Varchar, 1))
                .Add(New FieldMapping("IsBlack", "RACE3CD", False, GetType(System.String).Name, DataType.Varchar, 1))
                .Add(New FieldMapping("IsPacificIslander", "RACE4CD", False, GetType(System.String).Name, DataType.Varchar, 1))
                .Add(New FieldMapping("IsWhite", "RACE5CD", False, GetType(System.String).Name, DataType.Varchar, 1))
                ' The two descriptions use Char with a length of 150, while the code and flag
                ' columns above use one-character Varchar.
                .Add(New FieldMapping("WicRaceDescription", "RACEDESCRIPTION", False, GetType(System.String).Name, DataType.Char, 150))
                .Add(New FieldMapping("WicEthnicityDescription", "ETHNICITYDESCRIPTION", False, GetType(System.String).Name, DataType.Char, 150))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedCreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedCreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, GetType(System.String).Name, DataType.Char, 20, FieldMapping.FieldTypeEnum.SystemAssignedModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.SystemAssignedModifyDate))

            End With

            Return mappings
        End Function

    End Class
End Namespace
