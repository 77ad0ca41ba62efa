' Builds the field map for the VQSRESPONSE table, pairing each property name with its column, a
' .NET type name, a DataType and a size. Only the id is flagged as key, and it carries a value
' generator set to call a function named GetNextValue on insert with the VqsResponse keycode. A
' new map and a new generator are built on every call, so callers never share one instance.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VQSResponseMapping
        Inherits MappingBase
        Public Shared Overloads Function GetMappings() As FieldMappings
            Dim fmMap As New FieldMappings
            Const sTablename = "VQSRESPONSE"
            Dim GeneratorUtility As DRALENIA.BPDS.ValueGenerator
            GeneratorUtility = New DRALENIA.BPDS.ValueGenerator
            With GeneratorUtility
                .By = DRALENIA.BPDS.ValueGenerator.Method.ByFunction
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "VqsResponse")
                ' The principal's name is read when GetMappings runs, so a map built under one
                ' user and reused under another still carries the first user's name.
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("VqsResponseId", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
                .OutputPropertyName = "VqsResponseId"
            End With
            With fmMap
                .TableName = sTablename
                'all table key columns need to be in here - the insert statement building functions all assume a single key field
                .Add(New FieldMapping("VqsResponseId", "VQSRESPONSEID", True, "Int32", DataType.int32, Nothing, GeneratorUtility))
                .Add(New FieldMapping("SurveyId", "SURVEYID", False, "Int32", DataType.int32, 9))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.varChar, 6))
                .Add(New FieldMapping("ResponseTag", "RESPONSETAG", False, "String", DataType.varChar, 255))
                .Add(New FieldMapping("ResponseValue", "RESPONSEVALUE", False, "String", DataType.varChar, 255))
                .Add(New FieldMapping("DisplayText", "DISPLAYTEXT", False, "String", DataType.varChar, 100))
                .Add(New FieldMapping("VendorName", "VENDORNAME", False, "String", DataType.varChar, 100))
            End With
            Return fmMap
        End Function
    End Class

End Namespace
