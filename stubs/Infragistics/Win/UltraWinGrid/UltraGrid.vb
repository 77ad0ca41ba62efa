' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinGrid.UltraGrid: a DataGridView underneath. It binds its DataSource,
' shows and edits the cells, and gives the layout (bands, columns, overrides), rows, cells,
' active row and cell, selection, actions and the grid events the code handles.

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits DataGridView
        Implements ILayoutOwner

        Private ReadOnly mLayout As UltraGridLayout
        Private ReadOnly mRows As RowsCollection
        Private ReadOnly mSelected As Selected
        Private ReadOnly mRowCache As New Dictionary(Of DataGridViewRow, UltraGridRow)
        Private mLayoutPending As Boolean = True
        Private mLayoutSource As Object
        Private mLayoutMember As String = ""
        Private mDisplayInitialized As Boolean
        Private mApplying As Boolean
        Private mLastCell As DataGridViewCell
        Private mLastRow As DataGridViewRow

        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        Public Event InitializeRow As EventHandler(Of InitializeRowEventArgs)
        Public Event DisplayInitialized As EventHandler
        Public Event AfterRowActivate As EventHandler
        Public Event AfterCellActivate As EventHandler
        Public Event BeforeCellDeactivate As CancelEventHandler
        Public Event BeforeEnterEditMode As CancelEventHandler
        Public Event AfterEnterEditMode As EventHandler
        Public Event BeforeExitEditMode As CancelEventHandler
        Public Event AfterExitEditMode As EventHandler
        Public Event AfterCellUpdate As EventHandler(Of CellEventArgs)
        Public Event CellChange As EventHandler(Of CellEventArgs)
        Public Event AfterCellListCloseUp As EventHandler(Of CellEventArgs)
        Public Event ClickCell As EventHandler(Of ClickCellEventArgs)
        Public Event DoubleClickCell As EventHandler(Of DoubleClickCellEventArgs)
        Public Event DoubleClickRow As EventHandler(Of DoubleClickRowEventArgs)
        Public Event AfterSelectChange As EventHandler(Of AfterSelectChangeEventArgs)
        Public Event BeforePerformAction As EventHandler(Of BeforeUltraGridPerformActionEventArgs)
        Public Event AfterPerformAction As EventHandler(Of AfterUltraGridPerformActionEventArgs)
        Public Event BeforeRowsDeleted As EventHandler(Of BeforeRowsDeletedEventArgs)
        Public Event MouseEnterElement As UIElementEventHandler
        Public Event PaintRow As PaintRowEventHandler

        Public Sub New()
            mLayout = New UltraGridLayout(Me)
            mRows = New RowsCollection(Me)
            mSelected = New Selected(Me)
            AllowUserToAddRows = False
            AllowUserToResizeRows = False
            BackgroundColor = SystemColors.Window
            KeyActionMappings = New GridKeyActionMappings()
            ActiveColScrollRegion = New ColScrollRegion(Me)
            ActiveRowScrollRegion = New RowScrollRegion(Me)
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

        ''' <summary>The rows of the grid, without the new-row template.</summary>
        Public Shadows ReadOnly Property Rows() As RowsCollection
            Get
                Return mRows
            End Get
        End Property

        Friend ReadOnly Property BaseRows() As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        Public ReadOnly Property Selected() As Selected
            Get
                Return mSelected
            End Get
        End Property

        Public Property UpdateMode() As UpdateMode
        ''' <summary>
        ''' In this stub, UseFlatMode, UseOsThemes and SyncWithCurrencyManager are only stored and
        ''' never read. They change neither the drawing nor how the active row follows the binding
        ''' position, unlike Infragistics, where they do.
        ''' </summary>
        Public Property UseFlatMode() As DefaultableBoolean
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property SyncWithCurrencyManager() As Boolean = True
        ''' <summary>
        ''' The mapping collection starts empty and no key handling here reads it, unlike
        ''' Infragistics, where the grid comes with default mappings that drive its keyboard
        ''' actions.
        ''' </summary>
        Public Property KeyActionMappings() As GridKeyActionMappings
        Public Property ActiveColScrollRegion() As ColScrollRegion
        Public Property ActiveRowScrollRegion() As RowScrollRegion

        Friend Function RowFor(ByVal r As DataGridViewRow) As UltraGridRow
            If r Is Nothing Then Return Nothing
            Dim u As UltraGridRow = Nothing
            If Not mRowCache.TryGetValue(r, u) Then
                u = New UltraGridRow(Me, r)
                mRowCache(r) = u
            End If
            Return u
        End Function

        Public Property ActiveRow() As UltraGridRow
            Get
                If CurrentRow Is Nothing OrElse CurrentRow.IsNewRow Then Return Nothing
                Return RowFor(CurrentRow)
            End Get
            Set(ByVal value As UltraGridRow)
                If value Is Nothing OrElse value.mDgvRow Is Nothing Then
                    CurrentCell = Nothing
                    Return
                End If
                Dim target As DataGridViewCell = Nothing
                If CurrentCell IsNot Nothing AndAlso CurrentCell.OwningColumn.Visible Then
                    target = value.mDgvRow.Cells(CurrentCell.ColumnIndex)
                Else
                    For Each c As DataGridViewCell In value.mDgvRow.Cells
                        If c.Visible Then
                            target = c
                            Exit For
                        End If
                    Next
                End If
                If target IsNot Nothing AndAlso value.mDgvRow.Visible Then CurrentCell = target
            End Set
        End Property

        Public Property ActiveCell() As UltraGridCell
            Get
                If CurrentCell Is Nothing OrElse CurrentCell.RowIndex < 0 Then Return Nothing
                Return RowFor(MyBase.Rows(CurrentCell.RowIndex)).CellFor(Columns(CurrentCell.ColumnIndex))
            End Get
            Set(ByVal value As UltraGridCell)
                If value Is Nothing Then
                    CurrentCell = Nothing
                Else
                    value.Activate()
                End If
            End Set
        End Property

        ''' <summary>The first or last row of the grid.</summary>
        Public Function GetRow(ByVal which As ChildRow) As UltraGridRow
            If mRows.Count = 0 Then Return Nothing
            Return If(which = ChildRow.First, mRows(0), mRows(mRows.Count - 1))
        End Function

        Public Sub ClearAllSelections()
            ClearSelection()
        End Sub

        Public Sub UpdateData()
            CommitPending()
        End Sub

        Public Sub DataBind()
            mLayoutSource = Nothing
            Dim ds As Object = DataSource
            DataSource = Nothing
            DataSource = ds
        End Sub

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            Me.DataSource = dataSource
            Me.DataMember = If(dataMember, "")
        End Sub

        Friend Sub CommitPending()
            If IsCurrentCellInEditMode Then EndEdit()
            If DataSource IsNot Nothing AndAlso BindingContext IsNot Nothing Then
                Try
                    Dim cm As BindingManagerBase = BindingContext(DataSource, DataMember)
                    cm.EndCurrentEdit()
                Catch ex As ArgumentException
                End Try
            End If
        End Sub

        ''' <summary>A column the code adds to a grid with no data source.</summary>
        Friend Sub AddUnboundColumn(ByVal column As UltraGridColumn)
            If DataSource IsNot Nothing Then Return
            Dim dc As New DataGridViewTextBoxColumn()
            dc.Name = column.Key
            dc.HeaderText = column.Key
            Columns.Add(dc)
        End Sub

#Region "Layout"
        Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
            Dim dc As DataGridViewColumn = e.Column
            Dim key As String = If(String.IsNullOrEmpty(dc.DataPropertyName), dc.Name, dc.DataPropertyName)
            Dim band As UltraGridBand = mLayout.FirstBand()
            Dim col As UltraGridColumn = band.Columns.Find(key)
            If col Is Nothing Then
                col = New UltraGridColumn(key)
                col.AutoCreated = True
                If mLayout.NewColumnLoadStyle = NewColumnLoadStyle.Hide Then col.Hidden = True
                band.Columns.Add(col)
            End If
            col.Attach(dc)
            MyBase.OnColumnAdded(e)
        End Sub

        Protected Overrides Sub OnColumnRemoved(ByVal e As DataGridViewColumnEventArgs)
            ' The band column keeps its settings for a data column of the same key added again.
            For Each col As UltraGridColumn In mLayout.FirstBand().Columns
                If col.mDgvColumn Is e.Column Then col.mDgvColumn = Nothing
            Next
            MyBase.OnColumnRemoved(e)
        End Sub

        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            MarkPending()
            MyBase.OnDataSourceChanged(e)
            If Columns.Count > 0 Then FinishBinding()
        End Sub

        Protected Overrides Sub OnDataMemberChanged(ByVal e As EventArgs)
            MarkPending()
            MyBase.OnDataMemberChanged(e)
        End Sub

        ''' <summary>A new data source or member: InitializeLayout is raised again once it is bound.</summary>
        Private Sub MarkPending()
            ' A DataSet bound with no DataMember is bound by its first table, as band 0.
            If TypeOf DataSource Is DataSet AndAlso DataMember = "" AndAlso CType(DataSource, DataSet).Tables.Count > 0 Then DataMember = CType(DataSource, DataSet).Tables(0).TableName
            mRowCache.Clear()
            If DataSource IsNot mLayoutSource OrElse DataMember <> mLayoutMember Then mLayoutPending = True
        End Sub

        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            If e.ListChangedType = System.ComponentModel.ListChangedType.Reset Then
                mRowCache.Clear()
                FinishBinding()
            End If
        End Sub

        ''' <summary>After the data columns exist: positions, InitializeLayout once, InitializeRow for each row.</summary>
        Private Sub FinishBinding()
            ' Bound as the DataSet itself, it has no columns yet: MarkPending binds its first table next.
            If TypeOf DataSource Is DataSet AndAlso DataMember = "" AndAlso CType(DataSource, DataSet).Tables.Count > 0 Then Return
            Dim band As UltraGridBand = mLayout.FirstBand()
            If Not String.IsNullOrEmpty(DataMember) AndAlso (String.IsNullOrEmpty(band.Key) OrElse band.Key = "Band 0") Then band.Key = DataMember
            Dim ordered As List(Of UltraGridColumn) = band.Columns.Where(Function(c) c.mDgvColumn IsNot Nothing AndAlso c.Header.StoredVisiblePosition >= 0).OrderBy(Function(c) c.Header.StoredVisiblePosition).ToList()
            For Each c As UltraGridColumn In ordered
                c.Header.VisiblePosition = c.Header.StoredVisiblePosition
            Next
            For Each c As UltraGridColumn In band.Columns.ToArray()
                If c.AutoCreated AndAlso c.mDgvColumn Is Nothing Then band.Columns.Remove(c)
            Next
            If mLayoutPending Then
                mLayoutPending = False
                mLayoutSource = DataSource
                mLayoutMember = DataMember
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(mLayout))
                ApplyLayout()
                If Not mDisplayInitialized Then
                    mDisplayInitialized = True
                    RaiseEvent DisplayInitialized(Me, EventArgs.Empty)
                End If
            End If
            For Each r As UltraGridRow In mRows
                RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(r, False))
            Next
        End Sub

        Friend Sub FireInitializeRow(ByVal row As UltraGridRow)
            RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(row, True))
        End Sub

        Protected Overrides Sub OnRowsAdded(ByVal e As DataGridViewRowsAddedEventArgs)
            MyBase.OnRowsAdded(e)
            If mLayoutPending Then Return
            For i As Integer = e.RowIndex To e.RowIndex + e.RowCount - 1
                If i >= 0 AndAlso i < MyBase.Rows.Count AndAlso Not MyBase.Rows(i).IsNewRow Then
                    RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(RowFor(MyBase.Rows(i)), False))
                End If
            Next
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            ApplyLayout()
        End Sub

        ''' <summary>Passes the layout and override settings Windows Forms has on to the grid.</summary>
        Friend Sub ApplyLayout() Implements ILayoutOwner.ApplyLayout
            If mApplying Then Return
            mApplying = True
            Try
                Dim lo As UltraGridOverride = mLayout.Override
                Dim bo As UltraGridOverride = If(mLayout.Bands.Count > 0, mLayout.Bands(0).Override, Nothing)

                Dim rs As DefaultableBoolean = If(bo IsNot Nothing AndAlso bo.RowSelectors <> DefaultableBoolean.Default, bo.RowSelectors, lo.RowSelectors)
                If rs <> DefaultableBoolean.Default Then RowHeadersVisible = (rs = DefaultableBoolean.True)

                Dim aan As AllowAddNew = If(bo IsNot Nothing AndAlso bo.AllowAddNew <> AllowAddNew.Default, bo.AllowAddNew, lo.AllowAddNew)
                Dim addRows As Boolean = (aan <> AllowAddNew.Default AndAlso aan <> AllowAddNew.No)
                If AllowUserToAddRows <> addRows Then AllowUserToAddRows = addRows

                Dim del As DefaultableBoolean = If(bo IsNot Nothing AndAlso bo.AllowDelete <> DefaultableBoolean.Default, bo.AllowDelete, lo.AllowDelete)
                If del <> DefaultableBoolean.Default Then AllowUserToDeleteRows = (del = DefaultableBoolean.True)

                Dim upd As DefaultableBoolean = If(bo IsNot Nothing AndAlso bo.AllowUpdate <> DefaultableBoolean.Default, bo.AllowUpdate, lo.AllowUpdate)
                If upd <> DefaultableBoolean.Default Then [ReadOnly] = (upd = DefaultableBoolean.False)

                Dim cca As CellClickAction = If(bo IsNot Nothing AndAlso bo.CellClickAction <> CellClickAction.Default, bo.CellClickAction, lo.CellClickAction)
                Select Case cca
                    Case CellClickAction.RowSelect
                        SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    Case CellClickAction.CellSelect
                        SelectionMode = DataGridViewSelectionMode.CellSelect
                    Case CellClickAction.Edit, CellClickAction.EditAndSelectText
                        EditMode = DataGridViewEditMode.EditOnEnter
                End Select

                Dim st As SelectType = If(bo IsNot Nothing AndAlso bo.SelectTypeRow <> SelectType.Default, bo.SelectTypeRow, lo.SelectTypeRow)
                If st = SelectType.Single OrElse st = SelectType.SingleAutoDrag OrElse st = SelectType.None Then
                    MultiSelect = False
                ElseIf st = SelectType.Extended OrElse st = SelectType.ExtendedAutoDrag Then
                    MultiSelect = True
                End If

                Dim h As Integer = If(bo IsNot Nothing AndAlso bo.DefaultRowHeight > 0, bo.DefaultRowHeight, lo.DefaultRowHeight)
                ' A row is never lower than its text: a line that does not fit whole is not drawn under Mono.
                If h > 0 Then RowTemplate.Height = Math.Max(h, Font.Height + 6)

                ApplyStyle(lo, bo, "Cell", DefaultCellStyle)
                ApplyStyle(lo, bo, "Row", RowsDefaultCellStyle)
                ApplyStyle(lo, bo, "RowAlternate", AlternatingRowsDefaultCellStyle)
                If ApplyStyle(lo, bo, "Header", ColumnHeadersDefaultCellStyle) Then EnableHeadersVisualStyles = False
                For Each name As String In New String() {"ActiveRow", "SelectedRow"}
                    Dim a As Appearance = If(bo Is Nothing, Nothing, bo.FindAppearance(name))
                    If a Is Nothing Then a = lo.FindAppearance(name)
                    If a IsNot Nothing Then
                        If Not a.BackColor.IsEmpty Then DefaultCellStyle.SelectionBackColor = a.BackColor
                        If Not a.ForeColor.IsEmpty Then DefaultCellStyle.SelectionForeColor = a.ForeColor
                    End If
                Next
                If mLayout.HasAppearance AndAlso Not mLayout.Appearance.BackColor.IsEmpty Then BackgroundColor = mLayout.Appearance.BackColor

                If mLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns Then
                    AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                ElseIf mLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn Then
                    Dim last As DataGridViewColumn = Columns.GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                    If last IsNot Nothing Then last.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End If
                If mLayout.Bands.Count > 0 Then ColumnHeadersVisible = mLayout.Bands(0).ColHeadersVisible
                StandardTab = (mLayout.TabNavigation = TabNavigation.NextControl)
            Finally
                mApplying = False
            End Try
        End Sub

        Private Function ApplyStyle(ByVal lo As UltraGridOverride, ByVal bo As UltraGridOverride, ByVal name As String, ByVal style As DataGridViewCellStyle) As Boolean
            Dim applied As Boolean = False
            For Each o As UltraGridOverride In New UltraGridOverride() {lo, bo}
                If o Is Nothing Then Continue For
                Dim a As Appearance = o.FindAppearance(name)
                If a IsNot Nothing Then
                    a.ApplyTo(style, Font)
                    applied = True
                End If
            Next
            Return applied
        End Function
#End Region

#Region "Actions"
        Public Function PerformAction(ByVal action As UltraGridAction) As Boolean
            Return PerformAction(action, False, False)
        End Function

        ''' <summary>Moves the active cell or changes edit mode as the action says.</summary>
        Public Function PerformAction(ByVal action As UltraGridAction, ByVal shift As Boolean, ByVal control As Boolean) As Boolean
            ' The shift and control arguments are ignored in this stub, so navigation actions
            ' never extend or toggle the selection. In Infragistics they act as held Shift and
            ' Ctrl keys.
            Dim before As New BeforeUltraGridPerformActionEventArgs(action)
            RaiseEvent BeforePerformAction(Me, before)
            If before.Cancel Then Return False
            Dim done As Boolean = True
            Dim cur As DataGridViewCell = CurrentCell
            Select Case action
                Case UltraGridAction.EnterEditMode, UltraGridAction.EnterEditModeAndDropdown
                    done = cur IsNot Nothing AndAlso BeginEdit(True)
                Case UltraGridAction.ExitEditMode
                    done = EndEdit()
                Case UltraGridAction.CommitRow
                    CommitPending()
                Case UltraGridAction.UndoCell, UltraGridAction.UndoRow
                    done = CancelEdit()
                Case UltraGridAction.ActivateCell
                    done = cur IsNot Nothing
                Case UltraGridAction.DeactivateCell
                    CurrentCell = Nothing
                Case UltraGridAction.DeleteRows
                    ' Selected rows are removed at once without raising BeforeRowsDeleted, unlike
                    ' Infragistics, where deleting rows through this action raises that event
                    ' first and a handler can cancel it.
                    For Each r As DataGridViewRow In SelectedRows
                        If Not r.IsNewRow Then MyBase.Rows.Remove(r)
                    Next
                Case Else
                    done = MoveCurrent(action, cur)
            End Select
            RaiseEvent AfterPerformAction(Me, New AfterUltraGridPerformActionEventArgs(action))
            Return done
        End Function

        Private Function MoveCurrent(ByVal action As UltraGridAction, ByVal cur As DataGridViewCell) As Boolean
            Dim cols As List(Of DataGridViewColumn) = Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim rows As List(Of DataGridViewRow) = MyBase.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible).ToList()
            If cols.Count = 0 OrElse rows.Count = 0 Then Return False
            Dim ri As Integer = If(cur Is Nothing, 0, rows.IndexOf(MyBase.Rows(cur.RowIndex)))
            Dim ci As Integer = If(cur Is Nothing, 0, cols.IndexOf(cur.OwningColumn))
            If ri < 0 Then ri = 0
            If ci < 0 Then ci = 0
            Select Case action
                Case UltraGridAction.FirstRowInGrid : ri = 0
                Case UltraGridAction.LastRowInGrid : ri = rows.Count - 1
                Case UltraGridAction.NextRow, UltraGridAction.BelowCell : ri += 1
                Case UltraGridAction.PrevRow, UltraGridAction.AboveCell : ri -= 1
                Case UltraGridAction.NextCell, UltraGridAction.NextCellByTab
                    ci += 1
                    If ci >= cols.Count Then ci = 0 : ri += 1
                Case UltraGridAction.PrevCell, UltraGridAction.PrevCellByTab
                    ci -= 1
                    If ci < 0 Then ci = cols.Count - 1 : ri -= 1
                Case UltraGridAction.FirstCellInRow : ci = 0
                Case UltraGridAction.LastCellInRow : ci = cols.Count - 1
                Case UltraGridAction.FirstCellInGrid : ri = 0 : ci = 0
                Case UltraGridAction.LastCellInGrid : ri = rows.Count - 1 : ci = cols.Count - 1
                Case Else
                    Return False
            End Select
            If ri < 0 OrElse ri >= rows.Count Then Return False
            CurrentCell = rows(ri).Cells(cols(ci).Index)
            Return True
        End Function
#End Region

#Region "Events"
        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim cur As DataGridViewCell = CurrentCell
            Dim row As DataGridViewRow = CurrentRow
            If row IsNot mLastRow Then
                mLastRow = row
                If row IsNot Nothing Then RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
            End If
            If cur IsNot mLastCell Then
                mLastCell = cur
                If cur IsNot Nothing Then RaiseEvent AfterCellActivate(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            Dim c As New CancelEventArgs()
            RaiseEvent BeforeCellDeactivate(Me, c)
            If c.Cancel Then e.Cancel = True
            MyBase.OnCellValidating(e)
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            Dim c As New CancelEventArgs()
            RaiseEvent BeforeEnterEditMode(Me, c)
            If c.Cancel Then e.Cancel = True
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            Dim cb As ComboBox = TryCast(e.Control, ComboBox)
            If cb IsNot Nothing Then
                RemoveHandler cb.DropDownClosed, AddressOf EditingComboClosed
                AddHandler cb.DropDownClosed, AddressOf EditingComboClosed
            End If
            RaiseEvent AfterEnterEditMode(Me, EventArgs.Empty)
        End Sub

        Private Sub EditingComboClosed(ByVal sender As Object, ByVal e As EventArgs)
            Dim cell As UltraGridCell = ActiveCell
            If cell IsNot Nothing Then RaiseEvent AfterCellListCloseUp(Me, New CellEventArgs(cell))
        End Sub

        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            RaiseEvent AfterExitEditMode(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Leaving the grid commits its pending edits to the data source, as the update modes on lost focus
        ''' (the default) do: a box ticked or cleared is in the rows that the window then reads.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If UpdateMode = UpdateMode.OnRowChangeOrLostFocus OrElse UpdateMode = UpdateMode.OnCellChangeOrLostFocus Then CommitPending()
        End Sub

        Protected Overrides Sub OnCurrentCellDirtyStateChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            Dim cell As UltraGridCell = ActiveCell
            If IsCurrentCellDirty AndAlso cell IsNot Nothing Then RaiseEvent CellChange(Me, New CellEventArgs(cell))
            If IsCurrentCellDirty AndAlso UpdateMode = UpdateMode.OnCellChange Then CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.RowIndex < MyBase.Rows.Count Then
                Dim cell As UltraGridCell = RowFor(MyBase.Rows(e.RowIndex)).CellFor(Columns(e.ColumnIndex))
                If cell IsNot Nothing Then RaiseEvent AfterCellUpdate(Me, New CellEventArgs(cell))
            End If
        End Sub

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            MyBase.OnSelectionChanged(e)
            Dim t As Type = If(SelectionMode = DataGridViewSelectionMode.FullRowSelect, GetType(UltraGridRow), GetType(UltraGridCell))
            RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs(t))
        End Sub

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim cell As UltraGridCell = RowFor(MyBase.Rows(e.RowIndex)).CellFor(Columns(e.ColumnIndex))
                If cell IsNot Nothing Then RaiseEvent ClickCell(Me, New ClickCellEventArgs(cell))
            End If
        End Sub

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 Then
                Dim row As UltraGridRow = RowFor(MyBase.Rows(e.RowIndex))
                If e.ColumnIndex >= 0 Then
                    Dim cell As UltraGridCell = row.CellFor(Columns(e.ColumnIndex))
                    If cell IsNot Nothing Then RaiseEvent DoubleClickCell(Me, New DoubleClickCellEventArgs(cell))
                End If
                RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(row))
            End If
        End Sub

        ''' <summary>Entering the new row adds one row, as the add-row does: Mono adds it to the list, moves to it and
        ''' takes it for the new row again (one row more each time), and the row it added is ended here.</summary>
        Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
            If mAddingRow Then Return
            mAddingRow = True
            Try
                MyBase.OnUserAddedRow(e)
                CommitPending()
            Finally
                mAddingRow = False
            End Try
        End Sub
        Private mAddingRow As Boolean

        Protected Overrides Sub OnUserDeletingRow(ByVal e As DataGridViewRowCancelEventArgs)
            MyBase.OnUserDeletingRow(e)
            If e.Cancel Then Return
            Dim args As New BeforeRowsDeletedEventArgs(New UltraGridRow() {RowFor(e.Row)}, False)
            RaiseEvent BeforeRowsDeleted(Me, args)
            If args.Cancel Then e.Cancel = True
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            mLayout.UIElement.SetLastPoint(e.Location)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnCellMouseEnter(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellMouseEnter(e)
            Dim p As Point = PointToClient(Control.MousePosition)
            mLayout.UIElement.SetLastPoint(p)
            Dim el As UIElement = mLayout.UIElement.ElementFromPoint(p)
            If el IsNot Nothing Then RaiseEvent MouseEnterElement(Me, New UIElementEventArgs(el))
        End Sub

        Protected Overrides Sub OnRowPostPaint(ByVal e As DataGridViewRowPostPaintEventArgs)
            MyBase.OnRowPostPaint(e)
            If e.RowIndex >= 0 AndAlso e.RowIndex < MyBase.Rows.Count AndAlso Not MyBase.Rows(e.RowIndex).IsNewRow Then
                RaiseEvent PaintRow(New PaintEventArgs(e.Graphics, e.RowBounds), e.RowBounds.Location, RowFor(MyBase.Rows(e.RowIndex)))
            End If
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            ' A value the column cannot take is refused quietly, and the cell keeps its old value.
            MyBase.OnDataError(False, e)
        End Sub
#End Region

    End Class

    ''' <summary>The key-to-action table of a grid; kept, the grid's own keys apply.</summary>
    Public Class GridKeyActionMappings
        Inherits System.Collections.ObjectModel.Collection(Of GridKeyActionMapping)
    End Class

    Public Class GridKeyActionMapping
        ''' <summary>
        ''' Only the key code and action are kept. The state and special-key conditions are dropped,
        ''' unlike Infragistics, where a mapping applies only when the grid state and modifier keys
        ''' match them.
        ''' </summary>
        Public Sub New(ByVal keyCode As Keys, ByVal action As UltraGridAction, ByVal stateDisallowed As UltraGridState, ByVal stateRequired As UltraGridState, ByVal specialKeysDisallowed As Integer, ByVal specialKeysRequired As Integer)
            Me.KeyCode = keyCode
            Me.ActionCode = action
        End Sub

        Public Property KeyCode() As Keys
        Public Property ActionCode() As UltraGridAction
    End Class

    Public Class ColScrollRegion
        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        Public Sub ScrollCellIntoView(ByVal cell As UltraGridCell, ByVal rowScrollRegion As RowScrollRegion)
            ' The rowScrollRegion argument is ignored and only horizontal scrolling happens. The
            ' column is put at the left edge even when it is already shown, unlike Infragistics,
            ' which scrolls the cell into view both ways and only as far as needed.
            If cell Is Nothing OrElse cell.Column.mDgvColumn Is Nothing OrElse Not cell.Column.mDgvColumn.Visible Then Return
            If cell.Column.mDgvColumn.Frozen Then Return
            mGrid.FirstDisplayedScrollingColumnIndex = cell.Column.mDgvColumn.Index
        End Sub

        Public Sub ScrollColIntoView(ByVal column As UltraGridColumn)
            If column Is Nothing OrElse column.mDgvColumn Is Nothing OrElse Not column.mDgvColumn.Visible OrElse column.mDgvColumn.Frozen Then Return
            mGrid.FirstDisplayedScrollingColumnIndex = column.mDgvColumn.Index
        End Sub
    End Class

    Public Class RowScrollRegion
        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        Public Sub ScrollRowIntoView(ByVal row As UltraGridRow)
            ' The row becomes the top displayed row even when it is already in view, unlike
            ' Infragistics, which scrolls only when the row is out of view.
            If row Is Nothing OrElse row.mDgvRow Is Nothing OrElse Not row.mDgvRow.Visible Then Return
            mGrid.FirstDisplayedScrollingRowIndex = row.mDgvRow.Index
        End Sub
    End Class

    ''' <summary>Marks a grid's layout for redraw; the grid repaints on its own.</summary>
    Public Class OperationImpl
        Private ReadOnly mLayout As UltraGridLayout

        Public Sub New(ByVal layout As UltraGridLayout)
            mLayout = layout
        End Sub

        Public Property NeedsRedraw() As Boolean
    End Class

End Namespace
