' Describes five fields of V_PARTICIPANTSUMMARY_FOODPACKAGE, one row per package item for a
' participant's StateWicId, and sorts them through the mappings' OrderBy list. No field passes
' True as the flag, has a generator or carries an audit tag.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
Public Class PrtFoodPackageListItemMapping
   Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings

        ' note that there is an underscore at the end, then mappings get initialized
        Dim mappings As New FieldMappings _
            With {.TableName = "V_PARTICIPANTSUMMARY_FOODPACKAGE"}

        Dim orderByClause As New OrderbyClause

        mappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataAccess.DataType.String, 8))

        mappings.Add(New FieldMapping("PrescriptionDate", "PrescriptionDate", False, "Date", DataAccess.DataType.Date, 0))

        ' Description allows up to 60 characters and UnitOFMeasure up to 3.
        mappings.Add(New FieldMapping("Description", "Description", False, "String", DataAccess.DataType.String, 60))

        mappings.Add(New FieldMapping("UnitOFMeasure", "UNITOFMEASURE", False, "String", DataAccess.DataType.String, 3))

        ' ItemQuantity is the only field tagged ForeignKey in this mapping.
        mappings.Add(New FieldMapping("ItemQuantity", "ITEMQUANTITY", False, "Int32", DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.ForeignKey))

        ' Sort fields.
        With mappings.OrderBy
            ' The entries are added in sequence, PrescriptionDate first and then Description, so
            ' items with the same prescription date are listed together.
            .Add("PrescriptionDate")
            .Add("Description")

            ' Done.
        End With

        Return mappings
    End Function
End Class
End Namespace
