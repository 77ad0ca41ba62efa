' Describes one store type: an integer id, a description and a vendor type code, plus audit fields
' for creation and last change. The properties pass values straight through to their private
' fields. The constructor calls InitObject at once, so a new instance already has the
' StoreTypeMapping field list, a FieldValues list loaded from that mapping, and every field reset
' to 0, an empty string or DateTime.MinValue.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ExceptionHelper

Public Class StoreType
    Inherits BusinessObject

#Region "Class members"

    ''' <summary>
    ''' An integer id defaults to 0, so a value of 0 cannot be told apart from an id that was never
    ''' assigned.
    ''' </summary>
    Private mStoreTypeId As Integer
    Private mDescription As String
    Private mVendorTypeCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region "Class properties"

#Region "Mapped fields"

    Public Property StoreTypeId() As Integer
        Get
            Return mStoreTypeId
        End Get
        Set(ByVal Value As Integer)
            mStoreTypeId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property VendorTypeCode() As String
        Get
            Return mVendorTypeCode
        End Get
        Set(ByVal Value As String)
            mVendorTypeCode = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


#End Region

#End Region


    ''' <summary>
    ''' Calling InitObject here means the mapping and the defaults are in place before any property
    ''' is read.
    ''' </summary>
    Public Sub New()


        InitObject()
    End Sub
    ''' <summary>
    ''' The mapping is assigned first because FieldValues.Load is given FieldMappings as its
    ''' argument.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Set field mappings
        MyBase.FieldMappings = Vendor.Mapping.StoreTypeMapping.GetMappings

        ' Load field values list with mapped fields
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        ' Set the default values for all the class objects
        mStoreTypeId = 0
        mDescription = ""
        mVendorTypeCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' No checks run here, so a StoreType with an empty description or code passes Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
