' Holds one manufacturer: an id, a name, mailing and shipping addresses split into lines, city,
' state and zip, telephone and contact numbers as Decimal, a fax number and contact name as text,
' and create and modify stamps. New runs InitObject, which loads values from ManufacturerMapping
' and then clears all twenty backing fields. Manufacturers gives indexed reads and writes typed as
' Manufacturer.
Namespace WIC.Inventory
''' <summary>
''' Verify has an empty body, so no field, not even the name, must be set before a save; the setters
''' store whatever they are given.
''' </summary>
Public Class Manufacturer
    Inherits DRALENIA.BPDS.BusinessObject


    Private mManufacturerId As Integer
    Public Property ManufacturerId() As Integer
        Get
            Return mManufacturerId
        End Get
        Set(ByVal value As Integer)
            mManufacturerId = value
        End Set
    End Property

    Private mName As String
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Private mMailingAddress1 As String
    Public Property MailingAddress1() As String
        Get
            Return mMailingAddress1
        End Get
        Set(ByVal value As String)
            mMailingAddress1 = value
        End Set
    End Property

    Private mMailingAddress2 As String
    Public Property MailingAddress2() As String
        Get
            Return mMailingAddress2
        End Get
        Set(ByVal value As String)
            mMailingAddress2 = value
        End Set
    End Property

    Private mMailingCity As String
    Public Property MailingCity() As String
        Get
            Return mMailingCity
        End Get
        Set(ByVal value As String)
            mMailingCity = value
        End Set
    End Property

    ''' <summary>
    ''' The mailing side uses MailingState while the shipping side uses ShippingStateCode; both are
    ''' plain strings with no format check.
    ''' </summary>
    Private mMailingState As String
    Public Property MailingState() As String
        Get
            Return mMailingState
        End Get
        Set(ByVal value As String)
            mMailingState = value
        End Set
    End Property

    Private mMailingZipCode As String
    Public Property MailingZipCode() As String
        Get
            Return mMailingZipCode
        End Get
        Set(ByVal value As String)
            mMailingZipCode = value
        End Set
    End Property

    Private mShippingAddress1 As String
    Public Property ShippingAddress1() As String
        Get
            Return mShippingAddress1
        End Get
        Set(ByVal value As String)
            mShippingAddress1 = value
        End Set
    End Property

    Private mShippingAddress2 As String
    Public Property ShippingAddress2() As String
        Get
            Return mShippingAddress2
        End Get
        Set(ByVal value As String)
            mShippingAddress2 = value
        End Set
    End Property

    Private mShippingCity As String
    Public Property ShippingCity() As String
        Get
            Return mShippingCity
        End Get
        Set(ByVal value As String)
            mShippingCity = value
        End Set
    End Property


    Private mShippingStateCode As String
    Public Property ShippingStateCode() As String
        Get
            Return Me.mShippingStateCode
        End Get
        Set(ByVal value As String)
            Me.mShippingStateCode = value
        End Set
    End Property

    Private mShippingZipCode As String
    Public Property ShippingZipCode() As String
        Get
            Return mShippingZipCode
        End Get
        Set(ByVal value As String)
            mShippingZipCode = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal on both sides, as ContactTelephone, so a ten-digit number fits.
    ''' </summary>
    Private mTelephone As Decimal
    ''' <summary>
    ''' As a number, it keeps no leading zeros or separators, so a value typed with dashes must be
    ''' reduced to digits before it can be assigned.
    ''' </summary>
    Public Property Telephone() As Decimal
        Get
            Return mTelephone
        End Get
        Set(ByVal value As Decimal)
            mTelephone = value
        End Set
    End Property

    ''' <summary>
    ''' FaxNumber is a String, unlike Telephone, so it keeps whatever text it is given, punctuation
    ''' included.
    ''' </summary>
    Private mFaxNumber As String
    Public Property FaxNumber() As String
        Get
            Return mFaxNumber
        End Get
        Set(ByVal value As String)
            mFaxNumber = value
        End Set
    End Property

    Private mContactName As String
    Public Property ContactName() As String
        Get
            Return mContactName
        End Get
        Set(ByVal value As String)
            mContactName = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal on both sides, as Telephone, so it accepts values beyond Integer range.
    ''' </summary>
    Private mContactTelephone As Decimal
    Public Property ContactTelephone() As Decimal
        Get
            Return mContactTelephone
        End Get
        Set(ByVal value As Decimal)
            mContactTelephone = value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal value As String)
            Me.mCreateUserId = value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal value As Date)
            Me.mCreateDate = value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal value As String)
            Me.mModifyUserId = value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal value As Date)
            Me.mModifyDate = value
        End Set
    End Property


#Region " Constructors "

    ''' <summary>
    ''' Runs the override below, so a new Manufacturer starts with every string empty and both
    ''' numbers at zero.
    ''' </summary>
    Public Sub New()
        Me.InitObject()
    End Sub

#End Region

#Region " Overridden methods "

    ''' <summary>
    ''' Initialize an instance
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' FieldMappings must be set before Load reads it.
        Me.FieldMappings = Mapping.ManufacturerMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' Each of the twenty backing fields is reset after Load, in declaration order. A field
        ' added above also needs a line here, or it keeps its language default, which for a String
        ' is Nothing.
        mManufacturerId = 0
        mName = String.Empty
        mMailingAddress1 = String.Empty
        mMailingAddress2 = String.Empty
        mMailingCity = String.Empty
        mMailingState = String.Empty
        mMailingZipCode = String.Empty
        mShippingAddress1 = String.Empty
        mShippingAddress2 = String.Empty
        mShippingCity = String.Empty
        mShippingStateCode = String.Empty
        mShippingZipCode = String.Empty
        ' System.Decimal.Zero is 0D, and both telephone fields start there.
        mTelephone = System.Decimal.Zero
        mFaxNumber = String.Empty
        mContactName = String.Empty
        mContactTelephone = System.Decimal.Zero
        mCreateUserId = String.Empty
        ' Date.MinValue equals the default of an unset Date; these stamps stay there until
        ' assigned.
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Verify that this object would be able to save against the db
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class Manufacturers
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Reads cast the base element with CType, which throws InvalidCastException for another type.
    ''' Writes go straight to the base indexer.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As Manufacturer
        Get
            Return CType(MyBase.Item(index), Manufacturer)
        End Get
        Set(ByVal value As Manufacturer)
            ' This setter accepts only a Manufacturer or Nothing, and CType of Nothing yields
            ' Nothing, so the getter never fails on an element written here.
            MyBase.Item(index) = value
        End Set
    End Property

End Class
End Namespace
