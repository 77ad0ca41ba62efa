' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinGrid.UltraCombo: a ComboBox underneath that lists the rows of its
' DataSource (hidden rows left out), shows the DisplayMember and gives the ValueMember as Value.
' Its layout (band 0, one column for each property of the list's items) is handed to
' InitializeLayout when the data source is set.

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' Items of the underlying ComboBox are Entry objects, one for each list position that is not
    ''' hidden, holding that position and its text. Rebind rebuilds band 0's columns from the item
    ''' properties and then calls Refill to relist the entries. Rows are cached by list position,
    ''' and the cache is cleared on a rebind or on any list change other than an item change.
    ''' </summary>
    Public Class UltraCombo
        Inherits ComboBox
        Implements ILayoutOwner, ISupportInitialize

        ''' <summary>One shown row of the list: its position in the data source and its text.</summary>
        Private Class Entry
            Public ReadOnly ListIndex As Integer
            Public ReadOnly Text As String

            Public Sub New(ByVal listIndex As Integer, ByVal text As String)
                Me.ListIndex = listIndex
                Me.Text = text
            End Sub

            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        Private ReadOnly mLayout As UltraGridLayout
        Private ReadOnly mRows As RowsCollection
        Private ReadOnly mRowCache As New Dictionary(Of Integer, UltraGridRow)
        Private ReadOnly mHidden As New HashSet(Of Integer)
        Private ReadOnly mAppearance As AppearanceHolder
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mDisplayMember As String = ""
        Private mValueMember As String = ""
        Private mList As IList
        Private WithEvents mBindingList As IBindingList
        Private mFilling As Boolean
        Private mLastIndex As Integer = -1

        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        Public Event RowSelected As EventHandler(Of RowSelectedEventArgs)
        Public Event ValueChanged As EventHandler
        Public Event BeforeDropDown As CancelEventHandler
        Public Event AfterDropDown As EventHandler
        Public Event AfterCloseUp As EventHandler
        ''' <summary>
        ''' Declared but never raised in this stub, unlike Infragistics, which raises it as the
        ''' pointer enters each UI element.
        ''' </summary>
        Public Event MouseEnterElement As UIElementEventHandler

        Public Sub New()
            mLayout = New UltraGridLayout(Me)
            mRows = New RowsCollection(Me)
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
            CheckedListSettings = New CheckedListSettings()
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property DisplayLayout() As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property

        Private ReadOnly Property OwnerControl() As Control Implements ILayoutOwner.OwnerControl
            Get
                Return Me
            End Get
        End Property

        Private Sub ApplyLayout() Implements ILayoutOwner.ApplyLayout
        End Sub

        Public ReadOnly Property Rows() As RowsCollection
            Get
                Return mRows
            End Get
        End Property

        Public Property CheckedListSettings() As CheckedListSettings
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property UseFlatMode() As DefaultableBoolean
        Public Property AutoEdit() As Boolean
        ''' <summary>
        ''' Only stored here, so typed text outside the list is still accepted; in Infragistics
        ''' setting it True rejects such text.
        ''' </summary>
        Public Property LimitToList() As Boolean

        Public Property Appearance() As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Private Sub AppearanceSet(ByVal a As Appearance)
            a.ApplyTo(Me)
        End Sub

        Public Shadows Property DropDownStyle() As UltraComboStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, UltraComboStyle.DropDownList, UltraComboStyle.DropDown)
            End Get
            Set(ByVal value As UltraComboStyle)
                MyBase.DropDownStyle = If(value = UltraComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

#Region "Data"
        Public Shadows Property DataSource() As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Rebind()
            End Set
        End Property

        Public Property DataMember() As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                mDataMember = If(value, "")
                Rebind()
            End Set
        End Property

        Public Shadows Property DisplayMember() As String
            Get
                Return mDisplayMember
            End Get
            Set(ByVal value As String)
                mDisplayMember = If(value, "")
                Refill()
            End Set
        End Property

        Public Shadows Property ValueMember() As String
            Get
                Return mValueMember
            End Get
            Set(ByVal value As String)
                mValueMember = If(value, "")
            End Set
        End Property

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            mDataSource = dataSource
            mDataMember = If(dataMember, "")
            Rebind()
        End Sub

        ''' <summary>Takes the list and its item properties, makes band 0's columns, lists the rows.</summary>
        Private Sub Rebind()
            mList = Nothing
            mBindingList = Nothing
            mRowCache.Clear()
            mHidden.Clear()
            Dim band As UltraGridBand = mLayout.FirstBand()
            For Each c As UltraGridColumn In band.Columns.ToArray()
                If c.AutoCreated Then band.Columns.Remove(c) Else c.mProperty = Nothing
            Next
            If mDataSource IsNot Nothing Then
                mList = ListOf(mDataSource, mDataMember)
                mBindingList = TryCast(mList, IBindingList)
                For Each pd As PropertyDescriptor In ItemProperties(mList)
                    Dim col As UltraGridColumn = band.Columns.Find(pd.Name)
                    If col Is Nothing Then
                        col = New UltraGridColumn(pd.Name)
                        col.AutoCreated = True
                        If mLayout.NewColumnLoadStyle = NewColumnLoadStyle.Hide Then col.Hidden = True
                        band.Columns.Add(col)
                    End If
                    col.mProperty = pd
                Next
            End If
            Refill()
            If mDataSource IsNot Nothing Then RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(mLayout))
        End Sub

        Private Sub mBindingList_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles mBindingList.ListChanged
            If e.ListChangedType <> ListChangedType.ItemChanged Then mRowCache.Clear()
            Refill()
        End Sub

        ''' <summary>The list a data source and member stand for (a table's default view, say).</summary>
        Private Shared Function ListOf(ByVal source As Object, ByVal member As String) As IList
            Dim ds As DataSet = TryCast(source, DataSet)
            If ds IsNot Nothing AndAlso member <> "" AndAlso ds.Tables.Contains(member) Then Return ds.Tables(member).DefaultView
            Dim value As Object = source
            If member <> "" AndAlso Not TypeOf source Is IListSource Then
                Dim pd As PropertyDescriptor = TypeDescriptor.GetProperties(source).Find(member, True)
                If pd IsNot Nothing Then value = pd.GetValue(source)
            End If
            If TypeOf value Is IListSource Then value = DirectCast(value, IListSource).GetList()
            Return TryCast(value, IList)
        End Function

        ''' <summary>The properties of a list's items: from the list itself, its first item, or its item type.</summary>
        Private Shared Function ItemProperties(ByVal list As IList) As PropertyDescriptorCollection
            If list Is Nothing Then Return New PropertyDescriptorCollection(Nothing)
            If TypeOf list Is ITypedList Then Return DirectCast(list, ITypedList).GetItemProperties(Nothing)
            If list.Count > 0 AndAlso list(0) IsNot Nothing Then Return TypeDescriptor.GetProperties(list(0))
            Dim indexer As Reflection.PropertyInfo = list.GetType().GetProperty("Item", New Type() {GetType(Integer)})
            If indexer IsNot Nothing AndAlso indexer.PropertyType IsNot GetType(Object) Then Return TypeDescriptor.GetProperties(indexer.PropertyType)
            Return New PropertyDescriptorCollection(Nothing)
        End Function

        Friend ReadOnly Property ListCount() As Integer
            Get
                Return If(mList Is Nothing, 0, mList.Count)
            End Get
        End Property

        Friend Function ItemAt(ByVal listIndex As Integer) As Object
            If mList Is Nothing OrElse listIndex < 0 OrElse listIndex >= mList.Count Then Return Nothing
            Return mList(listIndex)
        End Function

        Friend Function RowAt(ByVal listIndex As Integer) As UltraGridRow
            Dim r As UltraGridRow = Nothing
            If Not mRowCache.TryGetValue(listIndex, r) Then
                r = New UltraGridRow(Me, listIndex)
                mRowCache(listIndex) = r
            End If
            Return r
        End Function

        Friend Function ValueOf(ByVal listIndex As Integer, ByVal column As UltraGridColumn) As Object
            Dim item As Object = ItemAt(listIndex)
            If item Is Nothing OrElse column Is Nothing OrElse column.mProperty Is Nothing Then Return Nothing
            Return column.mProperty.GetValue(item)
        End Function

        Private Function MemberValue(ByVal listIndex As Integer, ByVal member As String) As Object
            If String.IsNullOrEmpty(member) Then Return ItemAt(listIndex)
            Return ValueOf(listIndex, mLayout.FirstBand().Columns.Find(member))
        End Function

        Private Function DisplayText(ByVal listIndex As Integer) As String
            Dim v As Object
            If mDisplayMember <> "" Then
                v = MemberValue(listIndex, mDisplayMember)
            Else
                Dim shown As UltraGridColumn = mLayout.FirstBand().Columns.FirstOrDefault(Function(c) c.mProperty IsNot Nothing AndAlso Not c.Hidden)
                v = If(shown Is Nothing, ItemAt(listIndex), ValueOf(listIndex, shown))
            End If
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Return v.ToString()
        End Function

        ''' <summary>Lists the rows that are not hidden, keeping the chosen row.</summary>
        Friend Sub Refill()
            Dim keep As Integer = CurrentListIndex()
            mFilling = True
            Try
                BeginUpdate()
                Items.Clear()
                For i As Integer = 0 To ListCount - 1
                    If Not mHidden.Contains(i) Then Items.Add(New Entry(i, DisplayText(i)))
                Next
                EndUpdate()
                SelectListIndex(keep)
            Finally
                mFilling = False
            End Try
        End Sub

        Friend Sub SetHidden(ByVal listIndex As Integer, ByVal hidden As Boolean)
            If hidden = mHidden.Contains(listIndex) Then Return
            If hidden Then mHidden.Add(listIndex) Else mHidden.Remove(listIndex)
            Refill()
        End Sub

        Friend Function IsHidden(ByVal listIndex As Integer) As Boolean
            Return mHidden.Contains(listIndex)
        End Function

        Private Function CurrentListIndex() As Integer
            Dim e As Entry = TryCast(SelectedItem, Entry)
            Return If(e Is Nothing, -1, e.ListIndex)
        End Function

        Private Sub SelectListIndex(ByVal listIndex As Integer)
            For i As Integer = 0 To Items.Count - 1
                If DirectCast(Items(i), Entry).ListIndex = listIndex Then
                    SelectedIndex = i
                    Return
                End If
            Next
            SelectedIndex = -1
        End Sub

        ''' <summary>The chosen row, or Nothing.</summary>
        Public Property SelectedRow() As UltraGridRow
            Get
                Dim i As Integer = CurrentListIndex()
                Return If(i < 0, Nothing, RowAt(i))
            End Get
            Set(ByVal value As UltraGridRow)
                SelectListIndex(If(value Is Nothing, -1, value.Index))
            End Set
        End Property

        Public Property ActiveRow() As UltraGridRow
            Get
                Return SelectedRow
            End Get
            Set(ByVal value As UltraGridRow)
                SelectedRow = value
            End Set
        End Property

        ''' <summary>The ValueMember of the chosen row (the typed text where nothing is chosen), or Nothing.</summary>
        Public Property Value() As Object
            Get
                Dim i As Integer = CurrentListIndex()
                If i < 0 Then
                    If MyBase.DropDownStyle <> ComboBoxStyle.DropDownList AndAlso Text <> "" Then Return Text
                    Return Nothing
                End If
                Return MemberValue(i, mValueMember)
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    SelectedIndex = -1
                    If MyBase.DropDownStyle <> ComboBoxStyle.DropDownList Then Text = ""
                    Return
                End If
                For Each e As Entry In Items
                    If SameValue(MemberValue(e.ListIndex, mValueMember), value) Then
                        SelectedItem = e
                        Return
                    End If
                Next
                SelectedIndex = -1
                If MyBase.DropDownStyle <> ComboBoxStyle.DropDownList Then Text = value.ToString()
            End Set
        End Property

        Private Shared Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse TypeOf a Is DBNull Then Return False
            If a.Equals(b) Then Return True
            Return String.Equals(a.ToString().Trim(), b.ToString().Trim(), StringComparison.OrdinalIgnoreCase)
        End Function
#End Region

#Region "Events"
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If mFilling Then Return
            Dim i As Integer = CurrentListIndex()
            If i = mLastIndex Then Return
            mLastIndex = i
            RaiseEvent RowSelected(Me, New RowSelectedEventArgs(SelectedRow))
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not mFilling AndAlso MyBase.DropDownStyle <> ComboBoxStyle.DropDownList AndAlso SelectedIndex < 0 Then
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            Dim c As New CancelEventArgs()
            RaiseEvent BeforeDropDown(Me, c)
            MyBase.OnDropDown(e)
            If c.Cancel Then
                ' A cancelled drop-down still opens here and is closed afterwards, whereas in
                ' Infragistics cancelling keeps it from opening at all.
                BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
            Else
                RaiseEvent AfterDropDown(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnDropDownClosed(ByVal e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub
#End Region

    End Class

    ''' <summary>The check-box list settings of a combo; kept.</summary>
    Public Class CheckedListSettings
        Public Property CheckStateMember() As String
        Public Property EditorValueSource() As Integer
        Public Property ItemCheckArea() As Integer
    End Class

End Namespace
