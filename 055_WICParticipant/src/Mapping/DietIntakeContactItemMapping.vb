' Reads contact items from the view V_DICONTACT_ITEMS. It exposes the contact date, an age
' category description, the category id and the WIC status. No field is flagged True or tagged
' Key.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DietIntakeContactItemMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "V_DICONTACT_ITEMS"

                .Add(New FieldMapping("ContactDate", "CONTACTDATE", False, "Date", DataType.Date, 0))
                ' The Description property is filled from a column named AgeCategory, not
                ' DESCRIPTION.
                .Add(New FieldMapping("Description", "AgeCategory", False, "String", DataType.String, 30))
                ' Here AgeCategoryId is typed as a one-character String, whereas
                ' DietIntakeAgeCategoryMapping types the same property as Int32.
                .Add(New FieldMapping("AgeCategoryId", "agecategoryid", False, "String", DataType.String, 1))
                .Add(New FieldMapping("WicStatusCode", "Wicstatus", False, "String", DataType.String, 1))


            End With

            Return mappings
        End Function

    End Class


End Namespace
