' Collects names for a GROUP BY clause and renders them in the order they were added.
Imports System.Text

Namespace DataAccess
    Public Class GroupbyClause
        Private _GroupList As Collection

        Public Sub Add(ByVal PropertyName As String)
            ' Names are written exactly as given; they are not looked up in any FieldMappings.
            _GroupList.Add(PropertyName)
        End Sub

        Public Sub Clear()
            InitObject()
        End Sub

        Public Overrides Function ToString() As String
            Dim i As Integer
            Dim GroupString As New StringBuilder

            ' No names yield an empty string, so callers can append the result unconditionally;
            ' names A and B yield " group by  A  , B ", padded with spaces.
            If _GroupList.Count > 0 Then
                GroupString.Append(" group by ")

                For i = 1 To _GroupList.Count

                    If i > 1 Then
                        GroupString.Append(" ,")
                    End If
                    GroupString.Append(" ")
                    GroupString.Append(_GroupList(i).ToString)
                    GroupString.Append(" ")


                Next

                Return GroupString.ToString
            Else
                Return ""
            End If

        End Function


        Private Sub InitObject()
            _GroupList = New Collection
        End Sub

        Public Sub New()
            InitObject()
        End Sub
    End Class

End Namespace
