' Typed collection of ExternalVendor over BusinessObjectCollection, with a read-write default
' indexer.
Imports DraleNia.BPDS

Namespace WIC.Inventory
    Public Class ExternalVendors
        Inherits BusinessObjectCollection

#Region "Constructor"

        Public Sub New()
            MyBase.New()

        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Unlike the other typed collections in this set, this Item also has a setter that stores
        ''' straight into the base slot. Because the parameter is typed ExternalVendor, anything
        ''' written this way is a vendor or Nothing, so the getter's DirectCast cannot fail on it.
        ''' </summary>
        Default Public Shadows Property Item(ByVal index As Integer) As ExternalVendor
            Get
                Return DirectCast(MyBase.Item(index), ExternalVendor)
            End Get
            Set(ByVal value As ExternalVendor)
                MyBase.Item(index) = value
            End Set

        End Property


#End Region

    End Class

End Namespace
