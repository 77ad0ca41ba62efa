' Holds the field mappings of one table, keyed by property name, together with the table and
' sequence names and the order-by and group-by clauses used when building that table's SQL.
' Filter.ToString reads mappings back by name, and FieldValues.Load reads them by position.
Imports DRALENIA.BPDS.DataAccess

Namespace DataAccess
    Public Class FieldMappings
        Inherits System.Collections.Specialized.NameObjectCollectionBase

        'Specify the table's Name and Sequence Name
        Public TableName As String = ""
        Public SequenceName As String = ""
        Public OrderBy As New OrderbyClause
        Public Groupby As New GroupbyClause


        Public Sub Add(ByVal obj As FieldMapping)
            ' The base collection accepts a second entry with the same key; a later lookup by name
            ' then finds the first.
            BaseAdd(obj.PropertyName, obj)
        End Sub

        Public Sub Clear()
            MyBase.BaseClear()
        End Sub

        ''' <summary>
        ''' Returns Nothing for an unknown name, which Filter treats as a signal to use the
        ''' attribute itself as the column. The parameterless base collection compares keys without
        ''' regard to case.
        ''' </summary>
        Public Function Item(ByVal key As String) As FieldMapping
            Return CType(BaseGet(key), FieldMapping)
        End Function

        Public Function Item(ByVal index As Integer) As FieldMapping
            Return CType(BaseGet(index), FieldMapping)
        End Function

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Restores only TableName and SequenceName beside the base data; OrderBy and Groupby get
        ''' fresh, empty clauses from their initializers.
        ''' </summary>
        Public Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.TableName = info.GetString("TableName")
            Me.SequenceName = info.GetString("SequenceName")
        End Sub

        Public Overrides Sub GetObjectData(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
            MyBase.GetObjectData(info, context)
            info.AddValue("TableName", TableName)
            info.AddValue("SequenceName", SequenceName)
        End Sub
    End Class

End Namespace
