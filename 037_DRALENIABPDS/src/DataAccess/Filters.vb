' Combines Filter objects and nested Filters groups into one condition text joined by AND or OR.
' Two 1-based VB Collections run in parallel: the entries, and at the same position the comparer
' that joins each entry to the one before it, with ctNone kept for the first. ToString walks both
' lists together, and ToString(mappings) passes the mappings down so that nested groups resolve
' column names too.
Imports System.Text

Namespace DataAccess
    Public Class Filters
        Private mFilterList As Collection
        Private mComparerList As Collection


        ''' <summary>
        ''' Counts top-level entries only; a nested group counts as one.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.mFilterList.Count
            End Get
        End Property


        Public Overloads Sub Add(ByVal Filter As Filter, Optional ByVal Comparer As ComparerType = ComparerType.ctAnd)
            AddItem(Filter, Comparer)
        End Sub

        Public Overloads Sub Add(ByVal Filters As Filters, Optional ByVal Comparer As ComparerType = ComparerType.ctAnd)
            AddItem(Filters, Comparer)
        End Sub


        ''' <summary>
        ''' The index is 1-based, as in the underlying collections, unlike Item and CompareType,
        ''' which take 0-based indexes.
        ''' </summary>
        Public Sub Remove(ByVal index As Integer)

            If index <= Me.mFilterList.Count Then
                Me.mFilterList.Remove(index)
                Me.mComparerList.Remove(index)
            End If

            ' If we're removing the first filter, be sure to reset the operator on the
            ' second filter to be none
            If index = 1 AndAlso Me.mComparerList.Count > 0 Then
                ' Collection has no replace operation, so the new ctNone is inserted before
                ' position 1 and the old comparer, now at position 2, is removed.
                Me.mComparerList.Add(ComparerType.ctNone, , 1)
                Me.mComparerList.Remove(2)
            End If

        End Sub


        Public Sub Clear()
            InitObject()
        End Sub

        Public Overrides Function ToString() As String
            Dim i As Integer
            Dim [Operator] As Object
            Dim FilterBuilder As New StringBuilder

            ' Each entry is preceded by its comparer's AND or OR (nothing for the first one) and
            ' is wrapped in parentheses only when there are two or more entries: entries A and B
            ' joined by ctOr give ( A ) OR ( B ), while a single entry is written bare.
            For i = 1 To mFilterList.Count
                [Operator] = mComparerList.Item(i)

                If [Operator] = ComparerType.ctAnd Then
                    FilterBuilder.Append(" AND ")
                ElseIf [Operator] = ComparerType.ctOr Then
                    FilterBuilder.Append(" OR ")
                End If

                If (mFilterList.Count > 1) Then
                    FilterBuilder.Append("( ")
                End If
                ' ToString is overridable, so a Filter renders here without mappings and a nested
                ' Filters renders through this same method.
                FilterBuilder.Append(mFilterList.Item(i).ToString)
                If (mFilterList.Count > 1) Then
                    FilterBuilder.Append(" )")
                End If

            Next


            Return FilterBuilder.ToString

        End Function

        Public Overloads Function ToString(ByVal mappings As FieldMappings) As String
            Dim i As Integer
            Dim [Operator] As Object
            Dim FilterBuilder As New StringBuilder

            For i = 1 To mFilterList.Count
                [Operator] = mComparerList.Item(i)

                If [Operator] = ComparerType.ctAnd Then
                    FilterBuilder.Append(" AND ")
                ElseIf [Operator] = ComparerType.ctOr Then
                    FilterBuilder.Append(" OR ")
                End If

                If (mFilterList.Count > 1) Then
                    FilterBuilder.Append("( ")
                End If
                ' The same mappings are passed to nested groups, so column names resolve at every
                ' depth.
                If TypeOf mFilterList.Item(i) Is Filter Then
                    FilterBuilder.Append(CType(mFilterList.Item(i), Filter).ToString(mappings))
                Else
                    FilterBuilder.Append(CType(mFilterList.Item(i), Filters).ToString(mappings))
                End If
                If (mFilterList.Count > 1) Then
                    FilterBuilder.Append(" )")
                End If

            Next


            Return FilterBuilder.ToString
        End Function

        Private Sub AddItem(ByVal obj As Object, Optional ByVal Comparer As ComparerType = ComparerType.ctAnd)
            ' The first entry's comparer is forced to ctNone, whatever the caller passed, because
            ' nothing precedes it.
            mFilterList.Add(obj)
            If mFilterList.Count > 1 Then
                mComparerList.Add(Comparer)
            Else
                mComparerList.Add(ComparerType.ctNone)
            End If
        End Sub


        Private Sub InitObject()
            mFilterList = New Collection
            mComparerList = New Collection
        End Sub

        Public Function Item(ByVal index As Integer) As Filter
            ' Make the passed index zero-based, since the filterlist is
            ' 1-based
            Return CType(Me.mFilterList.Item(index + 1), Filter)
        End Function

        Friend Function CompareType(ByVal index As Integer) As ComparerType
            ' Make the passed index zero-based, since the filterlist is
            ' 1-based
            Return CType(Me.mComparerList.Item(index + 1), ComparerType)
        End Function

        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub
    End Class
End Namespace
