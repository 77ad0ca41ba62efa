Imports DRALENIA.BPDS

Namespace Global.WIC.FoodInstruments

    ''' <summary>
    ''' The rows of the average participants per formula type report.
    ''' </summary>
    Public Class AverageParticipantsPerFormulaItems
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As AverageParticipantsPerFormulaItem
            Get
                Return CType(MyBase.Item(index), AverageParticipantsPerFormulaItem)
            End Get
        End Property

        ''' <summary>
        ''' The items of the first table of the report query's result; empty without one.
        ''' </summary>
        Public Shared Function FromDataSet(ByVal ds As DataSet) As AverageParticipantsPerFormulaItems
            Dim items As New AverageParticipantsPerFormulaItems
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                For Each row As DataRow In ds.Tables(0).Rows
                    items.Add(AverageParticipantsPerFormulaItem.FromDataRow(row))
                Next
            End If
            Return items
        End Function

    End Class

End Namespace
