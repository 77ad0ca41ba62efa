' A serializable business object that links a selected clinic ID to a skeleton clinic ID, with
' create and modify user IDs and dates. Both clinic IDs are upper-cased when set and again when
' read, so values such as a01 and A01 become the same ID. The constructor calls InitObject, which
' sets the ID to zero, the strings to empty and the dates to the default DateTime.
#Region "MIMETO_SkeletonsForSelectedClinic Definition"
<Serializable()> _
Public Class MIMETO_SkeletonsForSelectedClinic
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "
    Private mSkeletonsForSelectedClinicID As Integer
    Private mSelectedClinicID As String
    Private mSkeletonClinicID As String
    Private mCreateUserID As String
    Private mCreateDate As DateTime
    Private mModifyUserID As String
    Private mModifyDate As DateTime

#End Region

#Region " Properties Definition "

    Public Property SkeletonsForSelectedClinicID() As Integer
        Get
            Return mSkeletonsForSelectedClinicID
        End Get
        Set(ByVal value As Integer)
            mSkeletonsForSelectedClinicID = value
        End Set
    End Property


    Public Property SelectedClinicID() As String
        Get
            Return mSelectedClinicID.ToUpper
        End Get
        Set(ByVal value As String)
            ' Because ToUpper is called on the value, assigning Nothing throws instead of storing
            ' null. Setting abc stores ABC.
            mSelectedClinicID = value.ToUpper
        End Set
    End Property

    Public Property SkeletonClinicID() As String
        Get
            Return mSkeletonClinicID.ToUpper
        End Get
        Set(ByVal value As String)
            mSkeletonClinicID = value.ToUpper
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal value As String)
            mCreateUserID = value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal value As String)
            mModifyUserID = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region " Constructors/Destructors "

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

#End Region

#Region " Public/Protected Methods "

    Protected Overrides Sub InitObject()
        ' Empty strings rather than Nothing keep the ToUpper calls in the clinic ID getters from
        ' failing before any value has been set.
        mSkeletonsForSelectedClinicID = 0
        mSelectedClinicID = ""
        mSkeletonClinicID = ""
        mCreateUserID = ""
        ' New DateTime yields DateTime.MinValue, the same default that assigning Nothing would
        ' give.
        mCreateDate = New DateTime
        mModifyUserID = ""
        mModifyDate = New DateTime

    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

#Region " Shared Methods "
#End Region

End Class

#End Region
