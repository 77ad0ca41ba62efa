' Maps a fixed location row to FIXEDLOCATION with an integer key whose value comes from a
' ValueGenerator. GetMappings first builds the generator, set to call the function GetNextValue
' with a key code of FixedLocation and the current user's name, and to write the result into
' FixedLocationId. It then adds the key, a 200-character description and four audit columns. The
' generator is fully configured before the key entry that takes it is created.
Imports DRALENIA.BPDS.DataAccess
Imports System.Threading

Namespace Mapping

	Public Class FixedLocationListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fixedLocationIdValueGenerator As DRALENIA.BPDS.ValueGenerator
            Dim imfm As New DRALENIA.BPDS.DataAccess.FieldMappings

            fixedLocationIdValueGenerator = New DRALENIA.BPDS.ValueGenerator()
            fixedLocationIdValueGenerator.By = DRALENIA.BPDS.ValueGenerator.Method.Function
            fixedLocationIdValueGenerator.Function = "GetNextValue"
            fixedLocationIdValueGenerator.Parameters.Add("KeyCode", "FixedLocation")
            ' The user name is read from Thread.CurrentPrincipal once, when GetMappings runs, so
            ' the returned mappings carry that caller's name. A result reused on another thread or
            ' for another user still holds the first name.
            fixedLocationIdValueGenerator.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            fixedLocationIdValueGenerator.Parameters.Add("FixedLocationId", "")
            ' The On setting of Mode.New and the OutputPropertyName of FixedLocationId pair the
            ' generator with the FixedLocationId key entry below, so renaming that property means
            ' changing both strings.
            fixedLocationIdValueGenerator.On = DRALENIA.BPDS.ValueGenerator.Mode.[New]
            fixedLocationIdValueGenerator.OutputPropertyName = "FixedLocationId"

            With imfm
                .TableName = "FIXEDLOCATION"

                ' This key entry uses the constructor overload that takes the generator in place
                ' of a FieldTypeEnum, so the generator is attached to this entry alone.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FixedLocationId", "FIXEDLOCATIONID", True, "Int32", DataType.Integer, 0, fixedLocationIdValueGenerator))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "FIXEDLOCATIONDESC", False, "String", DataType.String, 200))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))

            End With
            Return imfm
        End Function
    End Class
End Namespace
