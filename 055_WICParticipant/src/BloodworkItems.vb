' Holds a participant's Bloodwork results and picks one out of them. A typed Item indexer casts
' base entries to Bloodwork. Each lookup first calls Sort on the collection itself by ResultDate,
' newest first, and then reads by position. The collection is left in that order after the call.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class BloodworkItems
    Inherits BusinessObjectCollection

    Public Overloads Property Item(ByVal index As Integer) As Bloodwork
        Get
            Return (CType(MyBase.Item(index), Bloodwork))
        End Get
        Set(ByVal Value As Bloodwork)
            MyBase.Item(index) = Value
        End Set
    End Property

    ' returns the newest bloodwork taken for the certification or within 60 days before it started
    Public Function MostRecent(ByVal certificationStartDate As DateTime) As Bloodwork
        ' The loop below relies on this order, so the first match it finds is the newest
        ' qualifying result.
        Sort("ResultDate", SortDirection.Descending)

        For Each bloodworkItem As Bloodwork In Me
            ' Example: a start at midnight on day 100 gives a cutoff of midnight on day 40. A
            ' result at exactly that moment fails the strict >, unless its CertStartDate equals
            ' the start. Any result after day 40, including ones after the start, passes.
            If bloodworkItem.CertStartDate = certificationStartDate Or bloodworkItem.ResultDate > certificationStartDate.AddDays(-60) Then
                Return bloodworkItem
            End If
        Next

        ' Nothing when no item qualifies, including when the collection is empty.
        Return Nothing
    End Function

    Public Function MostRecent() As Bloodwork
        If Count > 0 Then
            Sort("ResultDate", SortDirection.Descending)
            ' After the descending sort, position 0 holds the latest ResultDate.
            Return Item(0)
        End If

        Return Nothing
    End Function

    ' combines the latest lead and hemoglobin/hematocrit results taken since the certification start date
    Public Function MostRecentInCertPeriod(ByVal certStartDate As DateTime) As Bloodwork
        If Count > 0 Then
            Sort("ResultDate", SortDirection.Descending)

            Dim result As Bloodwork
            Dim hematocrit, hemoglobin As Decimal
            Dim lead As Integer = 0
            hemoglobin = 0
            hematocrit = 0
            Dim statusCode As String = Nothing

            ' Walks from the end of the descending list, which is oldest to newest. Each later
            ' qualifying result overwrites the earlier one, leaving the newest non-zero lead and
            ' the newest hemoglobin/hematocrit pair.
            For index As Integer = Count - 1 To 0 Step -1
                If Item(index).ResultDate >= certStartDate Then
                    If Item(index).Lead > 0 Then
                        lead = Item(index).Lead
                    End If

                    If Item(index).Hemoglobin > 0 OrElse Item(index).Hematocrit > 0 Then
                        hemoglobin = Item(index).Hemoglobin
                        hematocrit = Item(index).Hematocrit
                        ' The status code is only ever taken from the same result as the
                        ' hemoglobin and hematocrit, never from a lead-only result.
                        statusCode = Item(index).WicStatusCode
                    End If
                End If
            Next

            ' A new Bloodwork that carries only these four values. If items exist but none is on
            ' or after certStartDate, it holds zeros and a Nothing status.
            result = New Bloodwork()
            result.Lead = lead
            result.Hemoglobin = hemoglobin
            result.Hematocrit = hematocrit
            result.WicStatusCode = statusCode
            Return result
        End If

        Return Nothing
    End Function

End Class
