' Collection of MaterialCont objects that re-sorts itself by MaterialDate after each AddItem and
' can copy the contacts falling on one day into a new collection.
Imports DRALENIA.BPDS
Public Class MaterialConts
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Default Property Item(ByVal index As Integer) As MaterialCont
        Get
            Return CType(MyBase.Item(index), MaterialCont)
        End Get
        Set(ByVal Value As MaterialCont)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public Sub AddItem(ByVal cont As MaterialCont)
        Me.Add(cont)

        ' The whole collection is re-sorted on each add, which keeps it in ascending MaterialDate
        ' order.
        Me.Sort("MaterialDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
    End Sub

    Public Function FilterByMaterialDate(ByVal materialdate As Date) As MaterialConts
        Dim allConts As New MaterialConts
        Dim filtermaterialconts As New MaterialConts
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' Comparing a Date with Nothing tests for DateTime.MinValue, so that default date is
            ' rejected.
            If materialdate = Nothing Then
                Throw New Exception("Materialdate  is required. Operation cancelled.")
            End If

            'Assumes materialcont objects in collection are sorted by materialdate in ascending order
            For Each cont As MaterialCont In Me
                ' The loop tests every item against the one-day range, whatever the order.
                If (cont.MaterialDate >= materialdate And cont.MaterialDate < materialdate.AddDays(1)) _
                Then filtermaterialconts.AddItem(cont)
            Next

            Return filtermaterialconts

        Catch ex As Exception
            Throw ex
        Finally
            ' The Return value is already taken when Finally runs, so clearing filtermaterialconts
            ' here does not empty what the caller gets.
            filters = Nothing
            allConts = Nothing
            filtermaterialconts = Nothing
        End Try
    End Function

End Class
