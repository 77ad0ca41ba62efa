' Builds a field mapping for the v_CorporateParent table of a typed dataset by copying each of its
' columns, not by listing fields by hand. A column added to that dataset table appears here
' without edits to this file.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class V_CorporateParentMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        Using ds As New dsCorporateParentAC
            With mapping
                .TableName = ds.v_CorporateParent.TableName

                ' Property and column names are the same string, and every column gets the same
                ' False flag and DataType.Byte. For a DateTime column, dc.DataType.Name yields
                ' "DateTime".
                For Each dc As DataColumn In ds.v_CorporateParent.Columns
                    .Add(New FieldMapping(dc.ColumnName, _
                                          dc.ColumnName, _
                                          False, _
                                          dc.DataType.Name, _
                                          DataType.Byte))
                Next

            End With
        End Using

        Return mapping
    End Function

End Class
End Namespace
