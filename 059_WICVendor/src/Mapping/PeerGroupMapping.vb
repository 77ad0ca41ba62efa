' Maps a peer group onto the PEERGROUP table and attaches a sequence-based ValueGenerator to the
' PeerGroupCode column, set to run on insert and to call GetNextValue with a keycode of PeerGroup.
' The generator and the mappings are rebuilt on every GetMappings call, so the user name passed to
' the generator is the one on the calling thread at that moment. The nested Columns class holds
' string constants for two of the mapped property names.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.BusinessObjects

Namespace Mapping
    Public Class PeerGroupMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings
            Dim PeerGroupGen As New DRALENIA.BPDS.ValueGenerator()
            With PeerGroupGen
                .By = DRALENIA.BPDS.ValueGenerator.Method.Sequence
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "PeerGroup")
                ' Read from the current thread's principal while GetMappings runs, not when the
                ' generator later fires, so a FieldMappings that is kept and reused carries the
                ' name of the caller that built it.
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("PeerGroup", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.insert
                .OutputPropertyName = "PeerGroup"
            End With
            With mappings
                .TableName = "PEERGROUP"
                .Add(New FieldMapping("PeerGroupCode", "PEERGROUP", True, "Int32", DataType.Decimal, 0, PeerGroupGen))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
                ' PercentOver is a two-character string column, while BillingPercent and
                ' PercentOverFormula are Int32 over Decimal; only the formula column is tagged
                ' Nullable.
                .Add(New FieldMapping("PercentOver", "PERCENTOVER", False, "String", DataType.String, 2))
                .Add(New FieldMapping("BillingPercent", "BILLINGPERCENT", False, "Int32", DataType.Decimal, 0))
                .Add(New FieldMapping("PercentOverFormula", "PERCENTOVERFORMULA", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Nullable))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Create))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.Delayed))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New FieldMapping("IsOver50", "ISOVER50", False, "Boolean", DataType.String, 1))
            End With

            Return mappings
        End Function


        ''' <summary>Property names of the mapped fields, for filters and list binding.</summary>
        Public Class Columns
            ''' <summary>
            ''' These values must match the property names given to FieldMapping in GetMappings, so
            ''' renaming a property there means changing the constant too.
            ''' </summary>
            Public Const PeerGroupCode As String = "PeerGroupCode"
            Public Const Description As String = "Description"
        End Class
    End Class

End Namespace
