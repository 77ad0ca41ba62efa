' Maps the link between a vendor and an other WIC program onto OTHERWICPROGRAMSERVED. GetMappings
' returns a new FieldMappings holding just the two linking columns.
Namespace Mapping
    Public Class OtherWicProgramsServedListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "OTHERWICPROGRAMSERVED"
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", True, "String", DRALENIA.BPDS.DataAccess.DataType.String, 6))
                ' Both entries have the Boolean argument set to True. The program id uses the same
                ' property and column names as in OtherWicProgramMapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OtherProgramId", "OTHERWICPROGRAMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.PrimaryKeyOnly))
            End With
            Return mappings
        End Function
    End Class
End Namespace
