''' <summary>
''' Defines a vendor price list header with vendor id, list date, user id and audit fields.
''' VendorPriceListItem adds a last-updated date, a staff member and a nested
''' VendorFoodPriceListItems collection, and VendorPriceListItems gives typed indexed access to
''' those items. Each class's constructor calls its InitObject override, which assigns its own field
''' mapping list from Mapping, loads FieldValues from it and resets the scalar fields.
''' VendorPriceList and VendorPriceListItem share no state; they are separate business objects with
''' overlapping property names.
''' </summary>
Public Class VendorPriceList
    Inherits DRALENIA.BPDS.BusinessObject

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Private mPriceListDate As Date
    Public Property PriceListDate() As Date
        Get
            Return Me.mPriceListDate
        End Get
        Set(ByVal Value As Date)
            Me.mPriceListDate = Value
        End Set
    End Property

    ''' <summary>
    ''' UserId is separate from CreateUserId and ModifyUserId, and InitObject blanks all three to
    ''' "".
    ''' </summary>
    Private mUserId As String
    Public Property UserId() As String
        Get
            Return Me.mUserId
        End Get
        Set(ByVal Value As String)
            Me.mUserId = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property
    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property
    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property

#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub


    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned first because the next line passes it to FieldValues.Load.
        Me.FieldMappings = Mapping.VendorPriceListMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mVendorId = ""
        ' Nothing stores Date.MinValue for PriceListDate here and for ModifyDate and CreateDate
        ' below.
        Me.mPriceListDate = Nothing
        Me.mUserId = ""
        Me.mModifyDate = Nothing
        Me.mCreateUserId = ""
        Me.mCreateDate = Nothing
        Me.mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region


End Class


''' <summary>
''' Its constructor sits before the fields. Member order in a VB class does not change when fields
''' are set, and there are no field initialisers here.
''' </summary>
Public Class VendorPriceListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        ' Runs the InitObject override declared at the end of this class.
        Me.InitObject()
    End Sub

#End Region
#Region "New Properties added"
    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Private mPriceListDate As Date
    Public Property PriceListDate() As Date
        Get
            Return Me.mPriceListDate
        End Get
        Set(ByVal Value As Date)
            Me.mPriceListDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Distinct from ModifyDate; both start at Date.MinValue after construction.
    ''' </summary>
    Private mLastUpdatedDate As Date
    Public Property LastUpdatedDate() As Date
        Get
            Return Me.mLastUpdatedDate
        End Get
        Set(ByVal Value As Date)
            Me.mLastUpdatedDate = Value
        End Set
    End Property
    ''' <summary>
    ''' A free-form string that starts as "" after construction.
    ''' </summary>
    Private mStaffMember As String
    Public Property StaffMember() As String
        Get
            Return Me.mStaffMember
        End Get
        Set(ByVal Value As String)
            Me.mStaffMember = Value
        End Set
    End Property

    ''' <summary>
    ''' InitObject does not assign this field, so after construction it is Nothing until the setter
    ''' stores a collection. Code reading VendorSurveyPriceListItems must allow for Nothing.
    ''' </summary>
    Private mVendorSurveyPriceListItems As VendorFoodPriceListItems
    Public Property VendorSurveyPriceListItems() As VendorFoodPriceListItems
        Get
            Return Me.mVendorSurveyPriceListItems
        End Get
        Set(ByVal Value As VendorFoodPriceListItems)
            Me.mVendorSurveyPriceListItems = Value
        End Set
    End Property


    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property
    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property
    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property
    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property


#End Region
    ''' <summary>
    ''' Resets the eight scalar fields but leaves mVendorSurveyPriceListItems untouched.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.VendorPriceListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mVendorId = ""
        Me.mPriceListDate = Nothing
        Me.mLastUpdatedDate = Nothing
        Me.mStaffMember = ""
        Me.mCreateUserId = ""
        Me.mCreateDate = Nothing
        Me.mModifyUserId = ""
        Me.mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class


Public Class VendorPriceListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Collection Interface "

    ''' <summary>
    ''' Shadows hides the base Item by name, so this typed indexer applies only through a
    ''' VendorPriceListItems reference. A base-typed reference reaches the base Item.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As VendorPriceListItem
        Get
            ' The stored element is cast to VendorPriceListItem, and an element of another type
            ' fails the cast.
            Return CType(MyBase.Item(index), VendorPriceListItem)
        End Get
        Set(ByVal Value As VendorPriceListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

End Class
