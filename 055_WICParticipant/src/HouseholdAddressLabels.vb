' Collection of HouseholdAddressLabel objects with a typed default Item and a read-only property
' that builds a new collection filtered on HouseholdId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping
Imports WIC.Common

Public Class HouseholdAddressLabels
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As HouseholdAddressLabel
        Get
            Return CType(MyBase.Item(index), HouseholdAddressLabel)
        End Get
        Set(ByVal Value As HouseholdAddressLabel)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public ReadOnly Property GetDistinctHouseholdLabels() As HouseholdAddressLabels
        Get
            Dim objs As New HouseholdAddressLabels
            '  Get each distinct hh only once
            Dim treeHouseholdFilters As New Filters

            For Each hh As HouseholdAddressLabel In Me
                ' A fresh Filters on each pass keeps the test to the current HouseholdId alone,
                ' instead of piling earlier ids into it.
                treeHouseholdFilters = New Filters
                treeHouseholdFilters.Add(New Filter("HouseholdId", OperatorType.Equal, hh.HouseholdId), ComparerType.And)

                ' Each read of the property rebuilds the result; a label is added only when
                ' objs.Contains returns False for its HouseholdId filter, and labels keep their
                ' list order.
                If Not objs.Contains(treeHouseholdFilters) Then
                    objs.Add(hh)
                End If
            Next

            Return objs
        End Get
    End Property
End Class
