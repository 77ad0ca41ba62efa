' Holds one external vendor: id, name, type, a two-line mailing address with city, state code and
' ZIP, a telephone number, a contact name, and create and modify audit stamps. New calls the base
' constructor and then InitObject. InitObject binds ExternalVendorMapping's field mappings and
' resets every field, so a new vendor has id zero, empty text everywhere and Date.MinValue for
' both dates. No setter validates or reformats its input: values are stored and returned exactly
' as given.
Imports DRALENIA.BPDS
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
    Public Class ExternalVendor
        Inherits BusinessObject

#Region "Member Variables"

        Private mExternalVendorId As Int32
        Private mName As String
        Private mType As String
        ''' <summary>
        ''' The address lines, city, state code and ZIP are separate strings with no format or
        ''' length checks. Any text, including empty, is accepted, and the second line is simply
        ''' empty when unused.
        ''' </summary>
        Private mMailingAddress1 As String
        Private mMailingAddress2 As String
        Private mMailingCity As String
        Private mMailingStateCode As String
        ''' <summary>
        ''' ZIP is held as a String rather than a number, so leading zeros and a hyphenated
        ''' extension are kept as entered.
        ''' </summary>
        Private mMailingZipCode As String
        ''' <summary>
        ''' Telephone is free text. No digits are stripped or punctuation added on set or get.
        ''' </summary>
        Private mTelephone As String
        Private mContactName As String

        ''' <summary>
        ''' Audit fields are only stored here. Nothing in this class fills CreateUserId, CreateDate,
        ''' ModifyUserId or ModifyDate automatically, so they keep whatever the caller assigns.
        ''' </summary>
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date

#End Region


#Region "Properties"


        ''' <summary>
        ''' Zero after construction. A nonzero id appears only once something assigns one.
        ''' </summary>
        Public Property ExternalVendorId() As Int32
            Get
                Return mExternalVendorId
            End Get
            Set(ByVal Value As Int32)
                mExternalVendorId = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property

        Public Property Type() As String
            Get
                Return mType
            End Get
            Set(ByVal Value As String)
                mType = Value
            End Set
        End Property

        Public Property MailingAddress1() As String
            Get
                Return mMailingAddress1
            End Get
            Set(ByVal Value As String)
                mMailingAddress1 = Value
            End Set
        End Property

        Public Property MailingAddress2() As String
            Get
                Return mMailingAddress2
            End Get
            Set(ByVal Value As String)
                mMailingAddress2 = Value
            End Set
        End Property

        Public Property MailingCity() As String
            Get
                Return mMailingCity
            End Get
            Set(ByVal Value As String)
                mMailingCity = Value
            End Set
        End Property

        Public Property MailingStateCode() As String
            Get
                Return mMailingStateCode
            End Get
            Set(ByVal Value As String)
                mMailingStateCode = Value
            End Set
        End Property

        Public Property MailingZipCode() As String
            Get
                Return mMailingZipCode
            End Get
            Set(ByVal Value As String)
                mMailingZipCode = Value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return mTelephone
            End Get
            Set(ByVal Value As String)
                mTelephone = Value
            End Set
        End Property

        Public Property ContactName() As String
            Get
                Return mContactName
            End Get
            Set(ByVal Value As String)
                mContactName = Value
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


#End Region

#Region "Constructor"

        Public Sub New()
            MyBase.New()
            InitObject()

        End Sub

#End Region

#Region "Methods"


        ''' <summary>
        ''' Called from New after the base constructor. FieldMappings is set before
        ''' FieldValues.Load, which receives it as its argument; reversing the order would load from
        ''' a stale mapping set.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = ExternalVendorMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mExternalVendorId = 0
            ' String.Empty rather than Nothing means callers can read Length or concatenate any
            ' text property of a new vendor without a null check.
            mName = String.Empty
            mType = String.Empty
            mMailingAddress1 = String.Empty
            mMailingAddress2 = String.Empty
            mMailingCity = String.Empty
            mMailingStateCode = String.Empty
            mMailingZipCode = String.Empty
            mTelephone = String.Empty
            mContactName = String.Empty
            mCreateUserId = String.Empty
            ' Date.MinValue marks an unset audit date because a Date cannot hold Nothing.
            mCreateDate = Date.MinValue
            mModifyUserId = String.Empty
            mModifyDate = Date.MinValue
        End Sub

        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

End Namespace
