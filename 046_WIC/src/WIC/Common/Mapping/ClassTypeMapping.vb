' Builds the field mappings for the CLASSTYPE table, including a key generator that supplies
' ClassTypeId on insert. GetMappings configures a ValueGenerator first and then attaches it to the
' ClassTypeId entry. Both the generator and the FieldMappings are rebuilt on each call.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports System.Threading

Namespace WIC.Common.Mapping

    Public Class ClassTypeMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fmMappings As New FieldMappings

            ' The generator is set to KeyGenerator mode and Insert only; it calls GetNextValue
            ' with the key code ClassType, and OutputPropertyName sends the result to the
            ' ClassTypeId property.
            Dim keyGen As New ValueGenerator
            keyGen.By = ValueGenerator.Method.KeyGenerator
            keyGen.Function = "GetNextValue"
            keyGen.Parameters.Add("KeyCode", "ClassType")
            ' The user name is read from the current thread's principal when GetMappings runs, not
            ' when a row is later inserted. Mappings built on one thread therefore carry that
            ' thread's identity.
            keyGen.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            keyGen.Parameters.Add("ClassTypeId", "")
            keyGen.On = ValueGenerator.Mode.Insert
            keyGen.OutputPropertyName = "ClassTypeId"

            With fmMappings
                .TableName = "CLASSTYPE"
                ' ClassTypeId is the only entry given the generator, passed in the eighth position
                ' after two skipped optional arguments.
                .Add(New FieldMapping("ClassTypeId", "CLASSTYPEID", True, "Int32", DataType.Int32, , , keyGen))
                .Add(New FieldMapping("AgencyId", "AGENCYID", , "String", DataType.String, 3))
                .Add(New FieldMapping("Topic", "TOPIC", , "String", DataType.String, 50))
                .Add(New FieldMapping("ShortDescription", "SHORTDESCRIPTION", , "String", DataType.String, 10))
                .Add(New FieldMapping("ClassLevel", "CLASSLEVEL", , "String", DataType.String, 1))
                .Add(New FieldMapping("NoDelete", "NODELETE", , "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", , "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DataType.Date, , FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New FieldMapping("ClassReminderInterval", "CLASSREMINDERINTERVAL", , "Int32", DataType.Int32))
            End With

            Return fmMappings

        End Function

    End Class

End Namespace
