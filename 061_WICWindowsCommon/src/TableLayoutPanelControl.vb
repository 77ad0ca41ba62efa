''' <summary>
''' A TableLayoutPanel that hides a column or row by setting its style to Absolute size 0, and shows
''' it again by restoring the saved size and size type. The saved values live in parallel lists, and
''' visibility is read as width or height greater than zero. The shadowing ColumnCount and RowCount
''' setters keep those lists as long as the counts, so counts must be set through this class before
''' visibility is toggled. Each real change shows or hides the controls in the affected cells and
''' raises ColumnVisibleChanged or RowVisibleChanged.
''' </summary>
Public Class TableLayoutPanelControl
    Inherits System.Windows.Forms.TableLayoutPanel

#Region "Fields"
  ''' <summary>
  ''' One saved style per column index, holding the width and size type in effect before that column
  ''' was hidden.
  ''' </summary>
  Private mOldColumnStyles As List(Of ColumnStyle)
  Private mOldRowStyles As List(Of RowStyle)

#End Region

#Region "EventHandlers"

  Public Delegate Sub ColumnVisibleChangedEventHandler(ByVal sender As Object, ByVal columnIndex As Integer)

  Public Delegate Sub RowVisibleChangedEventHandler(ByVal sender As Object, ByVal rowIndex As Integer)

#End Region

#Region "Events"

  Public Event ColumnVisibleChanged As ColumnVisibleChangedEventHandler

  Public Event RowVisibleChanged As RowVisibleChangedEventHandler

#End Region

#Region "Public Properties"

  Public Overridable Shadows Property ColumnCount() As Integer
    Get
      Return MyBase.ColumnCount
    End Get
    Set(ByVal value As Integer)
      MyBase.ColumnCount() = value
      ' The saved list is padded with blank styles or trimmed from the end to match the count.
      ' Going from 5 to 2 removes index 2 three times.
      While Me.OldColumnStyles.Count < value
        Me.OldColumnStyles.Add(New ColumnStyle)
      End While
      While Me.OldColumnStyles.Count > value
        Me.OldColumnStyles.RemoveAt(value)
      End While
    End Set
  End Property

  ''' <summary>
  ''' Acts on every column whose index is a defined value of the enum; the getter is True when any
  ''' of those columns is visible. For an enum {A = 0, C = 2} and 4 columns, columns 0 and 2 are
  ''' used. Enum.IsDefined throws when the enum's underlying type is not Integer.
  ''' </summary>
  Default Public Overridable Property ColumnVisible(ByVal enumType As Type) As Boolean

    Get
      If enumType Is Nothing Then
        Throw New ArgumentNullException()
      End If
      If Not enumType.IsEnum Then
        Throw New ArgumentException()
      End If
      Dim nIndex As Integer
      For nIndex = 0 To Me.ColumnCount - 1
        If [Enum].IsDefined(enumType, nIndex) Then
          If Me.ColumnVisible(nIndex) Then
            Return True
          End If
        End If
      Next
      Return False
    End Get

    Set(ByVal value As Boolean)
      If enumType Is Nothing Then
        Throw New ArgumentNullException()
      End If
      If Not enumType.IsEnum Then
        Throw New ArgumentException()
      End If

      Dim nIndex As Integer
      For nIndex = 0 To Me.ColumnCount - 1
        If [Enum].IsDefined(enumType, nIndex) Then
          Me.ColumnVisible(nIndex) = value
        End If
      Next
    End Set
  End Property

  Default Public Overridable Property ColumnVisible(ByVal columnIndex As Integer) As Boolean

    Get
      ' Zero width counts as hidden, so a column whose style width is 0 reads as hidden even if it
      ' was never hidden here.
      Return Me.ColumnStyles.Item(columnIndex).Width > 0
    End Get

    Set(ByVal value As Boolean)
      Dim bMustHandle As Boolean = False
      ' Only a real change of state does anything. Setting the current state changes no style and
      ' raises no event.
      If Me.ColumnVisible(columnIndex) AndAlso Not (value) Then
        bMustHandle = True
        ' Requires the saved list to reach this index; it only does after ColumnCount was set
        ' through this class.
        Me.OldColumnStyles.Item(columnIndex).Width = Me.ColumnStyles.Item(columnIndex).Width
        Me.OldColumnStyles.Item(columnIndex).SizeType = Me.ColumnStyles.Item(columnIndex).SizeType
        Me.ColumnStyles.Item(columnIndex).Width = 0
        Me.ColumnStyles.Item(columnIndex).SizeType = SizeType.Absolute
      ElseIf Not (Me.ColumnVisible(columnIndex)) AndAlso value Then
        bMustHandle = True
        Me.ColumnStyles.Item(columnIndex).Width = Me.OldColumnStyles.Item(columnIndex).Width
        Me.ColumnStyles.Item(columnIndex).SizeType = Me.OldColumnStyles.Item(columnIndex).SizeType
      End If
      If bMustHandle Then
        Try
          Me.SuspendLayout()
          Dim nRowIndex As Integer
          For nRowIndex = 0 To Me.RowCount - 1
            Dim ctrl As System.Windows.Forms.Control = Me.GetControlFromPosition(columnIndex, nRowIndex)
            If Not (ctrl Is Nothing) Then
              ' A control is shown only when the column is being shown and its row is either
              ' visible or not Absolute-sized. A cell in a hidden row therefore stays hidden.
              ctrl.Visible = value And (Me.RowVisible(nRowIndex) OrElse Me.RowStyles.Item(nRowIndex).SizeType <> SizeType.Absolute)
            End If
          Next
          ' The event is raised while layout is still suspended, before the new sizes are applied.
          Me.OnColumnVisibleChanged(columnIndex)
        Finally
          Me.ResumeLayout()
          Me.Refresh()
        End Try
      End If
    End Set
  End Property

#End Region

#Region "Protected Properties"

  ''' <summary>
  ''' Created on first use so the count setters and the visibility setters always have a list to
  ''' work with.
  ''' </summary>
  Protected Overridable ReadOnly Property OldColumnStyles() As List(Of ColumnStyle)
    Get
      If Me.mOldColumnStyles Is Nothing Then
        Me.mOldColumnStyles = New List(Of ColumnStyle)
      End If
      Return Me.mOldColumnStyles
    End Get
  End Property

  Protected Overridable ReadOnly Property OldRowStyles() As List(Of RowStyle)
    Get
      If Me.mOldRowStyles Is Nothing Then
        Me.mOldRowStyles = New List(Of RowStyle)
      End If
      Return Me.mOldRowStyles
    End Get
  End Property

#End Region

#Region "Public Methods"

  ''' <summary>
  ''' Keeps the saved row list the same length as the row count, padding or trimming from the end as
  ''' ColumnCount does.
  ''' </summary>
  Public Overridable Shadows Property RowCount() As Integer

    Get
      Return MyBase.RowCount()
    End Get

    Set(ByVal value As Integer)
      MyBase.RowCount = value
      While Me.OldRowStyles.Count < value
        Me.OldRowStyles.Add(New RowStyle)
      End While
      While Me.OldRowStyles.Count > value
        Me.OldRowStyles.RemoveAt(value)
      End While
    End Set

  End Property

  ''' <summary>
  ''' Row counterpart of ColumnVisible: hides a row by setting Absolute height 0 and restores the
  ''' saved height and size type. It needs the saved list to be sized through RowCount.
  ''' </summary>
  Public Overridable Property RowVisible(ByVal rowIndex As Integer) As Boolean

    Get
      Return Me.RowStyles(rowIndex).Height > 0
    End Get

    Set(ByVal value As Boolean)
      Dim bMustHandle As Boolean = False
      If Me.RowVisible(rowIndex) AndAlso Not (value) Then
        bMustHandle = True
        Me.OldRowStyles.Item(rowIndex).Height = Me.RowStyles.Item(rowIndex).Height
        Me.OldRowStyles.Item(rowIndex).SizeType = Me.RowStyles.Item(rowIndex).SizeType
        Me.RowStyles.Item(rowIndex).Height = 0
        Me.RowStyles.Item(rowIndex).SizeType = SizeType.Absolute
      ElseIf Not (Me.RowVisible(rowIndex)) AndAlso value Then
        bMustHandle = True
        Me.RowStyles.Item(rowIndex).Height = Me.OldRowStyles.Item(rowIndex).Height
        Me.RowStyles.Item(rowIndex).SizeType = Me.OldRowStyles.Item(rowIndex).SizeType
      End If
      If bMustHandle Then
        Try
          Me.SuspendLayout()
          Dim nColumnIndex As Integer
          For nColumnIndex = 0 To Me.ColumnCount - 1
            Dim ctrl As System.Windows.Forms.Control = Me.GetControlFromPosition(nColumnIndex, rowIndex)
            If Not (ctrl Is Nothing) Then
              ' A control is shown only when the row is being shown and its column is either
              ' visible or not Absolute-sized.
              ctrl.Visible = value And (Me.ColumnVisible(nColumnIndex) OrElse Me.ColumnStyles.Item(nColumnIndex).SizeType <> SizeType.Absolute)
            End If
          Next
          Me.OnRowVisibleChanged(rowIndex)
        Finally
          Me.ResumeLayout()
          Me.Refresh()
        End Try
      End If
    End Set

  End Property

  ''' <summary>
  ''' Applies to each row whose index is defined in the enum; the getter is True when any of those
  ''' rows is visible.
  ''' </summary>
  Public Overridable Property RowVisible(ByVal enumType As Type) As Boolean

    Get
      If enumType Is Nothing Then
        Throw New ArgumentNullException()
      End If
      If Not enumType.IsEnum Then
        Throw New ArgumentException()
      End If
      Dim nIndex As Integer
      For nIndex = 0 To Me.RowCount - 1
        If [Enum].IsDefined(enumType, nIndex) Then
          If Me.RowVisible(nIndex) Then
            Return True
          End If
        End If
      Next
      Return False
    End Get

    Set(ByVal value As Boolean)
      If enumType Is Nothing Then
        Throw New ArgumentNullException()
      End If
      If Not enumType.IsEnum Then
        Throw New ArgumentException()
      End If

      Dim nIndex As Integer
      For nIndex = 0 To Me.RowCount - 1
        If [Enum].IsDefined(enumType, nIndex) Then
          Me.RowVisible(nIndex) = value
        End If
      Next
    End Set

  End Property

#End Region

#Region "Protected Methods"

  Protected Sub OnColumnVisibleChanged(ByVal columnIndex As Integer)

    RaiseEvent ColumnVisibleChanged(Me, columnIndex)

  End Sub

  Protected Sub OnRowVisibleChanged(ByVal rowIndex As Integer)

    RaiseEvent RowVisibleChanged(Me, rowIndex)

  End Sub

#End Region

End Class
