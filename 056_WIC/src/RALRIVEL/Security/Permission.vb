' Holds one permission record that links an access level to a feature, together with creation and
' modification audit values, and marks it serializable. The constructor calls InitObject, which
' attaches the mappings from PermissionMapping and loads the field values from them. It then
' resets every backing field to zero, an empty string or Date.MinValue.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS

Namespace WIC.Security

    ''' ---
    ''' <summary>
    ''' Encapsulates a relationship between an access level, feature, and role.
    ''' </summary>
    <Serializable()> _
    Public Class Permission
        Inherits BusinessObject

#Region " Class Members "

        ''' <summary>
        ''' PermissionId identifies this record, and the AccessLevelId and FeatureId properties
        ''' below hold the ids of the access level and feature it pairs.
        ''' </summary>
        Public Property PermissionId() As Integer
            Get
                Return mPermissionId
            End Get
            Set(ByVal Value As Integer)
                mPermissionId = Value
            End Set
        End Property
        Private mPermissionId As Integer

        Public Property AccessLevelId() As Integer
            Get
                Return mAccessLevelId
            End Get
            Set(ByVal Value As Integer)
                mAccessLevelId = Value
            End Set
        End Property
        Private mAccessLevelId As Integer

        Public Property FeatureId() As Integer
            Get
                Return mFeatureId
            End Get
            Set(ByVal Value As Integer)
                mFeatureId = Value
            End Set
        End Property
        Private mFeatureId As Integer

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property
        Private mCreateUserId As String

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property
        Private mCreateDate As Date

        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property
        Private mModifyUserId As String

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property
        Private mModifyDate As Date

#End Region

#Region " Constructors "

        ''' ---
        ''' <summary>
        ''' Default constructor
        ''' </summary>
        Sub New()
            ' InitObject is called directly here, so a new Permission already has its mappings and
            ' default values before any property is set.
            InitObject()
        End Sub

#End Region

#Region "Methods"

        Protected Overrides Sub InitObject()
            ' The mappings are assigned first because the Load on the next line reads them through
            ' Me.FieldMappings.
            Me.FieldMappings = Mapping.PermissionMapping.GetMappings
            Me.FieldValues.Load(Me.FieldMappings)

            mPermissionId = 0
            mAccessLevelId = 0
            mFeatureId = 0
            ' Date.MinValue marks both audit dates as not yet set, just as zero does for the three
            ' ids.
            mCreateDate = Date.MinValue
            mCreateUserId = String.Empty
            mModifyUserId = String.Empty
            mModifyDate = Date.MinValue
        End Sub

        Public Overrides Sub Verify()
        End Sub

#End Region

    End Class

End Namespace
