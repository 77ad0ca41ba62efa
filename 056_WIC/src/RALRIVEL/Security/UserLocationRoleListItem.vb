' Flat row for listing a user's roles by location, carrying clinic and role names beside their
' ids, a deleted flag and a selection index. The constructor runs InitObject, which loads the
' mappings from the imported UserLocationRoleItemMapping and then clears the strings to empty and
' the numbers to zero. Verify is empty, so any combination of values passes it.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security.Mapping.UserLocationRoleItemMapping


Namespace WIC.Security

    Public Class UserLocationRoleListItem
        Inherits BusinessObject


#Region " Class Members "
        Private mLocationId As Integer
        Private mClinicName As String
        Private mRoleId As Integer
        Private mRoleName As String
        Private mUserId As String
        ''' <summary>
        ''' InitObject does not reset this field, so it starts at the Boolean default of False.
        ''' </summary>
        Private mIsDeleted As Boolean
        ''' <summary>
        ''' Starts at 0 after InitObject, and nothing in this class reads it.
        ''' </summary>
        Private mSelectIndex As Integer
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

        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal Value As String)
                mClinicName = Value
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

        Public Property RoleName() As String
            Get
                Return mRoleName
            End Get
            Set(ByVal Value As String)
                mRoleName = Value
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

        ''' <summary>
        ''' Only a flag on the row. Nothing in this class removes the item when it is set.
        ''' </summary>
        Public Property IsDeleted() As Boolean
            Get
                Return mIsDeleted
            End Get
            Set(ByVal Value As Boolean)
                mIsDeleted = Value
            End Set
        End Property

        Public Property SelectIndex() As Integer
            Get
                Return mSelectIndex
            End Get
            Set(ByVal Value As Integer)
                mSelectIndex = Value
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
            ' GetMappings resolves to UserLocationRoleItemMapping through the Imports at the top
            ' of the file.
            FieldMappings = GetMappings()
            FieldValues.Load(FieldMappings)
            mLocationId = 0
            mClinicName = String.Empty
            mRoleId = 0
            mRoleName = String.Empty
            mUserId = String.Empty
            mSelectIndex = 0
        End Sub


        Public Overrides Sub Verify()
        End Sub
#End Region
    End Class
End Namespace
