' Holds one feature permission row (a feature, the access level granted on it, and their display
' texts) and a typed collection of such rows. Items are filled from a DataRow or set directly, and
' the enum-backed Feature and AccessLevel are read and written as integers. The collection
' regroups its items: it sorts them by group description, then for each FeatureGroup searches out
' that group's members, sorts them by feature description and appends them to a new list. One
' overload also sets features named in a view-only list to read-only.
Imports System.Web
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security

    <Serializable()> _
    Public Class FeaturePermissionListItem

        Inherits BusinessObject

#Region "Instance Variables"

        Private mPermissionId As Integer
        ''' <summary>
        ''' Stored as the enum but read and written through the integer AccessLevel property; CType
        ''' does not check that the integer is a defined enum value, and the same holds for
        ''' mFeature.
        ''' </summary>
        Private mAccessLevel As AccessLevelTypeEnum
        Private mFeature As FeatureTypeEnum
        Private mAccessLevelDescription As String
        Private mFeatureDescription As String
        Private mFeatureGroup As String
        Private mFeatureGroupDescription As String

#End Region

#Region "Object Properties"

        Public Property PermissionId() As Integer
            Get
                Return mPermissionId
            End Get
            Set(ByVal Value As Integer)
                mPermissionId = Value
            End Set
        End Property

        Public Property AccessLevel() As Integer
            Get
                Return CInt(mAccessLevel)
            End Get
            Set(ByVal Value As Integer)
                mAccessLevel = CType(Value, AccessLevelTypeEnum)
            End Set
        End Property

        Public Property Feature() As Integer
            Get
                Return CInt(mFeature)
            End Get
            Set(ByVal Value As Integer)
                mFeature = CType(Value, FeatureTypeEnum)
            End Set
        End Property

        Public Property AccessLevelDescription() As String
            Get
                Return mAccessLevelDescription
            End Get
            Set(ByVal Value As String)
                mAccessLevelDescription = Value
            End Set
        End Property

        Public Property FeatureDescription() As String
            Get
                Return mFeatureDescription
            End Get
            Set(ByVal Value As String)
                mFeatureDescription = Value
            End Set
        End Property

        Public Property FeatureGroup() As String
            Get
                Return mFeatureGroup
            End Get
            Set(ByVal Value As String)
                mFeatureGroup = Value
            End Set
        End Property

        Public Property FeatureGroupDescription() As String
            Get
                Return mFeatureGroupDescription
            End Get
            Set(ByVal Value As String)
                mFeatureGroupDescription = Value
            End Set
        End Property

#End Region

#Region "Constructors"

        Public Sub New()
        End Sub

        Public Sub New(ByVal accessLevel As AccessLevelTypeEnum, ByVal feature As FeatureTypeEnum)
            mAccessLevel = accessLevel
            mFeature = feature
        End Sub

        ''' <summary>
        ''' Fills the item from a query row, and every column named here must exist in the row. A
        ''' DBNull column leaves its property at its current value, so unset columns keep the type
        ''' defaults (0 or Nothing). A null row leaves the item empty.
        ''' </summary>
        Public Sub New(ByVal oRow As DataRow)
            If oRow Is Nothing Then Return
            PermissionId = CInt(If(TypeOf oRow("PermissionId") Is DBNull, PermissionId, oRow("PermissionId")))
            Me.AccessLevel = CInt(If(TypeOf oRow("AccessLevel") Is DBNull, Me.AccessLevel, oRow("AccessLevel")))
            Me.AccessLevelDescription = CStr(If(TypeOf oRow("AccessLevelDescription") Is DBNull, AccessLevelDescription, oRow("AccessLevelDescription")))
            Me.Feature = CInt(If(TypeOf oRow("Feature") Is DBNull, Me.Feature, oRow("Feature")))
            Me.FeatureDescription = CStr(If(TypeOf oRow("FeatureDescription") Is DBNull, FeatureDescription, oRow("FeatureDescription")))
            Me.FeatureGroup = CStr(If(TypeOf oRow("FeatureGroup") Is DBNull, FeatureGroup, oRow("FeatureGroup")))
            Me.FeatureGroupDescription = CStr(If(TypeOf oRow("FeatureGroupDescription") Is DBNull, FeatureGroupDescription, oRow("FeatureGroupDescription")))
            ' IsNew has no DBNull guard, so the row must hold a value convertible to Boolean; rows
            ' not flagged new have their current key copied as the original key.
            If CBool(oRow("IsNew")) = False Then WIC.Common.modDBHelper.CopyCurrentKeyToOriginalKey(Me)
        End Sub

#End Region

#Region "Methods"

        ''' <summary>
        ''' Not symmetric: true only when both items name the same feature and this item's access
        ''' level is at least the other's. Example: Feature 5 at level 3 equals Feature 5 at level
        ''' 2, but not the reverse. Nothing gives False.
        ''' </summary>
        Public Overloads Function Equals(ByVal anotherPermission As FeaturePermissionListItem) As Boolean
            Equals = False
            If (Not anotherPermission Is Nothing) Then
                If (mFeature = anotherPermission.Feature) AndAlso (mAccessLevel >= anotherPermission.AccessLevel) Then
                    Equals = True
                End If
            End If
        End Function

        ''' <summary>
        ''' Loads this type's field mapping set and prepares the field value store from it.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.FeaturePermissionListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
        End Sub

        Public Overrides Sub Verify()
        End Sub

#End Region

    End Class

    <Serializable()> _
    Public Class FeaturePermissionListItems

        Inherits BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FeaturePermissionListItem
            Get
                Return CType(MyBase.Item(index), FeaturePermissionListItem)
            End Get
        End Property

        ''' <summary>
        ''' Returns a new collection ordered by group description, then by feature description
        ''' within each group. Grouping relies on all items of one FeatureGroup being adjacent after
        ''' the first sort, since a group is searched when the walk reaches its first item. Example:
        ''' sorted items A1, A2, B1 search group A at A1, skip A2, and search group B at B1.
        ''' </summary>
        Public Function SortByGroupAndName() As FeaturePermissionListItems

            Dim objItem As FeaturePermissionListItem
            Dim objFilters As Filters
            Dim objItemsByGroup, objItems As FeaturePermissionListItems
            Dim strFeatureGroup As String

            objItems = New FeaturePermissionListItems()
            objFilters = New Filters()
            strFeatureGroup = String.Empty

            'First sort by FeatureGroupDescription and then FeatureDescription ( SortByGroupAndName )
            Me.Sort("FeatureGroupDescription", SortDirection.Ascending)

            For Each objItem In Me

                ' The tracker starts empty, and VB compares Nothing as empty, so leading items
                ' with no FeatureGroup trigger no search and are not copied into the result.
                If strFeatureGroup <> objItem.FeatureGroup Then

                    objFilters.Add(New Filter("FeatureGroup", OperatorType.Equal, objItem.FeatureGroup), ComparerType.And)
                    objItemsByGroup = CType(Search(objFilters), FeaturePermissionListItems)
                    objItemsByGroup.Sort("FeatureDescription", SortDirection.Ascending)
                    objItems.AddRange(objItemsByGroup)
                    strFeatureGroup = objItem.FeatureGroup
                    ' Clearing keeps each search to the single current-group filter; otherwise it
                    ' would be And-ed with the previous group's filter.
                    objFilters.Clear()

                End If

            Next objItem

            Return objItems

        End Function

        'For property option (view only v. edit)
        Public Function SortByGroupAndName(ByVal ViewOnlyFeatureCollection As FeaturePermissionListItems) As FeaturePermissionListItems
            ' Groups and sorts the same way as the overload above. In addition, every item of this
            ' collection whose Feature appears in ViewOnlyFeatureCollection has its AccessLevel
            ' set to ReadOnly_ in place. The argument must not be Nothing, because it is
            ' enumerated for each item.
            Dim objItem, objViewOnlyItem As FeaturePermissionListItem
            Dim objFilters As Filters
            Dim objItemsByGroup, objItems As FeaturePermissionListItems
            Dim strFeatureGroup As String

            objItems = New FeaturePermissionListItems()
            objFilters = New Filters()
            strFeatureGroup = String.Empty

            'First sort by FeatureGroupDescription and then FeatureDescription ( SortByGroupAndName )
            Me.Sort("FeatureGroupDescription", SortDirection.Ascending)

            For Each objItem In Me

                If strFeatureGroup <> objItem.FeatureGroup Then

                    objFilters.Add(New Filter("FeatureGroup", OperatorType.Equal, objItem.FeatureGroup), ComparerType.And)
                    objItemsByGroup = CType(Search(objFilters), FeaturePermissionListItems)
                    objItemsByGroup.Sort("FeatureDescription", SortDirection.Ascending)
                    objItems.AddRange(objItemsByGroup)
                    strFeatureGroup = objItem.FeatureGroup
                    objFilters.Clear()

                End If


                'For property option (view only v. edit)
                For Each objViewOnlyItem In ViewOnlyFeatureCollection
                    ' Matching uses Feature only, and the view-only item's own access level is
                    ' ignored.
                    If objItem.Feature = objViewOnlyItem.Feature Then
                        objItem.AccessLevel = AccessLevelTypeEnum.ReadOnly_
                    End If
                Next

            Next objItem

            Return objItems

        End Function

    End Class
End Namespace
