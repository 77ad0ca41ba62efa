' Business object for one role granted to a user at a location, with audit fields for who created
' and last changed the grant and when. The constructor runs InitObject, which loads the mappings
' from the imported UserLocationRoleMapping before it sets the defaults: zero ids, empty user ids
' and DateTime.MinValue dates. Verify is empty, so any combination of values passes it.
Imports System
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security.Mapping.UserLocationRoleMapping


Namespace WIC.Security

    Public Class UserLocationRole
        Inherits BusinessObject


#Region " Class Members "
        ''' <summary>
        ''' Both ids start at 0 until a location and a role are assigned.
        ''' </summary>
        Private mLocationId, mRoleId As Integer
        Private mUserId As String
        Private mCreateUserId, mModifyUserId As String
        ''' <summary>
        ''' Both dates start at DateTime.MinValue until they are set.
        ''' </summary>
        Private mCreateDate, mModifyDate As DateTime
#End Region


#Region " Properties "
        Public Property LocationId() As Integer
            Get
                Return mLocationId
            End Get
            Set(ByVal Value As Integer)
                mLocationId = Value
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

        Public Property UserId() As String
            Get
                Return mUserId
            End Get
            Set(ByVal Value As String)
                mUserId = Value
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

        ''' <summary>
        ''' Date and DateTime are the same type, so these properties read and write the DateTime
        ''' fields directly.
        ''' </summary>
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

#Region " Constructors "
        Public Sub New()
            Me.InitObject()
        End Sub

#End Region


#Region " Overrides "
        Protected Overrides Sub InitObject()
            ' Mappings are loaded here before the fields are reset, the reverse of the order in
            ' UserLocation.
            FieldMappings = GetMappings()
            FieldValues.Load(FieldMappings)
            mLocationId = 0
            mRoleId = 0
            mUserId = String.Empty

            mCreateUserId = ""
            mCreateDate = DateTime.MinValue
            mModifyUserId = ""
            mModifyDate = DateTime.MinValue
        End Sub


        Public Overrides Sub Verify()
        End Sub
#End Region
    End Class
End Namespace
