' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinTabControl: UltraTabControl is a TabControl underneath; each UltraTab
' names its UltraTabPageControl (a TabPage), and the control shows the pages of the visible
' tabs in the order of its Tabs collection.

Namespace Infragistics.Win.UltraWinTabs

    ''' <summary>
    ''' Imitates the Infragistics tab control on top of the Windows Forms TabControl. Tab and
    ''' collection changes call SyncPages, which rebuilds TabPages from the visible tabs in
    ''' collection order. Once the control is created, RaiseIfChanged turns each change of the
    ''' underlying selection into SelectedTabChanged and ActiveTabChanged.
    ''' </summary>
    Public Enum TabOrientation
        [Default] = 0
        TopLeft = 1
        TopRight = 2
        BottomLeft = 3
        BottomRight = 4
        LeftTop = 5
        LeftBottom = 6
        RightTop = 7
        RightBottom = 8
    End Enum

    Public Enum TabLayoutStyle
        SingleRowAutoSize = 0
        SingleRowFixed = 1
        SingleRowSizeToFit = 2
        MultiRowAutoSize = 3
        MultiRowFixed = 4
        MultiRowSizeToFit = 5
        MultiRowTabsPerRow = 6
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
        Private ReadOnly mTab As UltraTab
        Private ReadOnly mPrevious As UltraTab

        Public Sub New(ByVal previousSelectedTab As UltraTab, ByVal tab As UltraTab)
            mPrevious = previousSelectedTab
            mTab = tab
        End Sub

        Public ReadOnly Property Tab() As UltraTab
            Get
                Return mTab
            End Get
        End Property

        Public ReadOnly Property PreviousSelectedTab() As UltraTab
            Get
                Return mPrevious
            End Get
        End Property
    End Class

    Public Class SelectedTabChangingEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mTab As UltraTab

        Public Sub New(ByVal tab As UltraTab)
            mTab = tab
        End Sub

        Public ReadOnly Property Tab() As UltraTab
            Get
                Return mTab
            End Get
        End Property
    End Class

    ''' <summary>The page of one tab.</summary>
    Public Class UltraTabPageControl
        Inherits TabPage

        Public Property Tab() As UltraTab

        ''' <summary>A page shown for the first time has made its controls: its tab control announces it then.</summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            Dim owner As UltraTabControl = TryCast(Parent, UltraTabControl)
            If owner IsNot Nothing AndAlso Created Then owner.RaiseIfChanged()
        End Sub
    End Class

    ''' <summary>The page the designer keeps for controls shared by all tabs; not shown as a tab.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class UltraTab
        Friend mOwner As UltraTabControl
        Private mPage As UltraTabPageControl
        Private mText As String = ""
        Private mVisible As Boolean = True
        Private mEnabled As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Property Key() As String
        Public Property Tag() As Object
        Public Property ToolTipText() As String
        ''' <summary>
        ''' These appearances are only stored and nothing here paints from them, while Infragistics
        ''' uses them to draw the tab and its page.
        ''' </summary>
        Public Property Appearance() As Appearance = New Appearance()
        Public Property ClientAreaAppearance() As Appearance = New Appearance()
        Public Property ActiveAppearance() As Appearance = New Appearance()
        Public Property SelectedAppearance() As Appearance = New Appearance()

        Public Property TabPage() As UltraTabPageControl
            Get
                Return mPage
            End Get
            Set(ByVal value As UltraTabPageControl)
                mPage = value
                If value IsNot Nothing Then
                    value.Tab = Me
                    value.Text = mText
                    value.Enabled = mEnabled
                End If
                If mOwner IsNot Nothing Then mOwner.SyncPages()
            End Set
        End Property

        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
                If mPage IsNot Nothing Then mPage.Text = mText
            End Set
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                If mOwner Is Nothing Then Return -1
                Return mOwner.Tabs.IndexOf(Me)
            End Get
        End Property

        Public ReadOnly Property TabControl() As UltraTabControl
            Get
                Return mOwner
            End Get
        End Property

        Public Property Visible() As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If mOwner IsNot Nothing Then mOwner.SyncPages()
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                If mPage IsNot Nothing Then mPage.Enabled = value
            End Set
        End Property

        Public Property Selected() As Boolean
            Get
                Return mOwner IsNot Nothing AndAlso mOwner.SelectedTab Is Me
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso mOwner IsNot Nothing Then mOwner.SelectedTab = Me
            End Set
        End Property

        Public Property Active() As Boolean
            Get
                Return Selected
            End Get
            Set(ByVal value As Boolean)
                Selected = value
            End Set
        End Property
    End Class

    Public Class UltraTabsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraTab)
        Private ReadOnly mOwner As UltraTabControl

        Friend Sub New(ByVal owner As UltraTabControl)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraTab)
            item.mOwner = mOwner
            MyBase.InsertItem(index, item)
            mOwner.SyncPages()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me.Item(index).mOwner = Nothing
            MyBase.RemoveItem(index)
            mOwner.SyncPages()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each t As UltraTab In Me
                t.mOwner = Nothing
            Next
            MyBase.ClearItems()
            mOwner.SyncPages()
        End Sub

        Public Sub AddRange(ByVal tabs As UltraTab())
            For Each t As UltraTab In tabs
                Add(t)
            Next
        End Sub

        ''' <summary>Adds a tab with a new page of its own.</summary>
        Public Overloads Function Add(ByVal key As String, ByVal text As String) As UltraTab
            Dim t As New UltraTab(key)
            t.Text = text
            Dim page As New UltraTabPageControl()
            t.TabPage = page
            Add(t)
            Return t
        End Function

        Public Overloads Function Add(ByVal key As String) As UltraTab
            Return Add(key, key)
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraTab
            Get
                For Each t As UltraTab In Me
                    If String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Return Nothing
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me(key) IsNot Nothing
        End Function
    End Class

    Public Class UltraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        ''' <summary>Takes pages as tabs; the shared-controls page is kept aside.</summary>
        Private Class PageCollection
            Inherits TabControl.ControlCollection
            Private ReadOnly mOwner As UltraTabControl

            Public Sub New(ByVal owner As UltraTabControl)
                MyBase.New(owner)
                mOwner = owner
            End Sub

            ''' <summary>
            ''' A shared-controls page is held aside and never shown, so its controls appear on no
            ''' tab, while Infragistics shows them on every tab page.
            ''' </summary>
            Public Overrides Sub Add(ByVal value As Control)
                If TypeOf value Is UltraTabSharedControlsPage Then
                    mOwner.mSharedPage = DirectCast(value, UltraTabSharedControlsPage)
                    Return
                End If
                MyBase.Add(value)
            End Sub
        End Class

        Private ReadOnly mTabs As UltraTabsCollection
        Friend mSharedPage As UltraTabSharedControlsPage
        Private mSyncing As Boolean
        Private mLastTab As UltraTab
        Private mOrientation As UltraWinTabs.TabOrientation
        Private mLayoutStyle As UltraWinTabs.TabLayoutStyle
        Private mTabsPerRow As Integer

        Public Event SelectedTabChanged As EventHandler(Of SelectedTabChangedEventArgs)
        Public Event SelectedTabChanging As EventHandler(Of SelectedTabChangingEventArgs)
        Public Event ActiveTabChanged As EventHandler(Of SelectedTabChangedEventArgs)

        Public Sub New()
            mTabs = New UltraTabsCollection(Me)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            SyncPages()
        End Sub

        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New PageCollection(Me)
        End Function

        Public ReadOnly Property Tabs() As UltraTabsCollection
            Get
                Return mTabs
            End Get
        End Property

        Public Property SharedControlsPage() As UltraTabSharedControlsPage
            Get
                Return mSharedPage
            End Get
            Set(ByVal value As UltraTabSharedControlsPage)
                mSharedPage = value
            End Set
        End Property

        Public Property Appearances() As New AppearancesCollection()
        Public Property ClientAreaAppearance() As Appearance = New Appearance()
        Public Property ActiveTabAppearance() As Appearance = New Appearance()
        Public Property SelectedTabAppearance() As Appearance = New Appearance()
        ''' <summary>
        ''' AlphaBlendMode, UseOsThemes, Style, ViewStyle and UseHotTracking are only stored and
        ''' change nothing here, while in Infragistics they change how the control looks.
        ''' </summary>
        Public Property AlphaBlendMode() As AlphaBlendMode
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property TabsPerRow() As Integer
            Get
                Return mTabsPerRow
            End Get
            Set(ByVal value As Integer)
                mTabsPerRow = value
                FitTabs()
            End Set
        End Property
        Public Property Style() As Integer
        Public Property ViewStyle() As Integer
        Public Property UseHotTracking() As DefaultableBoolean

        ''' <summary>
        ''' Only the side is kept: TopLeft and TopRight both give Top alignment, for example, so the
        ''' end the tabs start from is dropped, unlike Infragistics.
        ''' </summary>
        Public Property TabOrientation() As UltraWinTabs.TabOrientation
            Get
                Return mOrientation
            End Get
            Set(ByVal value As UltraWinTabs.TabOrientation)
                mOrientation = value
                Select Case value
                    Case UltraWinTabs.TabOrientation.BottomLeft, UltraWinTabs.TabOrientation.BottomRight
                        Alignment = TabAlignment.Bottom
                    Case UltraWinTabs.TabOrientation.LeftTop, UltraWinTabs.TabOrientation.LeftBottom
                        Alignment = TabAlignment.Left
                    Case UltraWinTabs.TabOrientation.RightTop, UltraWinTabs.TabOrientation.RightBottom
                        Alignment = TabAlignment.Right
                    Case Else
                        Alignment = TabAlignment.Top
                End Select
            End Set
        End Property

        Public Property TabLayoutStyle() As UltraWinTabs.TabLayoutStyle
            Get
                Return mLayoutStyle
            End Get
            Set(ByVal value As UltraWinTabs.TabLayoutStyle)
                mLayoutStyle = value
                Multiline = value >= UltraWinTabs.TabLayoutStyle.MultiRowAutoSize
                FitTabs()
            End Set
        End Property

        ''' <summary>Tabs per row: each tab takes an even share of the strip (Mono's own rows run past its edge);
        ''' drawn by the control so a disabled tab shows greyed.</summary>
        Private Sub FitTabs()
            If mTabsPerRow <= 0 OrElse mLayoutStyle <> UltraWinTabs.TabLayoutStyle.MultiRowTabsPerRow Then Return
            SizeMode = TabSizeMode.Fixed
            DrawMode = TabDrawMode.OwnerDrawFixed
            ItemSize = New Size((Width - 8) \ mTabsPerRow, Math.Max(ItemSize.Height, Font.Height + 6))
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitTabs()
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            Dim t As UltraTab = TabOf(TabPages(e.Index))
            TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, Font, e.Bounds, If(t Is Nothing OrElse t.Enabled, SystemColors.ControlText, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            MyBase.OnDrawItem(e)
        End Sub

        ''' <summary>Shows the pages of the visible tabs, in the order of Tabs.</summary>
        Friend Sub SyncPages()
            If mSyncing Then Return
            Dim wanted As List(Of TabPage) = mTabs.Where(Function(t) t.Visible AndAlso t.TabPage IsNot Nothing).Select(Function(t) CType(t.TabPage, TabPage)).ToList()
            ' Pages that no tab names yet stay, after the named ones.
            For Each p As TabPage In TabPages
                If Not mTabs.Any(Function(t) t.TabPage Is p) Then wanted.Add(p)
            Next
            If wanted.SequenceEqual(TabPages.Cast(Of TabPage)()) Then Return
            mSyncing = True
            Dim keep As TabPage = MyBase.SelectedTab
            Try
                SuspendLayout()
                TabPages.Clear()
                TabPages.AddRange(wanted.ToArray())
                If keep IsNot Nothing AndAlso TabPages.Contains(keep) Then MyBase.SelectedTab = keep
            Finally
                ResumeLayout()
                mSyncing = False
            End Try
            RaiseIfChanged()
        End Sub

        Private Function TabOf(ByVal page As TabPage) As UltraTab
            If page Is Nothing Then Return Nothing
            Return mTabs.FirstOrDefault(Function(t) t.TabPage Is page)
        End Function

        Public Shadows Property SelectedTab() As UltraTab
            Get
                Return TabOf(MyBase.SelectedTab)
            End Get
            Set(ByVal value As UltraTab)
                If value Is Nothing OrElse value.TabPage Is Nothing Then Return
                If Not value.Visible Then Return
                MyBase.SelectedTab = value.TabPage
            End Set
        End Property

        ''' <summary>
        ''' The active tab is simply the selected tab here, and ActiveTabChanged fires with
        ''' SelectedTabChanged using the same arguments, while Infragistics tracks the active tab
        ''' apart from the selected one.
        ''' </summary>
        Public Property ActiveTab() As UltraTab
            Get
                Return SelectedTab
            End Get
            Set(ByVal value As UltraTab)
                SelectedTab = value
            End Set
        End Property

        ''' <summary>
        ''' Does nothing for any action value, unlike Infragistics, whose PerformAction carries out
        ''' the given action.
        ''' </summary>
        Public Sub PerformAction(ByVal action As Integer)
        End Sub

        Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If mSyncing OrElse e.Cancel Then Return
            Dim t As UltraTab = TabOf(e.TabPage)
            If t IsNot Nothing AndAlso Not t.Enabled Then
                e.Cancel = True
                Return
            End If
            Dim args As New SelectedTabChangingEventArgs(t)
            RaiseEvent SelectedTabChanging(Me, args)
            If args.Cancel Then e.Cancel = True
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not mSyncing Then RaiseIfChanged()
        End Sub

        ''' <summary>The tab selected when the control is made is announced once its page's controls are made too
        ''' (Windows Forms makes a control's children before the control; Mono shows the page after).</summary>
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If MyBase.SelectedTab Is Nothing OrElse MyBase.SelectedTab.Created Then RaiseIfChanged()
        End Sub

        Friend Sub RaiseIfChanged()
            If Not Created Then Return
            Dim t As UltraTab = SelectedTab
            If t Is mLastTab Then Return
            Dim previous As UltraTab = mLastTab
            mLastTab = t
            Dim args As New SelectedTabChangedEventArgs(previous, t)
            RaiseEvent SelectedTabChanged(Me, args)
            RaiseEvent ActiveTabChanged(Me, args)
        End Sub
    End Class

End Namespace
