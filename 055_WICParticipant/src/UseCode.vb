' Holds one coded value under a caption (value id, caption id, description, in-use flag, agency,
' sort value and audit fields) as a business object. InitObject loads field values only when
' mappings are already set, then resets each member to an empty, zero or Nothing default. The
' read-only DisplayDescription, DescriptionAndValueID and IsInUseText properties derive display
' text from the stored fields and keep no state of their own.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class UseCode
    Inherits BusinessObject

#Region " Class Member Declarations "
    Private mValueId As Integer
    Private mCaptionId As Integer
    Private mDescription As String
    Private mIsInUse As Boolean
    Private mAgencyId As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Stored and returned as set; nothing in this class orders by it.
    ''' </summary>
    Private mSortValue As Integer
#End Region

#Region "New Methods"
    Public Property ValueId() As Integer
        Get
            Return mValueId
        End Get
        Set(ByVal Value As Integer)
            mValueId = Value
        End Set
    End Property

    Public Property CaptionId() As Integer
        Get
            Return mCaptionId
        End Get
        Set(ByVal Value As Integer)
            mCaptionId = Value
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

    Public ReadOnly Property DisplayDescription() As String
        Get
            ' A Nothing description counts as empty and each "&" is doubled so it shows literally,
            ' so "A&B" becomes "A&&B".
            Return Replace(String.Empty + Description, "&", "&&")
        End Get
    End Property

    Public ReadOnly Property DescriptionAndValueID() As String
        Get
            ' Example: description "A&B" with ValueId 7 gives "A&&B (7)".
            Return Me.DisplayDescription & " (" & Me.ValueId & ")"
        End Get
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property IsInUse() As Boolean
        Get
            Return mIsInUse
        End Get
        Set(ByVal Value As Boolean)
            mIsInUse = Value
        End Set
    End Property

    Public ReadOnly Property IsInUseText() As String
        Get
            ' IIf evaluates both branches and returns Object, which is converted to String on
            ' return; the result can only be "Yes" or "No".
            Return IIf(Me.IsInUse, "Yes", "No")
        End Get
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

    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal Value As Integer)
            mSortValue = Value
        End Set
    End Property

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings are not assigned here, so the load happens only when some were set beforehand.
        If Not Me.FieldMappings Is Nothing Then FieldValues.Load(Me.FieldMappings)
        mValueId = 0
        mCaptionId = 0
        mDescription = String.Empty
        mIsInUse = False
        mAgencyId = String.Empty
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mSortValue = 0
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class
