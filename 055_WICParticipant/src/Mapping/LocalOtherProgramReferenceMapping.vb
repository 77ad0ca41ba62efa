' Builds the mapping of a local other-program reference's Identifier, Description and AgencyId
' properties to columns of the LCLOTHPROGRAM table.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Same table, key and fields as LocalOtherProgramReferenceListItemMapping. Neither mapping
''' includes any audit column.
''' </summary>
Public Class LocalOtherProgramReferenceMapping
    Inherits MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' Each call returns a fresh collection.
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "LCLOTHPROGRAM"
            ' OTHPROGRAMID is the only column passed True, which marks it as the key, and the only
            ' one given a field type.
            .Add(New FieldMapping("Identifier", "OTHPROGRAMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, FieldMapping.FieldTypeEnum.CymType))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 50))
            ' The last argument, 3 here and 50 above, sets the VARCHAR2 column length.
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 3))

        End With

        Return mappings
    End Function
End Class
End Namespace
