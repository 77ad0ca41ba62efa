' Records one telephone call about a vendor: an integer id, the vendor key, the call date and
' free-text comments, plus audit fields. UserID and Type sit outside the mapped region and hold
' extra caller-side values. The constructor runs InitObject, which attaches the
' TelephoneCallMapping field list, loads FieldValues from it, and then defaults all ten fields,
' both mapped and unmapped, to 0, an empty string or DateTime.MinValue.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ExceptionHelper

Public Class TelephoneCall
    Inherits BusinessObject

#Region "Class members"

    ''' <summary>
    ''' Defaults to 0, which also covers a call that has not yet received an id.
    ''' </summary>
    Private mTelephoneCallId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' The call date defaults to DateTime.MinValue, so a call with no date set reports the earliest
    ''' DateTime value rather than Nothing.
    ''' </summary>
    Private mCallDate As DateTime
    Private mComments As String
    Private mCreateDate As DateTime
    Private mCreateUserId As String
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mUserID As String
    Private mType As String

#End Region

#Region "Class properties"

#Region "Mapped fields"

    Public Property TelephoneCallId() As Integer
        Get
            Return mTelephoneCallId
        End Get
        Set(ByVal Value As Integer)
            mTelephoneCallId = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property CallDate() As DateTime
        Get
            Return mCallDate
        End Get
        Set(ByVal Value As DateTime)
            mCallDate = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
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

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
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

#Region "Unmapped fields"

    ''' <summary>
    ''' Holds a string that is separate from CreateUserId and ModifyUserId; the class never copies
    ''' values between these fields.
    ''' </summary>
    Public Property UserID As String
        Get
            Return mUserID
        End Get
        Set(value As String)
            mUserID = value
        End Set
    End Property

    Public Property Type As String
        Get
            Return mType
        End Get
        Set(value As String)
            mType = value
        End Set
    End Property

#End Region

#End Region


    ''' <summary>
    ''' The constructor runs InitObject, so the mapping, the values list and the defaults all exist
    ''' as soon as the object is created.
    ''' </summary>
    Public Sub New()

        InitObject()
    End Sub
    ''' <summary>
    ''' The mapping is assigned before the FieldValues.Load call that reads it. Because this method
    ''' also resets mUserID and mType, calling it again on an existing object clears the unmapped
    ''' values as well.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Set field mappings
        MyBase.FieldMappings = Vendor.Mapping.TelephoneCallMapping.GetMappings
        ' Load field values list with mapped fields
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        ' Set the default values for all the class objects
        mTelephoneCallId = 0
        mVendorId = ""
        mCallDate = DateTime.MinValue
        mComments = ""
        mCreateDate = DateTime.MinValue
        mCreateUserId = ""
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
        mUserID = ""
        mType = ""
    End Sub

    ''' <summary>
    ''' No validation is performed, so a call with no vendor key or no date passes Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
