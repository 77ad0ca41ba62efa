' Represents one cross-reference row that pairs an address ID with a table name and key, an
' address type and an active flag, plus audit user and date fields. It can also carry a full
' Address object alongside. Most properties simply read and write their field, but the Address
' setter stores the result of the value's Copy method. InitObject attaches AddressCrossRefMapping,
' loads it into FieldValues and resets the scalar fields, and Verify accepts any values.
Namespace WIC.Common
Public Class AddressCrossRef
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "
    Private mAddressCrossRefID As Integer
    Private mTableName As String
    Private mTableKey As String
    Private mAddressID As Integer
    Private mAddressType As String
    ''' <summary>
    ''' Active is held as free text, not a Boolean, and no set of allowed values is enforced here.
    ''' </summary>
    Private mActive As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Kept separately from mAddressID: assigning an Address does not update AddressID, and
    ''' changing AddressID does not replace this object.
    ''' </summary>
    Private mAddress As Address
#End Region

#Region " Properties "
    Public Property AddressCrossRefID() As Integer
        Get
            Return mAddressCrossRefID
        End Get
        Set(ByVal Value As Integer)
            mAddressCrossRefID = Value
        End Set
    End Property
    Public Property TableName() As String
        Get
            Return mTableName
        End Get
        Set(ByVal Value As String)
            mTableName = Value
        End Set
    End Property
    Public Property TableKey() As String
        Get
            Return mTableKey
        End Get
        Set(ByVal Value As String)
            mTableKey = Value
        End Set
    End Property
    Public Property AddressID() As Integer
        Get
            Return mAddressID
        End Get
        Set(ByVal Value As Integer)
            mAddressID = Value
        End Set
    End Property
    Public Property AddressType() As String
        Get
            Return mAddressType
        End Get
        Set(ByVal Value As String)
            mAddressType = Value
        End Set
    End Property
    Public Property Active() As String
        Get
            Return mActive
        End Get
        Set(ByVal Value As String)
            mActive = Value
        End Set
    End Property
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
    Public Property Address() As Address
        Get
            Return mAddress
        End Get
        Set(ByVal Value As Address)
            ' Value must not be Nothing, because Copy is called on it. The getter then returns
            ' what Copy produced, not the object the caller passed in.
            mAddress = Value.Copy
        End Set
    End Property
#End Region

#Region " DRALENIA.BPDS.BusinessObject Overrides "
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Common.Mapping.AddressCrossRefMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        ' InitObject leaves mAddress untouched, so on a new object Address reads Nothing until a
        ' value is assigned.
        mAddressCrossRefID = 0
        mTableName = ""
        mTableKey = ""
        mAddressID = 0
        mAddressType = ""
        mActive = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub
    Public Overrides Sub Verify()
        'No verification at this time
    End Sub
#End Region

End Class
End Namespace
