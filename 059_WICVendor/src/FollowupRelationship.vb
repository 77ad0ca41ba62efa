' Holds a parent and a child follow-up activity id, the child's activity type code, an update
' record code and create and modify audit stamps. InitObject attaches FollowupRelationshipMapping
' to the base and loads it into FieldValues. It then sets each id and the type code to 0, each
' string to empty and each date to DateTime.MinValue. Verify is empty.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FollowupRelationship

    Inherits BusinessObject

#Region " Accessors "

    Private mParentFollowupActivityId As Integer

    Public Property ParentFollowupActivityId() As Integer
        Get
            Return mParentFollowupActivityId
        End Get
        Set(ByVal Value As Integer)
            mParentFollowupActivityId = Value
        End Set
    End Property

    Private mChildFollowupActivityId As Integer

    Public Property ChildFollowupActivityId() As Integer
        Get
            Return mChildFollowupActivityId
        End Get
        Set(ByVal Value As Integer)
            mChildFollowupActivityId = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer code, unlike the String UpdateRecordCode; nothing here checks it against the
    ''' child activity's stored type.
    ''' </summary>
    Private mChildFollowupActivityTypeCode As Integer

    Public Property ChildFollowupActivityTypeCode() As Integer
        Get
            Return mChildFollowupActivityTypeCode
        End Get
        Set(ByVal Value As Integer)
            mChildFollowupActivityTypeCode = Value
        End Set
    End Property

    Private mUpdateRecordCode As String

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Private mCreateUserId As String

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As DateTime

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As DateTime

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()

        ' The mappings must be assigned before FieldValues.Load, which reads MyBase.FieldMappings.
        MyBase.FieldMappings = FollowupRelationshipMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        ' Both ids start at 0, and nothing in this class stops the parent and child from holding
        ' the same id.
        mParentFollowupActivityId = 0
        mChildFollowupActivityId = 0
        mChildFollowupActivityTypeCode = 0
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' The empty body means Verify accepts any pair of ids, including zero or identical ones.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
