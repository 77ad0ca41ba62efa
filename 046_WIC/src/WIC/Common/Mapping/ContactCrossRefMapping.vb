' Maps contact cross-reference rows to the ContactCrossRef table; each row holds a ContactID
' together with a TableName and TableKey pair. GetMappings first builds a key generator for
' ContactCrossRefID, then registers every column and attaches the generator to the ID entry. A new
' FieldMappings and a new generator are built on each call.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports System.Threading
Imports DRALENIA.BPDS

Namespace WIC.Common.Mapping
    Public Class ContactCrossRefMapping
        Inherits MappingBase
        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            ' On insert the generator calls GetNextValue with keycode ContactCrossRef and the
            ' current user name, and its result goes to the ContactCrossRefID property.
            Dim keyGen As New ValueGenerator
            keyGen.By = ValueGenerator.Method.KeyGenerator
            keyGen.Function = "GetNextValue"
            keyGen.Parameters.Add("keycode", "ContactCrossRef")
            keyGen.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            keyGen.Parameters.Add("ContactCrossRefID", "")
            keyGen.On = ValueGenerator.Mode.Insert
            keyGen.OutputPropertyName = "ContactCrossRefID"

            With fmMappings
                .TableName = "ContactCrossRef"
                .Add(New FieldMapping("ContactCrossRefID", "ContactCrossRefID", True, "Int32", DataType.Int32, , , keyGen))
                ' TableName allows at most eight characters, and TableKey is mapped as Int32.
                .Add(New FieldMapping("TableName", "TableName", , "String", DataType.String, 8))
                .Add(New FieldMapping("TableKey", "TableKey", , "Int32", DataType.Int32))
                .Add(New FieldMapping("ContactID", "ContactID", , "Int32", DataType.Int32))
                .Add(New FieldMapping("ContactType", "ContactType", , "String", DataType.String, 5))
                .Add(New FieldMapping("Active", "Active", , "String", DataType.String, 1))
                ' PercentageOfType uses a Single property type name with DataType.Int32 and a
                ' length of 5.
                .Add(New FieldMapping("PercentageOfType", "PercentageOfType", , "Single", DataType.Int32, 5))
                .Add(New FieldMapping("Title", "Title", , "String", DataType.String, 2))
                ' DateAssociated and DateDisassociated are plain dates with no FieldTypeEnum
                ' marker, unlike the audit dates below them.
                .Add(New FieldMapping("DateAssociated", "DateAssociated", , "Date", DataType.Date))
                .Add(New FieldMapping("DateDisassociated", "DateDisassociated", , "Date", DataType.Date))
                .Add(New FieldMapping("CreateUserID", "CreateUserID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CreateDtTm", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserID", "ModifyUserID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "ModifyDtTm", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            Return fmMappings
        End Function
    End Class
End Namespace
