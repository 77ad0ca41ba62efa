' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinGrid: the layout model (layout, bands, columns, headers, groups,
' overrides). The grid (a DataGridView) and the combo (a ComboBox) own a layout; a column of
' band 0 keeps its settings and, once the control has the matching data column, passes them on.

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>What a layout asks of the control that owns it.</summary>
    Friend Interface ILayoutOwner
        Sub ApplyLayout()
        ReadOnly Property OwnerControl() As Control
    End Interface

    Public Class UltraGridLayout
        Private ReadOnly mOwner As ILayoutOwner
        Private ReadOnly mBands As BandsCollection
        Private ReadOnly mOverride As UltraGridOverride
        Private ReadOnly mAppearance As AppearanceHolder
        Private mAutoFitStyle As AutoFitStyle
        Private mUIElement As UltraGridUIElement

        Friend Sub New(ByVal owner As ILayoutOwner)
            mOwner = owner
            mBands = New BandsCollection(Me)
            mOverride = New UltraGridOverride(Me)
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
            GroupByBox = New GroupByBox()
            CaptionAppearance = New Appearance()
        End Sub

        Friend ReadOnly Property Owner() As ILayoutOwner
            Get
                Return mOwner
            End Get
        End Property

        Public ReadOnly Property Grid() As Control
            Get
                Return If(mOwner Is Nothing, Nothing, mOwner.OwnerControl)
            End Get
        End Property

        Public ReadOnly Property Bands() As BandsCollection
            Get
                Return mBands
            End Get
        End Property

        ''' <summary>The designer hands its band definitions in here.</summary>
        Public ReadOnly Property BandsSerializer() As BandsCollection
            Get
                Return mBands
            End Get
        End Property

        Public ReadOnly Property [Override]() As UltraGridOverride
            Get
                Return mOverride
            End Get
        End Property

        Public Property Appearance() As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Friend ReadOnly Property HasAppearance() As Boolean
            Get
                Return mAppearance.HasValue
            End Get
        End Property

        Private Sub AppearanceSet(ByVal a As Appearance)
            NotifyChanged()
        End Sub

        Public Property AutoFitStyle() As AutoFitStyle
            Get
                Return mAutoFitStyle
            End Get
            Set(ByVal value As AutoFitStyle)
                mAutoFitStyle = value
                NotifyChanged()
            End Set
        End Property

        Public Property AutoFitColumns() As Boolean
            Get
                Return mAutoFitStyle = AutoFitStyle.ResizeAllColumns
            End Get
            Set(ByVal value As Boolean)
                AutoFitStyle = If(value, AutoFitStyle.ResizeAllColumns, AutoFitStyle.None)
            End Set
        End Property

        Public Property CaptionAppearance() As Appearance
        Public Property CaptionVisible() As DefaultableBoolean
        Public Property BorderStyle() As UIElementBorderStyle
        Public Property BorderStyleCaption() As UIElementBorderStyle
        Public Property GroupByBox() As GroupByBox
        Public Property MaxColScrollRegions() As Integer
        Public Property MaxRowScrollRegions() As Integer
        Public Property ScrollBounds() As ScrollBounds
        Public Property ScrollStyle() As ScrollStyle
        Public Property TabNavigation() As TabNavigation
        Public Property ViewStyleBand() As ViewStyleBand
        Public Property ViewStyle() As ViewStyle
        Public Property NewColumnLoadStyle() As NewColumnLoadStyle
        Public Property UseFixedHeaders() As Boolean
        Public Property InterBandSpacing() As Integer
        Public Property RowConnectorStyle() As Integer
        Public Property EmptyRowSettings() As Object

        Public ReadOnly Property UIElement() As UltraGridUIElement
            Get
                If mUIElement Is Nothing Then mUIElement = New UltraGridUIElement(Me)
                Return mUIElement
            End Get
        End Property

        Public ReadOnly Property Rows() As RowsCollection
            Get
                Dim g As UltraGrid = TryCast(Grid, UltraGrid)
                If g IsNot Nothing Then Return g.Rows
                Dim c As UltraCombo = TryCast(Grid, UltraCombo)
                If c IsNot Nothing Then Return c.Rows
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Only the bands are cleared here; the other layout settings, the override and the
        ''' appearance keep their values. Infragistics' Reset restores the whole layout to its
        ''' defaults.
        ''' </summary>
        Public Sub Reset()
            mBands.Clear()
        End Sub

        Friend Sub NotifyChanged()
            If mOwner IsNot Nothing Then mOwner.ApplyLayout()
        End Sub

        ''' <summary>Band 0, made on first use.</summary>
        Friend Function FirstBand() As UltraGridBand
            If mBands.Count = 0 Then mBands.Add(New UltraGridBand("Band 0", -1))
            Return mBands(0)
        End Function
    End Class

    Public Class GroupByBox
        Public Property Appearance() As Appearance = New Appearance()
        Public Property BandLabelAppearance() As Appearance = New Appearance()
        Public Property PromptAppearance() As Appearance = New Appearance()
        Public Property BorderStyle() As UIElementBorderStyle
        ''' <summary>
        ''' The group-by box starts hidden in this stub. In Infragistics the UltraGrid shows it by
        ''' default.
        ''' </summary>
        Public Property Hidden() As Boolean = True
        Public Property Prompt() As String
    End Class

    Public Class BandsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraGridBand)
        Private ReadOnly mLayout As UltraGridLayout

        Friend Sub New(ByVal layout As UltraGridLayout)
            mLayout = layout
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraGridBand)
            item.mLayout = mLayout
            item.mIndex = index
            MyBase.InsertItem(index, item)
            If mLayout IsNot Nothing Then mLayout.NotifyChanged()
        End Sub

        ''' <summary>A band by position, by key, or band 0 for anything else (a band's owner, say).</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As Object) As UltraGridBand
            Get
                If TypeOf key Is String Then
                    For Each b As UltraGridBand In Me
                        If String.Equals(b.Key, CStr(key), StringComparison.OrdinalIgnoreCase) Then Return b
                    Next
                ElseIf key IsNot Nothing AndAlso IsNumeric(key) Then
                    Dim i As Integer = CInt(key)
                    If i >= 0 AndAlso i < Count Then Return MyBase.Item(i)
                    If i = 0 AndAlso mLayout IsNot Nothing Then Return mLayout.FirstBand()
                    Return Nothing
                End If
                ' A string key that matches no band ends the loop and comes here, so it yields
                ' band 0, which is made if it is missing. Infragistics throws for a key the
                ' collection does not hold.
                If mLayout IsNot Nothing Then Return mLayout.FirstBand()
                Return If(Count > 0, MyBase.Item(0), Nothing)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraGridBand
            Get
                Return Me.Item(CObj(index))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraGridBand
            Get
                Return Me.Item(CObj(key))
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            For Each b As UltraGridBand In Me
                If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function
    End Class

    Public Class UltraGridBand
        Friend mLayout As UltraGridLayout
        Friend mIndex As Integer
        Private ReadOnly mColumns As ColumnsCollection
        Private ReadOnly mGroups As GroupsCollection
        Private ReadOnly mOverride As UltraGridOverride
        Private mColHeadersVisible As Boolean = True
        Private mKey As String

        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
            mKey = key
            mColumns = New ColumnsCollection(Me)
            mGroups = New GroupsCollection(Me)
            mOverride = New UltraGridOverride(Nothing)
            mOverride.mBand = Me
            Header = New BandHeader()
        End Sub

        Public Sub New()
            Me.New("", -1)
        End Sub

        Public Property Key() As String
            Get
                Return mKey
            End Get
            Set(ByVal value As String)
                mKey = value
            End Set
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                Return mIndex
            End Get
        End Property

        Public ReadOnly Property Layout() As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property

        Public ReadOnly Property Columns() As ColumnsCollection
            Get
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property Groups() As GroupsCollection
            Get
                Return mGroups
            End Get
        End Property

        Public ReadOnly Property [Override]() As UltraGridOverride
            Get
                Return mOverride
            End Get
        End Property

        Public Property ColHeadersVisible() As Boolean
            Get
                Return mColHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                mColHeadersVisible = value
                NotifyChanged()
            End Set
        End Property

        Public Property GroupHeadersVisible() As Boolean = True
        Public Property Hidden() As Boolean
        Public Property Indentation() As Integer
        Public Property CardView() As Boolean
        Public Property Header() As BandHeader
        Public Property AutoPreviewEnabled() As Boolean
        Public Property HeaderVisible() As Boolean

        Friend Sub NotifyChanged()
            If mLayout IsNot Nothing Then mLayout.NotifyChanged()
        End Sub

        ''' <summary>
        ''' Both arguments are ignored, and each column is sized on its own. In Infragistics,
        ''' sameWidth gives all columns one width, and the size type chooses which rows are
        ''' measured.
        ''' </summary>
        Public Sub PerformAutoResizeColumns(ByVal sameWidth As Boolean, ByVal type As Object)
            For Each c As UltraGridColumn In mColumns
                c.PerformAutoResize()
            Next
        End Sub
    End Class

    Public Class BandHeader
        Public Property Caption() As String
        Public Property Appearance() As Appearance = New Appearance()
    End Class

    Public Class ColumnsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraGridColumn)
        Private ReadOnly mBand As UltraGridBand

        Friend Sub New(ByVal band As UltraGridBand)
            mBand = band
        End Sub

        Public ReadOnly Property Band() As UltraGridBand
            Get
                Return mBand
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraGridColumn)
            item.mBand = mBand
            MyBase.InsertItem(index, item)
        End Sub

        Public Overloads Function Add(ByVal key As String) As UltraGridColumn
            Dim c As New UltraGridColumn(key)
            MyBase.Add(c)
            Dim g As UltraGrid = TryCast(If(mBand.Layout Is Nothing, Nothing, mBand.Layout.Grid), UltraGrid)
            If g IsNot Nothing Then g.AddUnboundColumn(c)
            Return c
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal caption As String) As UltraGridColumn
            Dim c As UltraGridColumn = Add(key)
            c.Header.Caption = caption
            Return c
        End Function

        Public Sub AddRange(ByVal columns As Object())
            For Each o As Object In columns
                Dim c As UltraGridColumn = TryCast(o, UltraGridColumn)
                If c IsNot Nothing Then MyBase.Add(c)
            Next
        End Sub

        Public Function Find(ByVal key As String) As UltraGridColumn
            For Each c As UltraGridColumn In Me
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function Exists(ByVal key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        ''' <summary>A column by position or by key; Nothing where there is none.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As Object) As UltraGridColumn
            Get
                If TypeOf key Is UltraGridColumn Then Return DirectCast(key, UltraGridColumn)
                ' A key that matches no column gives Nothing here. Infragistics throws for a
                ' missing key, so code written for it checks Exists first.
                If TypeOf key Is String Then Return Find(CStr(key))
                If key IsNot Nothing AndAlso IsNumeric(key) Then
                    Dim i As Integer = CInt(key)
                    If i >= 0 AndAlso i < Count Then Return MyBase.Item(i)
                End If
                Return Nothing
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraGridColumn
            Get
                Return Me.Item(CObj(index))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                Return Find(key)
            End Get
        End Property
    End Class

    Public Class UltraGridColumn
        Friend mBand As UltraGridBand
        Private mKey As String
        Private ReadOnly mHeader As GridColumnHeader
        Private mHidden As Boolean
        Private mWidth As Integer
        Private mActivation As Activation
        Private mFormat As String
        Private ReadOnly mCellAppearance As AppearanceHolder
        Friend mDgvColumn As DataGridViewColumn
        Friend mProperty As PropertyDescriptor
        Friend AutoCreated As Boolean

        Public Sub New(ByVal key As String)
            mKey = key
            mHeader = New GridColumnHeader(Me)
            mCellAppearance = New AppearanceHolder(AddressOf CellAppearanceSet)
        End Sub

        Public Sub New(ByVal key As String, ByVal index As Integer)
            Me.New(key)
        End Sub

        Public Sub New(ByVal key As String, ByVal index As Integer, ByVal valueList As Object, ByVal sortIndicator As Integer, ByVal isBound As Boolean)
            Me.New(key)
        End Sub

        Public Sub New(ByVal key As String, ByVal index As Integer, ByVal valueList As Object, ByVal sortIndicator As Integer, ByVal isBound As Boolean, ByVal isChaptered As Boolean)
            Me.New(key)
        End Sub

        ''' <summary>Joins this column to the data grid column that shows it, and passes the settings on.</summary>
        Friend Sub Attach(ByVal dc As DataGridViewColumn)
            mDgvColumn = dc
            If dc Is Nothing Then Return
            If mHeader.mCaption IsNot Nothing Then dc.HeaderText = mHeader.mCaption
            If mHidden Then dc.Visible = False
            If mWidth > 0 Then dc.Width = mWidth
            If mHeader.Fixed Then dc.Frozen = True
            If mActivation <> Activation.AllowEdit Then dc.ReadOnly = True
            If mFormat IsNot Nothing Then dc.DefaultCellStyle.Format = mFormat
            If mCellAppearance.HasValue Then CellAppearanceSet(mCellAppearance.Value)
            mHeader.ApplyAppearance()
        End Sub

        Public Property Key() As String
            Get
                Return mKey
            End Get
            Set(ByVal value As String)
                mKey = value
            End Set
        End Property

        Public ReadOnly Property Header() As GridColumnHeader
            Get
                Return mHeader
            End Get
        End Property

        Public ReadOnly Property Band() As UltraGridBand
            Get
                Return mBand
            End Get
        End Property

        Public ReadOnly Property Index() As Integer
            Get
                If mBand Is Nothing Then Return -1
                Return mBand.Columns.IndexOf(Me)
            End Get
        End Property

        Public Property Hidden() As Boolean
            Get
                Return mHidden
            End Get
            Set(ByVal value As Boolean)
                mHidden = value
                If mDgvColumn IsNot Nothing Then mDgvColumn.Visible = Not value
            End Set
        End Property

        Public Property Width() As Integer
            Get
                If mDgvColumn IsNot Nothing Then Return mDgvColumn.Width
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                If mDgvColumn IsNot Nothing AndAlso value > 0 Then mDgvColumn.Width = value
            End Set
        End Property

        Public Property CellActivation() As Activation
            Get
                Return mActivation
            End Get
            Set(ByVal value As Activation)
                mActivation = value
                If mDgvColumn IsNot Nothing Then mDgvColumn.ReadOnly = (value <> Activation.AllowEdit)
            End Set
        End Property

        Public ReadOnly Property IsReadOnly() As Boolean
            Get
                If mDgvColumn IsNot Nothing Then Return mDgvColumn.ReadOnly
                Return mActivation <> Activation.AllowEdit OrElse (mProperty IsNot Nothing AndAlso mProperty.IsReadOnly)
            End Get
        End Property

        Public Property Format() As String
            Get
                Return mFormat
            End Get
            Set(ByVal value As String)
                mFormat = value
                If mDgvColumn IsNot Nothing Then mDgvColumn.DefaultCellStyle.Format = value
            End Set
        End Property

        Public Property CellAppearance() As Appearance
            Get
                Return mCellAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mCellAppearance.Value = value
            End Set
        End Property

        Private Sub CellAppearanceSet(ByVal a As Appearance)
            If mDgvColumn IsNot Nothing AndAlso a IsNot Nothing Then
                a.ApplyTo(mDgvColumn.DefaultCellStyle, If(mDgvColumn.DataGridView Is Nothing, Nothing, mDgvColumn.DataGridView.Font))
            End If
        End Sub

        Public ReadOnly Property DataType() As Type
            Get
                If mDgvColumn IsNot Nothing AndAlso mDgvColumn.ValueType IsNot Nothing Then Return mDgvColumn.ValueType
                If mProperty IsNot Nothing Then Return mProperty.PropertyType
                Return GetType(Object)
            End Get
        End Property

        Public Property Group() As UltraGridGroup
        Public Property AutoCompleteMode() As AutoCompleteMode
        Public Property CellClickAction() As CellClickAction
        Public Property MaskInput() As String
        Public Property Nullable() As Object
        Public Property ValueList() As Object
        Public Property Tag() As Object
        Public Property MinWidth() As Integer
        Public Property MaxWidth() As Integer
        Public Property CellMultiLine() As DefaultableBoolean
        Public Property HiddenWhenGroupBy() As DefaultableBoolean
        Public Property SortIndicator() As Integer
        Public Property AllowRowFiltering() As DefaultableBoolean
        Public Property MinValue() As Object
        Public Property MaxValue() As Object
        Public Property MaskDataMode() As UltraWinMaskedEdit.MaskMode
        Public Property MaskClipMode() As UltraWinMaskedEdit.MaskMode
        Public Property MaskDisplayMode() As UltraWinMaskedEdit.MaskMode
        Public Property PromptChar() As Char
        Public Property PadChar() As Char
        Public Property EditorControl() As Control

        Public Sub PerformAutoResize()
            If mDgvColumn IsNot Nothing AndAlso mDgvColumn.DataGridView IsNot Nothing Then
                mDgvColumn.DataGridView.AutoResizeColumn(mDgvColumn.Index)
            End If
        End Sub

        ''' <summary>
        ''' The size type is ignored. DataGridView.AutoResizeColumn with only an index sizes to all
        ''' cells, the header included. In Infragistics the type chooses visible rows, all rows in
        ''' the band, or no resizing.
        ''' </summary>
        Public Sub PerformAutoResize(ByVal type As PerformAutoSizeType)
            PerformAutoResize()
        End Sub

        Public Sub PerformAutoResize(ByVal type As PerformAutoSizeType, ByVal includeHeader As Boolean)
            If mDgvColumn IsNot Nothing AndAlso mDgvColumn.DataGridView IsNot Nothing Then
                mDgvColumn.DataGridView.AutoResizeColumn(mDgvColumn.Index, If(includeHeader, DataGridViewAutoSizeColumnMode.DisplayedCells, DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader))
            End If
        End Sub

        Public Overrides Function ToString() As String
            Return mKey
        End Function
    End Class

    Public Class GridColumnHeader
        Private ReadOnly mColumn As UltraGridColumn
        Friend mCaption As String
        Private mVisiblePosition As Integer = -1
        Private mFixed As Boolean
        Private ReadOnly mAppearance As AppearanceHolder

        Friend Sub New(ByVal column As UltraGridColumn)
            mColumn = column
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
        End Sub

        Public ReadOnly Property Column() As UltraGridColumn
            Get
                Return mColumn
            End Get
        End Property

        Public Property Caption() As String
            Get
                If mColumn.mDgvColumn IsNot Nothing Then Return mColumn.mDgvColumn.HeaderText
                Return If(mCaption, mColumn.Key)
            End Get
            Set(ByVal value As String)
                mCaption = value
                If mColumn.mDgvColumn IsNot Nothing Then mColumn.mDgvColumn.HeaderText = value
            End Set
        End Property

        Public Property VisiblePosition() As Integer
            Get
                If mColumn.mDgvColumn IsNot Nothing Then Return mColumn.mDgvColumn.DisplayIndex
                Return mVisiblePosition
            End Get
            Set(ByVal value As Integer)
                mVisiblePosition = value
                Dim dc As DataGridViewColumn = mColumn.mDgvColumn
                If dc IsNot Nothing AndAlso dc.DataGridView IsNot Nothing AndAlso value >= 0 Then
                    dc.DisplayIndex = Math.Min(value, dc.DataGridView.Columns.Count - 1)
                End If
            End Set
        End Property

        Friend ReadOnly Property StoredVisiblePosition() As Integer
            Get
                Return mVisiblePosition
            End Get
        End Property

        Public Property Fixed() As Boolean
            Get
                Return mFixed
            End Get
            Set(ByVal value As Boolean)
                mFixed = value
                If mColumn.mDgvColumn IsNot Nothing Then mColumn.mDgvColumn.Frozen = value
            End Set
        End Property

        Public Property Appearance() As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Friend Sub ApplyAppearance()
            If mAppearance.HasValue Then AppearanceSet(mAppearance.Value)
        End Sub

        Private Sub AppearanceSet(ByVal a As Appearance)
            Dim dc As DataGridViewColumn = mColumn.mDgvColumn
            If dc IsNot Nothing AndAlso a IsNot Nothing Then
                a.ApplyTo(dc.HeaderCell.Style, If(dc.DataGridView Is Nothing, Nothing, dc.DataGridView.ColumnHeadersDefaultCellStyle.Font))
            End If
        End Sub

        Public Property Enabled() As Boolean = True
        Public Property FixedHeaderIndicator() As FixedHeaderIndicator
        Public Property CheckBoxVisibility() As HeaderCheckBoxVisibility
        Public Property ToolTipText() As String
    End Class

    Public Class GroupsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraGridGroup)
        Private ReadOnly mBand As UltraGridBand

        Friend Sub New(ByVal band As UltraGridBand)
            mBand = band
        End Sub

        Public Overloads Function Add(ByVal key As String) As UltraGridGroup
            Dim g As New UltraGridGroup(key)
            MyBase.Add(g)
            Return g
        End Function

        Public Overloads Function Add(ByVal key As String, ByVal caption As String) As UltraGridGroup
            Dim g As UltraGridGroup = Add(key)
            g.Header.Caption = caption
            Return g
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal key As Object) As UltraGridGroup
            Get
                If TypeOf key Is String Then
                    For Each g As UltraGridGroup In Me
                        If String.Equals(g.Key, CStr(key), StringComparison.OrdinalIgnoreCase) Then Return g
                    Next
                    ' A missing group key gives Nothing here, and Exists depends on that.
                    ' Infragistics throws for a key it does not hold.
                    Return Nothing
                End If
                Return MyBase.Item(CInt(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As UltraGridGroup
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me(CObj(key)) IsNot Nothing
        End Function
    End Class

    ''' <summary>A caption over several columns; Windows Forms has no such band, so it is kept.</summary>
    Public Class UltraGridGroup
        Private ReadOnly mColumns As GroupColumnsCollection

        Public Sub New(ByVal key As String)
            Me.Key = key
            Header = New GroupHeader()
            mColumns = New GroupColumnsCollection(Me)
        End Sub

        Public Sub New(ByVal key As String, ByVal index As Integer)
            Me.New(key)
        End Sub

        Public Property Key() As String
        Public Property Header() As GroupHeader
        Public Property Hidden() As Boolean
        Public Property Width() As Integer

        Public ReadOnly Property Columns() As GroupColumnsCollection
            Get
                Return mColumns
            End Get
        End Property
    End Class

    Public Class GroupHeader
        Public Property Caption() As String
        Public Property VisiblePosition() As Integer
        Public Property Appearance() As Appearance = New Appearance()
        Public Property Enabled() As Boolean = True
        Public Property FixedHeaderIndicator() As FixedHeaderIndicator
        Public Property Fixed() As Boolean
    End Class

    Public Class GroupColumnsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UltraGridColumn)
        Private ReadOnly mGroup As UltraGridGroup

        Friend Sub New(ByVal group As UltraGridGroup)
            mGroup = group
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraGridColumn)
            item.Group = mGroup
            MyBase.InsertItem(index, item)
        End Sub

        ''' <summary>
        ''' The visible position is ignored, and so is the level in the next overload. The column is
        ''' only appended and given this group, while Infragistics uses these values to place the
        ''' column inside the group.
        ''' </summary>
        Public Overloads Sub Add(ByVal column As UltraGridColumn, ByVal visiblePosition As Integer)
            MyBase.Add(column)
        End Sub

        Public Overloads Sub Add(ByVal column As UltraGridColumn, ByVal visiblePosition As Integer, ByVal levelNumber As Integer)
            MyBase.Add(column)
        End Sub
    End Class

    ''' <summary>
    ''' Grid-wide or band-wide settings. The ones Windows Forms has (row selectors, adding and
    ''' deleting rows, editing, click and select behaviour, row height, appearances) are passed to
    ''' the grid; the others are kept.
    ''' </summary>
    Public Class UltraGridOverride
        Private ReadOnly mLayout As UltraGridLayout
        Friend mBand As UltraGridBand
        Private mRowSelectors As DefaultableBoolean
        Private mAllowAddNew As AllowAddNew
        Private mAllowDelete As DefaultableBoolean
        Private mAllowUpdate As DefaultableBoolean
        Private mCellClickAction As CellClickAction
        Private mSelectTypeRow As SelectType
        Private mHeaderClickAction As HeaderClickAction
        Private mDefaultRowHeight As Integer
        Private ReadOnly mAppearances As New Dictionary(Of String, AppearanceHolder)

        Friend Sub New(ByVal layout As UltraGridLayout)
            mLayout = layout
        End Sub

        Private Sub Changed()
            If mLayout IsNot Nothing Then
                mLayout.NotifyChanged()
            ElseIf mBand IsNot Nothing Then
                mBand.NotifyChanged()
            End If
        End Sub

        Private Function GetAppearance(ByVal name As String) As Appearance
            Return Holder(name).Value
        End Function

        Private Function Holder(ByVal name As String) As AppearanceHolder
            Dim h As AppearanceHolder = Nothing
            If Not mAppearances.TryGetValue(name, h) Then
                h = New AppearanceHolder(Sub(a) Changed())
                mAppearances(name) = h
            End If
            Return h
        End Function

        ''' <summary>The appearance of that name, or Nothing where none was set.</summary>
        Friend Function FindAppearance(ByVal name As String) As Appearance
            Dim h As AppearanceHolder = Nothing
            If mAppearances.TryGetValue(name, h) AndAlso h.HasValue Then Return h.Value
            Return Nothing
        End Function

        Public Property RowSelectors() As DefaultableBoolean
            Get
                Return mRowSelectors
            End Get
            Set(ByVal value As DefaultableBoolean)
                mRowSelectors = value
                Changed()
            End Set
        End Property

        Public Property AllowAddNew() As AllowAddNew
            Get
                Return mAllowAddNew
            End Get
            Set(ByVal value As AllowAddNew)
                mAllowAddNew = value
                Changed()
            End Set
        End Property

        Public Property AllowDelete() As DefaultableBoolean
            Get
                Return mAllowDelete
            End Get
            Set(ByVal value As DefaultableBoolean)
                mAllowDelete = value
                Changed()
            End Set
        End Property

        Public Property AllowUpdate() As DefaultableBoolean
            Get
                Return mAllowUpdate
            End Get
            Set(ByVal value As DefaultableBoolean)
                mAllowUpdate = value
                Changed()
            End Set
        End Property

        Public Property CellClickAction() As CellClickAction
            Get
                Return mCellClickAction
            End Get
            Set(ByVal value As CellClickAction)
                mCellClickAction = value
                Changed()
            End Set
        End Property

        Public Property SelectTypeRow() As SelectType
            Get
                Return mSelectTypeRow
            End Get
            Set(ByVal value As SelectType)
                mSelectTypeRow = value
                Changed()
            End Set
        End Property

        Public Property HeaderClickAction() As HeaderClickAction
            Get
                Return mHeaderClickAction
            End Get
            Set(ByVal value As HeaderClickAction)
                mHeaderClickAction = value
                Changed()
            End Set
        End Property

        Public Property DefaultRowHeight() As Integer
            Get
                Return mDefaultRowHeight
            End Get
            Set(ByVal value As Integer)
                mDefaultRowHeight = value
                Changed()
            End Set
        End Property

        Public Property SelectTypeCell() As SelectType
        Public Property SelectTypeCol() As SelectType
        Public Property MinRowHeight() As Integer
        Public Property CellPadding() As Integer
        Public Property CellSpacing() As Integer
        Public Property BorderStyleCell() As UIElementBorderStyle
        Public Property BorderStyleRow() As UIElementBorderStyle
        Public Property BorderStyleHeader() As UIElementBorderStyle
        Public Property HeaderStyle() As HeaderStyle
        Public Property ExpansionIndicator() As ShowExpansionIndicator
        Public Property AllowColSizing() As Integer
        Public Property AllowColMoving() As Integer
        Public Property AllowColSwapping() As Integer
        Public Property AllowGroupBy() As DefaultableBoolean
        Public Property AllowRowFiltering() As DefaultableBoolean
        Public Property RowSizing() As Integer
        Public Property FixedHeaderIndicator() As FixedHeaderIndicator
        Public Property MaxSelectedRows() As Integer
        Public Property TipStyleCell() As Integer
        Public Property WrapHeaderText() As DefaultableBoolean

        Public Property ActiveCellAppearance() As Appearance
            Get
                Return GetAppearance("ActiveCell")
            End Get
            Set(ByVal value As Appearance)
                Holder("ActiveCell").Value = value
            End Set
        End Property

        Public Property ActiveRowAppearance() As Appearance
            Get
                Return GetAppearance("ActiveRow")
            End Get
            Set(ByVal value As Appearance)
                Holder("ActiveRow").Value = value
            End Set
        End Property

        Public Property CellAppearance() As Appearance
            Get
                Return GetAppearance("Cell")
            End Get
            Set(ByVal value As Appearance)
                Holder("Cell").Value = value
            End Set
        End Property

        Public Property RowAppearance() As Appearance
            Get
                Return GetAppearance("Row")
            End Get
            Set(ByVal value As Appearance)
                Holder("Row").Value = value
            End Set
        End Property

        Public Property RowAlternateAppearance() As Appearance
            Get
                Return GetAppearance("RowAlternate")
            End Get
            Set(ByVal value As Appearance)
                Holder("RowAlternate").Value = value
            End Set
        End Property

        Public Property HeaderAppearance() As Appearance
            Get
                Return GetAppearance("Header")
            End Get
            Set(ByVal value As Appearance)
                Holder("Header").Value = value
            End Set
        End Property

        Public Property SelectedRowAppearance() As Appearance
            Get
                Return GetAppearance("SelectedRow")
            End Get
            Set(ByVal value As Appearance)
                Holder("SelectedRow").Value = value
            End Set
        End Property

        Public Property SelectedAppearance() As Appearance
            Get
                Return GetAppearance("SelectedRow")
            End Get
            Set(ByVal value As Appearance)
                Holder("SelectedRow").Value = value
            End Set
        End Property

        ''' <summary>
        ''' This reads and writes the same holder as SelectedRowAppearance, so setting either one
        ''' changes both. Infragistics keeps the selected cell and selected row appearances as
        ''' separate settings.
        ''' </summary>
        Public Property SelectedCellAppearance() As Appearance
            Get
                Return GetAppearance("SelectedRow")
            End Get
            Set(ByVal value As Appearance)
                Holder("SelectedRow").Value = value
            End Set
        End Property

        Public Property CardAreaAppearance() As Appearance = New Appearance()
        Public Property GroupByRowAppearance() As Appearance = New Appearance()
        Public Property TemplateAddRowAppearance() As Appearance = New Appearance()
        Public Property HotTrackRowAppearance() As Appearance = New Appearance()
        Public Property RowSelectorAppearance() As Appearance = New Appearance()
    End Class

    ''' <summary>The drawn surface of the grid: which row or cell lies under a point.</summary>
    Public Class UltraGridUIElement
        Inherits UIElement
        Private ReadOnly mLayout As UltraGridLayout
        Private mLastPoint As Point = New Point(-1, -1)

        Friend Sub New(ByVal layout As UltraGridLayout)
            MyBase.New(layout.Grid, layout, Nothing)
            mLayout = layout
        End Sub

        Friend Sub SetLastPoint(ByVal p As Point)
            mLastPoint = p
        End Sub

        Public ReadOnly Property LastElementEntered() As UIElement
            Get
                Return ElementFromPoint(mLastPoint)
            End Get
        End Property

        Public Function ElementFromPoint(ByVal p As Point) As UIElement
            Dim g As UltraGrid = TryCast(mLayout.Grid, UltraGrid)
            If g Is Nothing OrElse p.X < 0 Then Return Nothing
            Dim hit As DataGridView.HitTestInfo = g.HitTest(p.X, p.Y)
            If hit.RowIndex < 0 Then Return Me
            Dim row As UltraGridRow = g.RowFor(g.BaseRows(hit.RowIndex))
            Dim rowEl As New RowUIElement(g, row, Me)
            If hit.ColumnIndex >= 0 AndAlso row IsNot Nothing Then
                Return New CellUIElement(g, row.CellFor(g.Columns(hit.ColumnIndex)), rowEl)
            End If
            Return rowEl
        End Function
    End Class

    Public Class RowUIElement
        Inherits UIElement

        Public Sub New(ByVal control As Control, ByVal row As UltraGridRow, ByVal parent As UIElement)
            MyBase.New(control, row, parent)
        End Sub
    End Class

    Public Class CellUIElement
        Inherits UIElement

        Public Sub New(ByVal control As Control, ByVal cell As UltraGridCell, ByVal parent As UIElement)
            MyBase.New(control, cell, parent)
        End Sub
    End Class

End Namespace
