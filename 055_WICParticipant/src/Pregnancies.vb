''' <summary>
''' Collection of Pregnancies
''' </summary>
''' <remarks></remarks>
Public Class Pregnancies
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

    ''' <summary>
    ''' Used for indexing the Pregnancies collection
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value>Pregnancy object</value>
    ''' <returns>Pregnancy object</returns>
    ''' <remarks></remarks>
    Default Public Overloads Property Item(ByVal index As Integer) As Pregnancy
        Get
            Return CType(MyBase.Item(index), Pregnancy)
        End Get
        Set(ByVal Value As Pregnancy)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the entry with the newest CreateDate, or Nothing when the collection is empty.
    ''' </summary>
    Public ReadOnly Property LatestPregnancy() As Pregnancy
        Get
            ' Index 0 is the latest only because of this descending sort, which runs on every read
            ' and reorders the list.
            Sort("CreateDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

            If Me.Count > 0 Then
                Return Me.Item(0)
            End If
            Return Nothing
        End Get
    End Property
#End Region

End Class
