' Builds an ORDER BY clause from names and sort directions held in two parallel 1-based
' collections, where the i-th direction belongs to the i-th name.
Imports System.Text

Namespace DataAccess
Public Class OrderbyClause
    Private _SortList As Collection
    Private _OrderList As Collection

    Public Sub Add(ByVal PropertyName As String, Optional ByVal Order As SortDirection = SortDirection.sdAscending)
        ' Both lists grow together, which keeps each name aligned with its direction; names are
        ' used as given.
        _SortList.Add(PropertyName)
        _OrderList.Add(Order)
    End Sub

    Public Sub Clear()
        InitObject()
    End Sub


    Public Overrides Function ToString() As String
        Dim i As Integer
        Dim OrderString As New StringBuilder

        ' Empty lists give "". Otherwise, A ascending followed by B descending renders as order by
        ' A , B DESC with extra padding; ascending adds only a space, since ascending is SQL's
        ' default order.
        If _SortList.Count > 0 Then
            OrderString.Append(" order by ")

            For i = 1 To _SortList.Count
                If i > 1 Then
                    OrderString.Append(" ,")
                End If
                OrderString.Append(" ")
                OrderString.Append(_SortList(i).ToString)
                OrderString.Append(" ")

                Select Case _OrderList(i)
                    Case SortDirection.sdAscending
                        OrderString.Append(" ")
                    Case SortDirection.sdDescending
                        OrderString.Append(" DESC ")
                End Select
            Next

            Return OrderString.ToString
        Else
            Return ""
        End If

    End Function


    Private Sub InitObject()
        _SortList = New Collection
        _OrderList = New Collection
    End Sub

    Public Sub New()
        InitObject()
    End Sub

End Class
End Namespace
