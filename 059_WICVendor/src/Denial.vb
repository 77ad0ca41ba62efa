' Defines a denial record and its list of reasons as business objects, plus typed collections of
' each. Denial and DenialReason each set FieldMappings from their own mapping class in InitObject,
' load FieldValues from those mappings, and then reset their scalar fields to an empty string or
' the type's default value. A Denial owns a DenialReasons collection, which its constructor
' creates and which is exposed through Reasons. DenialReasons and Denials wrap
' BusinessObjectCollection with an indexer that casts stored items back to the element type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

#Region "Denial"
Public Class Denial
    Inherits BusinessObject

#Region "Constructors"
    'Default constructor
    Public Sub New()
        ' The collection is created here rather than in InitObject, so InitObject never replaces
        ' it and a new Denial starts with a non-null Reasons.
        mReasons = New DenialReasons()
    End Sub

#End Region

#Region " Properties "
    Private mDenialId As System.Int32
    Private mVendorId As System.String
    Private mFinalDate As System.DateTime
    Private mFirstLetterSentDate As System.DateTime
    Private mUpdateRecordCode As System.String
    Private mCreateUserId As System.String
    Private mCreateDate As System.DateTime
    Private mModifyUserId As System.String
    Private mModifyDate As System.DateTime
    ''' <summary>
    ''' Unlike every other field in this class, this collection is not reset by InitObject.
    ''' </summary>
    Private mReasons As DenialReasons

    Public Property Reasons() As DenialReasons
        Get
            Return mReasons
        End Get
        Set(ByVal value As DenialReasons)
            ' Nothing is accepted here, and the getter then returns Nothing, so callers cannot
            ' assume Reasons is always set.
            mReasons = value
        End Set
    End Property

    Public Property DenialId() As System.Int32
        Get
            Return mDenialId
        End Get
        Set(ByVal Value As System.Int32)
            mDenialId = Value
        End Set
    End Property

    Public Property VendorId() As System.String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As System.String)
            mVendorId = Value
        End Set
    End Property

    Public Property FinalDate() As System.DateTime
        Get
            Return mFinalDate
        End Get
        Set(ByVal Value As System.DateTime)
            mFinalDate = Value
        End Set
    End Property

    Public Property FirstLetterSentDate() As System.DateTime
        Get
            Return mFirstLetterSentDate
        End Get
        Set(ByVal Value As System.DateTime)
            mFirstLetterSentDate = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As System.String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As System.String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property CreateUserId() As System.String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As System.String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As System.DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As System.DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As System.String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As System.String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As System.DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As System.DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, because Load reads FieldMappings;
        ' swapping these two lines would load from whatever FieldMappings held before.
        FieldMappings = Mapping.DenialMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' Assigning Nothing to a value type gives its default, so mDenialId becomes 0 and each
        ' DateTime field becomes DateTime.MinValue.
        mDenialId = Nothing
        ' Strings get "" rather than Nothing, so reading VendorId or the user id properties after
        ' InitObject returns an empty string rather than a null reference.
        mVendorId = ""
        mFinalDate = Nothing
        mFirstLetterSentDate = Nothing
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

#End Region

    Public Overrides Sub Verify()
    End Sub

End Class
#End Region

#Region "DenialReason"
Public Class DenialReason
    Inherits BusinessObject

#Region "Constructors"
    'Default constructor
    Public Sub New()
        ' Calls the parameterless base constructor explicitly; the Denial constructor reaches the
        ' same base constructor implicitly.
        MyBase.New()
    End Sub

#End Region

#Region " Properties "
    Private mDenialId As System.Int32
    Private mReason As System.String
    Private mUpdatedRecordCode As System.String
    Private mCreateUserId As System.String
    Private mCreateDate As System.DateTime
    Private mModifyUserId As System.String
    Private mModifyDate As System.DateTime

    Public Property DenialId() As System.Int32
        Get
            Return mDenialId
        End Get
        Set(ByVal Value As System.Int32)
            mDenialId = Value
        End Set
    End Property

    Public Property Reason() As System.String
        Get
            Return mReason
        End Get
        Set(ByVal Value As System.String)
            mReason = Value
        End Set
    End Property

    Public Property UpdatedRecordCode() As System.String
        Get
            Return mUpdatedRecordCode
        End Get
        Set(ByVal Value As System.String)
            mUpdatedRecordCode = Value
        End Set
    End Property

    Public Property CreateUserId() As System.String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As System.String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As System.DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As System.DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As System.String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As System.String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As System.DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As System.DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()
        ' This follows the same order as Denial: the DenialReason mappings must be in place before
        ' FieldValues loads from them.
        FieldMappings = Mapping.DenialReasonMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' These are the same defaults Denial uses: 0 for the id and DateTime.MinValue for both
        ' dates.
        mDenialId = Nothing
        mReason = ""
        mUpdatedRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub
#End Region

    Public Overrides Sub Verify()
    End Sub

End Class
#End Region

#Region "DenialReasons"
Public Class DenialReasons
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Overloads hides the base indexer with the same signature, so callers get a DenialReason
    ''' without casting it themselves.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Int32) As DenialReason
        Get
            ' DirectCast requires the stored item to be a DenialReason or a type derived from it;
            ' any other object in the base collection throws InvalidCastException here instead of
            ' returning Nothing.
            Return DirectCast(MyBase.Item(index), DenialReason)
        End Get
        Set(ByVal Value As DenialReason)
            ' The parameter type ensures that only DenialReason values can be stored through this
            ' indexer.
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
#End Region

#Region "Denials"
Public Class Denials
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Int32) As Denial
        Get
            ' The same cast rule applies as in DenialReasons: a stored item that is not a Denial
            ' makes this getter throw InvalidCastException.
            Return DirectCast(MyBase.Item(index), Denial)
        End Get
        Set(ByVal Value As Denial)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
#End Region
