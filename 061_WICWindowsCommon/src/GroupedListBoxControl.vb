' A multi-select ListBox that keeps item groups together: when one item's selection changes, every
' item sharing its group value (read through GroupMember) takes the same selected state.
' OnSelectedIndexChanged finds the item under the caret, reads its group value with
' GetItemProperty and passes it to SelectGroup, which walks all items. BeginUpdate and EndUpdate
' nest through a counter. While the counter is above zero, CanRaiseEvents reports false and
' painting is skipped. The caret saved by the outermost BeginUpdate is put back by the matching
' EndUpdate. Exceptions in the overridden handlers are raised through ExceptionOccured instead of
' being thrown.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Class GroupedListBoxControl
    Inherits ListBox

    Private Enum WindowsMessages
        LB_SETCARETINDEX = 414
        LB_GETCARETINDEX = 415
    End Enum

    ''' <summary>
    ''' Used as the saved caret before any update block has run.
    ''' </summary>
    Private Const DefaultIndex As Integer = -1

    Public Event ExceptionOccured(ByVal ex As Exception)

    Private mGroupMember As String = Nothing
    ''' <summary>
    ''' Nesting depth of open BeginUpdate calls; zero means no update block is open.
    ''' </summary>
    Private mTokenCount As Integer = 0
    Private mSavedCaretIndex As Integer = GroupedListBoxControl.DefaultIndex
    ''' <summary>
    ''' Guards SelectGroup against re-entry, because its own SetSelected calls fire
    ''' OnSelectedIndexChanged again.
    ''' </summary>
    Private mUpdatingGroup As Boolean = False
    ' Mono's ListBox answers no LB_GETCARETINDEX/LB_SETCARETINDEX; its own caret is the item last clicked or moved to.
    Private Shared ReadOnly MonoFocusedItem As System.Reflection.PropertyInfo = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing, GetType(ListBox).GetProperty("FocusedItem", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic))

    <DefaultValue(GetType(Integer), "-1")> _
    Public Property CaretIndex() As Integer
        Get
            ' On Mono the caret is read from the base class's non-public FocusedItem property
            ' instead of a window message.
            If MonoFocusedItem IsNot Nothing Then Return MonoFocusedItem.GetValue(Me, Nothing)
            Dim msg As New Message
            msg.HWnd = Me.Handle
            msg.Msg = GroupedListBoxControl.WindowsMessages.LB_GETCARETINDEX
            msg.WParam = IntPtr.Zero
            msg.LParam = IntPtr.Zero
            ' The message goes straight to the default window procedure, and its Result carries
            ' the caret index.
            MyBase.DefWndProc(msg)
            Return msg.Result
        End Get
        Set(ByVal value As Integer)
            ' Clamps into range: with 3 items, 7 becomes 2 and -5 becomes 0; with no items, the
            ' value ends at 0 and the range check below sends nothing.
            If (value >= Me.Items.Count) Then
                value = Me.Items.Count - 1
            End If

            If (value < 0) Then
                value = 0
            End If

            If (0 <= value AndAlso value < Me.Items.Count) Then
                If MonoFocusedItem IsNot Nothing Then MonoFocusedItem.SetValue(Me, value, Nothing) : Return
                Dim msg As New Message
                msg.HWnd = Me.Handle
                msg.Msg = GroupedListBoxControl.WindowsMessages.LB_SETCARETINDEX
                msg.WParam = value
                msg.LParam = IntPtr.Zero
                MyBase.DefWndProc(msg)
            End If

        End Set
    End Property

    Public Property GroupMember() As String
        Get
            Return Me.mGroupMember
        End Get
        Set(ByVal value As String)

            ' Concatenating with "" makes Nothing and "" compare equal, so switching between them
            ' is a no-op and skips the mode checks.
            If ("" & value = "" & Me.mGroupMember) Then
                Return
            End If

            ' Grouping selects several items at once, so it is refused unless the list allows
            ' multiple selection.
            If (MyBase.SelectionMode = SelectionMode.None) Then
                Throw New ArgumentException("GroupMember property cannot be set when the SelectionMode property is None.")
            End If

            If (MyBase.SelectionMode = SelectionMode.One) Then
                Throw New ArgumentException("GroupMember property cannot be set when the SelectionMode property is One.")
            End If

            Me.mGroupMember = value
        End Set
    End Property

    Protected Overrides ReadOnly Property CanRaiseEvents() As Boolean
        Get
            ' Events and drawing are withheld while any update block is open.
            Return ((Me.mTokenCount = 0) And MyBase.CanRaiseEvents)
        End Get
    End Property

    Private Property UpdatingGroup() As Boolean
        Get
            Return Me.mUpdatingGroup
        End Get
        Set(ByVal value As Boolean)
            Me.mUpdatingGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Reads a named field from the item at index: a column for DataRow or DataRowView, otherwise a
    ''' public property found by reflection. Any failure returns Nothing, including a bad index or a
    ''' missing property, whose lookup yields Nothing and makes GetValue throw.
    ''' </summary>
    Public Function GetItemProperty(ByVal index As Integer, ByVal name As String) As Object
        Try
            Dim item As Object = Items(index)
            If (name Is Nothing OrElse name = "") Then
                Return Nothing
            End If

            If (item Is Nothing OrElse TypeOf item Is DBNull) Then
                Return Nothing
            End If

            If (TypeOf item Is DataRow) Then
                Return item(name)
            End If

            If (TypeOf item Is DataRowView) Then
                Return item(name)
            End If

            Dim property_ As System.Reflection.PropertyInfo = item.GetType().GetProperty(name)
            Return property_.GetValue(item, Nothing)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub SelectGroup(ByVal sGroupMember As String, ByVal value As Boolean)
        If (Me.UpdatingGroup = True) Then
            Return
        End If

        Try
            Me.UpdatingGroup = True
            Me.BeginUpdate()
            If (sGroupMember IsNot Nothing AndAlso sGroupMember.Length > 0 AndAlso Me.GroupMember IsNot Nothing AndAlso Me.GroupMember.Length > 0) Then
                For i As Integer = 0 To Me.Items.Count - 1
                    ' Only items whose state differs are touched, so each SetSelected call really
                    ' changes something.
                    If (value <> Me.GetSelected(i)) Then
                        ' The group is read through the item's default indexer by late binding. An
                        ' exception here leaves the finally block and reaches
                        ' OnSelectedIndexChanged's handler.
                        If (sGroupMember = "" & Me.Items(i)(Me.GroupMember)) Then
                            ' This re-enters OnSelectedIndexChanged; the UpdatingGroup guard makes
                            ' that inner SelectGroup call return at once.
                            Me.SetSelected(i, value)
                        End If
                    End If
                Next
            End If
        Finally
            Me.EndUpdate()
            ' Running in Finally resets the guard and the update counter even if matching throws.
            Me.UpdatingGroup = False
        End Try
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        Try
            MyBase.OnEnter(e)
        Catch ex As Exception
            OnHandleException(ex)
        End Try
    End Sub

    Protected Overridable Sub OnHandleException(ByVal ex As Exception)
        RaiseEvent ExceptionOccured(ex)
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If (Me.CanFocus) Then
                Me.Focus()
            End If
            Try
                ' Scrolling runs inside an update block, so the caret saved at BeginUpdate is
                ' restored afterwards.
                MyBase.BeginUpdate()
                MyBase.OnMouseWheel(e)
            Finally
                MyBase.EndUpdate()
            End Try
        Catch ex As Exception
            OnHandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        Try
            If (e.Button = MouseButtons.Left AndAlso Me.CanFocus) Then
                Me.Focus()
            End If
            MyBase.OnMouseClick(e)
        Catch ex As Exception
            OnHandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
        Try
            If (e.Button = MouseButtons.Left AndAlso Me.CanFocus) Then
                Me.Focus()
            End If
            MyBase.OnMouseDoubleClick(e)
        Catch ex As Exception
            OnHandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
        Try
            Try
                ' The caret, not SelectedIndex, marks the item just toggled, since SelectedIndex
                ' in multi-select mode gives the lowest selected index. Example: with groups A, A,
                ' B, selecting item 1 reads group "A" and True, so item 0 is selected too.
                Dim currentIndex As Integer = Me.CaretIndex
                Me.BeginUpdate()
                If (currentIndex >= 0 AndAlso currentIndex < Me.Items.Count) Then
                    ' Concatenating with "" turns a missing value into "", which SelectGroup
                    ' ignores.
                    SelectGroup("" & Me.GetItemProperty(currentIndex, GroupMember), Me.GetSelected(currentIndex))
                End If
            Finally
                EndUpdate()
            End Try
            ' The base event is raised only after the group change is done, so handlers see the
            ' final selection.
            MyBase.OnSelectedIndexChanged(EventArgs.Empty)
        Catch ex As Exception
            RaiseEvent ExceptionOccured(ex)
        End Try
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Try
            ' Item drawing is skipped while an update block is open.
            If (CanRaiseEvents) Then
                MyBase.OnDrawItem(e)
            End If
        Catch ex As Exception
            OnHandleException(ex)
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            If (CanRaiseEvents) Then
                MyBase.OnPaint(e)
            End If
        Catch ex As Exception
            OnHandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects every item in one update block; each SetSelected call still passes through the group
    ''' logic.
    ''' </summary>
    Public Sub SelectAll()
        Try
            Dim i As Integer
            Try
                Me.BeginUpdate()
                For i = 0 To Me.Items.Count - 1
                    If (Not Me.GetSelected(i)) Then
                        Me.SetSelected(i, True)
                    End If
                Next
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            Me.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Clears every selected item in one update block.
    ''' </summary>
    Public Sub SelectNone()
        Try
            Dim i As Integer
            Try
                Me.BeginUpdate()
                For i = 0 To Me.Items.Count - 1
                    If (Me.GetSelected(i)) Then
                        Me.SetSelected(i, False)
                    End If
                Next
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            Me.EndUpdate()
        End Try
    End Sub

    Public Overridable Sub BeginUpdate()
        Dim previousCount As Integer = Me.mTokenCount
        Me.mTokenCount += 1
        ' Only the outermost call suspends base drawing and records the caret.
        Select Case (previousCount)
            Case 0
                MyBase.BeginUpdate()
                Me.mSavedCaretIndex = CaretIndex
        End Select
    End Sub

    Public Overridable Sub EndUpdate()
        ' Surplus EndUpdate calls are ignored, so the counter cannot go negative.
        If (Me.mTokenCount > 0) Then
            Me.mTokenCount -= 1
            Select Case (Me.mTokenCount)
                Case 0
                    MyBase.EndUpdate()
                    ' Restores the caret saved by the outermost BeginUpdate; the setter clamps it
                    ' if the list has shrunk meanwhile.
                    CaretIndex = Me.mSavedCaretIndex
            End Select
        End If

    End Sub

End Class
