' Business object that links one permission id to one role id, with creating and modifying user
' and date fields for auditing. The constructor runs the base constructor and then InitObject.
' InitObject loads the field mappings from RolePermissionMapping into FieldValues and resets the
' ids to 0, the user ids to empty strings and the dates to their default value.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Security
Public Class RolePermission
    Inherits BusinessObject


#Region " Private Member Variables "
    Private mPermissionId As Integer
    Private mRoleId As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Public Properties "
    Public Property PermissionId() As Integer
        Get
            Return mPermissionId
        End Get
        Set(ByVal Value As Integer)
            mPermissionId = Value
        End Set
    End Property

    Public Property RoleId() As Integer
        Get
            Return mRoleId
        End Get
        Set(ByVal Value As Integer)
            mRoleId = Value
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

#Region " Constructors "
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub
#End Region


#Region " Public Methods "
    ''' <summary>
    ''' Mappings are loaded before the fields are reset, in the same order RemoteMachine uses.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.RolePermissionMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mPermissionId = 0
        mRoleId = 0
        mCreateDate = Nothing
        mCreateUserId = String.Empty
        mModifyUserId = String.Empty
        mModifyDate = Nothing
    End Sub
#End Region

#Region " Abstract Overrides "
    ''' <summary>
    ''' Verify performs no checks, so any combination of ids passes, including 0.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
End Namespace
