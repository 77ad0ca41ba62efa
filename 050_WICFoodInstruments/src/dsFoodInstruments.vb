' Adds a lookup to the category table that returns the first row matching both category and
' subcategory, or Nothing if none match.
Partial Class dsFoodInstruments


    Partial Class EbtCatSubcatsDataTable


        Public Function GetRowByCatSubcat(Cat As String, Subcat As String) As EbtCatSubcatsRow
            Dim rows = From dt As EbtCatSubcatsRow In Me
                       Where dt.Field(Of String)("Cat") = Cat AndAlso dt.Field(Of String)("Subcat") = Subcat
            ' The query is deferred, so Count and First each scan the table again.
            If rows.Count = 0 Then
                Return Nothing
            Else
                Return rows.First
            End If
        End Function

    End Class

End Class
