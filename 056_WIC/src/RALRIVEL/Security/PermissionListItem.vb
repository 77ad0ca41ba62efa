' Holds one row of the permission list, which has the same three ids as Permission plus readable
' descriptions of the access level and feature. It also defines a typed collection of such rows.
' Construction runs InitObject, which attaches the mappings from PermissionListItemMapping, loads
' the field values, and resets the ids to zero and the descriptions to empty strings.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS

Namespace WIC.Security

    Public Class PermissionListItem
        Inherits BusinessObject

#Region " Class Members "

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

        ''' <summary>
        ''' The two description properties hold display text next to the ids. They are set on their
        ''' own, separately from AccessLevelId and FeatureId.
        ''' </summary>
        Public Property AccessLevelDescription() As String
            Get
                Return mAccessLevelDescription
            End Get
            Set(ByVal Value As String)
                mAccessLevelDescription = Value
            End Set
        End Property
        Private mAccessLevelDescription As String

        Public Property FeatureDescription() As String
            Get
                Return mFeatureDescription
            End Get
            Set(ByVal Value As String)
                mFeatureDescription = Value
            End Set
        End Property
        Private mFeatureDescription As String


#End Region

#Region " Constructors "

        ''' --- <summary>
        ''' Default constructor
        ''' </summary>
        Sub New()
            ' InitObject is called directly, so a new item has its mappings and defaults in place
            ' as soon as it is constructed.
            InitObject()
        End Sub

#End Region

#Region "Methods"

        Protected Overrides Sub InitObject()
            ' This is assigned before the Load below because Load is given Me.FieldMappings.
            Me.FieldMappings = Mapping.PermissionListItemMapping.GetMappings
            Me.FieldValues.Load(Me.FieldMappings)
            mPermissionId = 0
            mAccessLevelId = 0
            mFeatureId = 0
            mFeatureDescription = String.Empty
            mAccessLevelDescription = String.Empty
        End Sub

        Public Overrides Sub Verify()
        End Sub

#End Region

    End Class

    Public Class PermissionListItems
        Inherits BusinessObjectCollection
        'a collection of rows from the PermissionList view

        'Indexer------------------------------
        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As PermissionListItem
            Get
                ' CType throws InvalidCastException when the stored item is not a
                ' PermissionListItem.
                Return CType(MyBase.Item(index), PermissionListItem)
            End Get
        End Property
    End Class

End Namespace
