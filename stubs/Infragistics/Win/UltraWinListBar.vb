' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinListBar: UltraListBar is a panel with one header button for each
' group and a ListView that shows the items of the selected group; choosing a group or an item
' raises GroupSelected or ItemSelected.

Namespace Infragistics.Win.UltraWinListBar

    ''' <summary>
    ''' Items and groups keep Friend back-references that their collections set on insertion, and
    ''' every insertion, removal or group Text change goes through Group.Changed to the owning
    ''' UltraListBar's Rebuild. The first group added, or one made with New(True), is selected
    ''' without raising GroupSelected; removing the selected group selects group 0, or none when no
    ''' group is left. Rebuild disposes and recreates all header buttons, docking groups up to the
    ''' selected one at the top and the rest at the bottom, then refills the ListView with the
    ''' selected group's items, tagging each entry with its Item. Between BeginInit and EndInit
    ''' rebuilding waits until EndInit.
    ''' </summary>
    Public Class Item
        Friend mGroup As Group

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String, ByVal text As String)
            Me.Key = key
            Me.Text = text
        End Sub

        Public Property Key() As String
        Public Property Text() As String = ""
        Public Property Tag() As Object
        Public Property LargeImageIndex() As Integer = -1
        Public Property SmallImageIndex() As Integer = -1
        Public Property Appearance() As Appearance = New Appearance()

        Public ReadOnly Property Group() As Group
            Get
                Return mGroup
            End Get
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                If mGroup Is Nothing Then Return -1
                Return mGroup.Items.IndexOf(Me)
            End Get
        End Property
    End Class

    Public Class ItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of Item)
        Private ReadOnly mGroup As Group

        Friend Sub New(ByVal group As Group)
            mGroup = group
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Item)
            item.mGroup = mGroup
            MyBase.InsertItem(index, item)
            mGroup.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            mGroup.Changed()
        End Sub

        Public Overloads Function Add(ByVal key As String, ByVal text As String) As Item
            Dim i As New Item(key, text)
            Add(i)
            Return i
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As Item
            Get
                Return Me.FirstOrDefault(Function(i) String.Equals(i.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class Group
        Friend mOwner As UltraListBar
        Private ReadOnly mItems As ItemsCollection

        Public Sub New()
            mItems = New ItemsCollection(Me)
        End Sub

        Public Sub New(ByVal selected As Boolean)
            Me.New()
            InitiallySelected = selected
        End Sub

        Public Sub New(ByVal key As String, ByVal text As String)
            Me.New()
            Me.Key = key
            Me.Text = text
        End Sub

        Friend Property InitiallySelected() As Boolean
        Public Property Key() As String
        Public Property Tag() As Object
        Public Property Appearance() As Appearance = New Appearance()

        Private mText As String = ""
        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
                Changed()
            End Set
        End Property

        Public ReadOnly Property Items() As ItemsCollection
            Get
                Return mItems
            End Get
        End Property

        Public Property Selected() As Boolean
            Get
                Return mOwner IsNot Nothing AndAlso mOwner.SelectedGroup Is Me
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso mOwner IsNot Nothing Then mOwner.SelectedGroup = Me
            End Set
        End Property

        Friend Sub Changed()
            If mOwner IsNot Nothing Then mOwner.Rebuild()
        End Sub
    End Class

    Public Class GroupsCollection
        Inherits System.Collections.ObjectModel.Collection(Of Group)
        Private ReadOnly mOwner As UltraListBar

        Friend Sub New(ByVal owner As UltraListBar)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Group)
            item.mOwner = mOwner
            MyBase.InsertItem(index, item)
            If item.InitiallySelected OrElse mOwner.SelectedGroup Is Nothing Then mOwner.SetGroup(item, False)
            mOwner.Rebuild()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim g As Group = Me(index)
            MyBase.RemoveItem(index)
            g.mOwner = Nothing
            If mOwner.SelectedGroup Is g Then mOwner.SetGroup(If(Count > 0, Me(0), Nothing), False)
            mOwner.Rebuild()
        End Sub

        Public Overloads Function Add(ByVal key As String, ByVal text As String) As Group
            Dim g As New Group(key, text)
            Add(g)
            Return g
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As Group
            Get
                Return Me.FirstOrDefault(Function(g) String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class GroupEventArgs
        Inherits EventArgs
        Private ReadOnly mGroup As Group

        Public Sub New(ByVal group As Group)
            mGroup = group
        End Sub

        Public ReadOnly Property Group() As Group
            Get
                Return mGroup
            End Get
        End Property
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Private ReadOnly mItem As Item

        Public Sub New(ByVal item As Item)
            mItem = item
        End Sub

        Public ReadOnly Property Item() As Item
            Get
                Return mItem
            End Get
        End Property
    End Class

    Public Class UltraListBar
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mGroups As GroupsCollection
        Private ReadOnly mList As ListView
        Private ReadOnly mHeaders As New List(Of Button)
        Private mSelected As Group
        Private mBuilding As Boolean

        Public Event GroupSelected As EventHandler(Of GroupEventArgs)
        Public Event ItemSelected As EventHandler(Of ItemEventArgs)

        Public Sub New()
            mGroups = New GroupsCollection(Me)
            mList = New ListView()
            mList.Dock = DockStyle.Fill
            mList.View = View.LargeIcon
            mList.MultiSelect = False
            mList.HideSelection = False
            AddHandler mList.SelectedIndexChanged, AddressOf ListItemChosen
            Controls.Add(mList)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mBuilding = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            mBuilding = False
            Rebuild()
        End Sub

        Public Property ShowContextMenus() As DefaultableBoolean
        Public Property ViewStyle() As Integer
        Public Property Appearance() As Appearance = New Appearance()

        Public ReadOnly Property Groups() As GroupsCollection
            Get
                Return mGroups
            End Get
        End Property

        Public Property LargeImageList() As ImageList
            Get
                Return mList.LargeImageList
            End Get
            Set(ByVal value As ImageList)
                mList.LargeImageList = value
            End Set
        End Property

        Public Property SmallImageList() As ImageList
            Get
                Return mList.SmallImageList
            End Get
            Set(ByVal value As ImageList)
                mList.SmallImageList = value
            End Set
        End Property

        Public Property SelectedGroup() As Group
            Get
                Return mSelected
            End Get
            Set(ByVal value As Group)
                SetGroup(value, True)
            End Set
        End Property

        Friend Sub SetGroup(ByVal g As Group, ByVal raise As Boolean)
            If g Is mSelected Then Return
            mSelected = g
            Rebuild()
            If raise AndAlso g IsNot Nothing Then RaiseEvent GroupSelected(Me, New GroupEventArgs(g))
        End Sub

        ''' <summary>Lays out the group headers around the list of the selected group's items.</summary>
        Friend Sub Rebuild()
            If mBuilding Then Return
            SuspendLayout()
            For Each b As Button In mHeaders
                Controls.Remove(b)
                b.Dispose()
            Next
            mHeaders.Clear()
            Dim selIndex As Integer = mGroups.IndexOf(mSelected)
            For i As Integer = mGroups.Count - 1 To 0 Step -1
                Dim g As Group = mGroups(i)
                Dim b As New Button()
                b.Text = g.Text
                b.Height = 24
                b.FlatStyle = FlatStyle.System
                b.Dock = If(i <= selIndex, DockStyle.Top, DockStyle.Bottom)
                b.Tag = g
                AddHandler b.Click, Sub(s, e) SetGroup(DirectCast(DirectCast(s, Button).Tag, Group), True)
                mHeaders.Add(b)
            Next
            ' The header added last docks outermost, so group 0 goes in last at the top and the
            ' last group last at the bottom.
            For Each b As Button In mHeaders.Where(Function(x) x.Dock = DockStyle.Bottom).Reverse()
                Controls.Add(b)
            Next
            For Each b As Button In mHeaders.Where(Function(x) x.Dock = DockStyle.Top)
                Controls.Add(b)
            Next
            mList.BringToFront()
            mList.Items.Clear()
            If mSelected IsNot Nothing Then
                For Each it As Item In mSelected.Items
                    Dim lvi As New ListViewItem(it.Text, it.LargeImageIndex)
                    lvi.Tag = it
                    mList.Items.Add(lvi)
                Next
            End If
            ResumeLayout()
        End Sub

        Private Sub ListItemChosen(ByVal sender As Object, ByVal e As EventArgs)
            If mList.SelectedItems.Count = 0 Then Return
            Dim it As Item = TryCast(mList.SelectedItems(0).Tag, Item)
            If it IsNot Nothing Then RaiseEvent ItemSelected(Me, New ItemEventArgs(it))
        End Sub
    End Class

End Namespace
