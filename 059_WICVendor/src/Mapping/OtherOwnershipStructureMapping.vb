' Maps ownership-structure rows, an integer id and a 50-character description, onto
' OTHEROWNERSHIPSTRUCTURE. GetMappings first sets up a ValueGenerator that calls the GetNextValue
' procedure, then attaches it to the id entry so the id can be produced from the sequencer.
Imports DRALENIA.BPDS.ValueGenerator
Namespace Mapping
    Public Class OtherOwnershipStructureMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            ' Each call builds its own generator, so the parameters below reflect the moment
            ' GetMappings runs.
            Dim counterGenerator As New DRALENIA.BPDS.ValueGenerator
            With counterGenerator
                .By = DRALENIA.BPDS.ValueGenerator.Method.Procedure
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "OtherOwnershipStructure") '< The name of the field in the system sequencer table
                ' The user name is read from the current thread's principal when GetMappings is
                ' called, not later, so the mapping should be built on the thread acting for that
                ' user.
                .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
                ' This parameter has the same name as OutputPropertyName below and is added with
                ' an empty value.
                .Parameters.Add("OtherOwnershipStructureId", "")

                .On = DRALENIA.BPDS.ValueGenerator.Mode.OnInsertOnly
                .OutputPropertyName = "OtherOwnershipStructureId"
            End With


            With mappings
                .TableName = "OTHEROWNERSHIPSTRUCTURE"
                ' Passing the generator as the last argument ties it to the id column, which is
                ' also the only entry with its Boolean argument set to True.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OtherOwnershipStructureId", "OTHEROWNERSHIPSTRUCTUREID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , counterGenerator))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
            End With
            Return mappings

        End Function
    End Class

End Namespace
