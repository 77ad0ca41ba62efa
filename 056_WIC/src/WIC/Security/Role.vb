Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security
<Serializable()> _
Public Class Role
    Inherits BusinessObject


#Region " Private Member Variables "
    Private mRoleId As Integer
    Private mName As String
    Private mFeaturePermissionListItems As FeaturePermissionListItems
    Private mPermissions As Permissions
    Private mDescription As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region

#Region " Public Properties "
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

    Public Property RoleId() As Integer
        Get
            Return mRoleId
        End Get
        Set(ByVal Value As Integer)
            mRoleId = Value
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

    ''' <summary>
    ''' A list of FeaturePermissionListItem objects to define the
    ''' permissions for this Role.  This must be set for new Roles
    ''' prior to adding a new Role or updating an existing Role.
    ''' </summary>
    ''' <value>An arraylist of FeaturePermissionListItem objects.</value>
    ''' <returns>An arraylist of FeaturePermissionListItem objects loaded
    ''' after getting this object from the data store.</returns>
    Public Property FeaturePermissionListItems() As FeaturePermissionListItems
        Get
            If mFeaturePermissionListItems Is Nothing Then
                mFeaturePermissionListItems = New FeaturePermissionListItems()
            End If
            Return mFeaturePermissionListItems
        End Get
        Set(ByVal Value As FeaturePermissionListItems)
            mFeaturePermissionListItems = Value
        End Set
    End Property

    Public Property Permissions() As Permissions
        Get
            If mPermissions Is Nothing Then
                mPermissions = New Permissions
            End If
            Return mPermissions
        End Get
        Set(ByVal Value As Permissions)
            mPermissions = Value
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
#End Region

#Region " Constructors "
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal name As String)
        MyClass.New()
        mName = name
    End Sub

    Public Sub New(ByVal name As String, ByVal featurePermissionListItems As FeaturePermissionListItems)
        MyClass.New(name)
        mFeaturePermissionListItems = featurePermissionListItems
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Checks to see if this role has a given FeaturePermissionListItem
    ''' in their collection of FeaturePermissionListItems.
    ''' </summary>
    ''' <param name="permission">The fully populated FeaturePermissionListItem
    ''' to verify that this role has permission to access.</param>
    ''' <returns>True if this role has the permission.</returns>
    Public Function HasPermission(ByVal permission As FeaturePermissionListItem) As Boolean
        Dim hasAccess As Boolean = False
        Dim curPermission As FeaturePermissionListItem

        If mFeaturePermissionListItems Is Nothing Then
            Return hasAccess
        End If
        For Each curPermission In mFeaturePermissionListItems
            If curPermission.Equals(permission) Then
                hasAccess = True
                Exit For
            End If
        Next
        Return hasAccess
    End Function
    ''' <summary>
    ''' Overload to simplify checking of permissions for a specific 
    ''' feature while in the UI.
    ''' </summary>
    ''' <param name="accessLevel">The AccessLevelTypeEnum value to test against.</param>
    ''' <param name="feature">The FeatureTypeEnum value to test against.</param>
    ''' <returns>True if this role has permission.</returns>
    Public Function HasPermission(ByVal accessLevel As AccessLevelTypeEnum, ByVal feature As FeatureTypeEnum) As Boolean
        Return HasPermission(New FeaturePermissionListItem(accessLevel, feature))
    End Function

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.RoleMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mDescription = ""
    End Sub
#End Region

#Region " Abstract Overrides "
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
End Namespace
