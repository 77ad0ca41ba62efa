' Holds one member image record as a mapped business object: a state WIC id, a document image type
' code, comments, the image contents as a string, an image type and create/modify audit fields.
' InitObject ties the object to MemberImageMapping and loads field values from it. It then blanks
' every backing field, so after it runs each string is empty and each date is Date.MinValue. The
' properties store and return their fields with no checks.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping
<Serializable()> _
Public Class MemberImage
    Inherits BusinessObject
#Region "Declaration"
    Private mStateWicId As String
    Private mAddedDate As Date
    Private mDocumentImageTypeCd As String
    Private mComments As String
    ''' <summary>
    ''' Contents is a String, so image data passes through this object as text, and this class
    ''' neither encodes nor decodes it.
    ''' </summary>
    Private mContents As String
    Private mImageType As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Property"

 
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property
    Public Property AddedDate() As Date
        Get
            Return mAddedDate
        End Get
        Set(ByVal value As Date)
            mAddedDate = value
        End Set
    End Property
    Public Property DocumentImageTypeCd() As String
        Get
            Return mDocumentImageTypeCd
        End Get
        Set(ByVal value As String)
            mDocumentImageTypeCd = value
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal value As String)
            mComments = value
        End Set
    End Property
    Public Property Contents() As String
        Get
            Return mContents
        End Get
        Set(ByVal value As String)
            mContents = value
        End Set
    End Property
    Public Property ImageType() As String
        Get
            Return mImageType
        End Get
        Set(ByVal value As String)
            mImageType = value
        End Set
    End Property
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property
#End Region


#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Base Method Override"
    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before FieldValues.Load because Load is handed that property;
        ' swapping the two lines would load whatever mappings the object held before.
        FieldMappings = MemberImageMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mStateWicId = ""
        ' Assigning Nothing to a Date gives Date.MinValue, which this class uses as the value of
        ' an unset date.
        mAddedDate = Nothing
        mDocumentImageTypeCd = ""
        mComments = ""
        mContents = ""
        mImageType = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub
    ''' <summary>
    ''' Verify adds no checks of its own for this object.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
