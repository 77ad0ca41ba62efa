''' <summary>
''' Holds a vendor id, two owner name strings and a creation timestamp as a BPDS business object,
''' and VendorOwnerListItems gives typed indexed access to a collection of them. The constructor
''' calls InitObject, which loads FieldValues from Mapping.VendorOwnerListItemMapping and sets the
''' names and id to "" and CreateDate to DateTime.MinValue.
''' </summary>
Public Class VendorOwnerListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Vendor_Owner Properties "

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Private mOwnerName1 As String
    Public Property OwnerName1() As String
        Get
            Return Me.mOwnerName1
        End Get
        Set(ByVal Value As String)
            Me.mOwnerName1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as "" like OwnerName1, so an unused second name reads as empty rather than Nothing.
    ''' </summary>
    Private mOwnerName2 As String
    Public Property OwnerName2() As String
        Get
            Return Me.mOwnerName2
        End Get
        Set(ByVal Value As String)
            Me.mOwnerName2 = Value
        End Set
    End Property

    Private mCreateDate As DateTime
    Public Property CreateDate() As DateTime
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

#End Region

#Region " Base Overrides "


    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is set before FieldValues.Load so that the load receives this type's list.
        Me.FieldMappings = Mapping.VendorOwnerListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mVendorId = ""
        Me.mOwnerName1 = ""
        Me.mOwnerName2 = ""
        Me.mCreateDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class VendorOwnerListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorOwnerListItem
        Get
            Return CType(MyBase.Item(index), VendorOwnerListItem)
        End Get
        Set(ByVal Value As VendorOwnerListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
