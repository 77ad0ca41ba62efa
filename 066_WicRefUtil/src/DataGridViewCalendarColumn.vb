' Defines a date column for DataGridView, edited with a drop-down calendar, in three cooperating
' types. The column is built with a DataGridViewCalendarCell as its template, so every cell in it
' is a calendar cell. When a cell enters edit mode, the grid hosts the cell's EditType, a
' DataGridViewCalendarEditingControl, and then calls InitializeEditingControl to load the cell's
' date into it. Each date picked in the calendar marks the current cell dirty. On commit the grid
' reads the short-date text back through GetEditingControlFormattedValue and parses it into the
' cell's Date ValueType.
Imports System.Windows.Forms

Namespace Global.WIC.Windows.Common

    ''' <summary>
    ''' Grid column of dates, edited with a drop-down calendar (the waiting list profile's effective
    ''' and expiration dates). The cells show the date in short date form.
    ''' </summary>
    Public Class DataGridViewCalendarColumn
        Inherits DataGridViewColumn

        Public Sub New()
            ' The cell passed to the base constructor becomes the column's CellTemplate, so each
            ' row's cell in this column is cloned from a calendar cell.
            MyBase.New(New DataGridViewCalendarCell())
        End Sub

        Public Overrides Property CellTemplate() As DataGridViewCell
            Get
                Return MyBase.CellTemplate
            End Get
            Set(ByVal value As DataGridViewCell)
                ' Only calendar cells may serve as the template.
                If value IsNot Nothing AndAlso Not TypeOf value Is DataGridViewCalendarCell Then
                    ' Nothing is let through, but any other cell type is refused, so every cell of
                    ' the column reports the calendar as its EditType.
                    Throw New InvalidCastException("The cell template must be a DataGridViewCalendarCell.")
                End If
                MyBase.CellTemplate = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Cell of DataGridViewCalendarColumn: a text cell that edits its date with a calendar.
    ''' </summary>
    Public Class DataGridViewCalendarCell
        Inherits DataGridViewTextBoxCell

        Public Sub New()
            ' "d" is the standard short-date format, the same form as the editor's Short format
            ' and its ToShortDateString text, so display and editing agree.
            Me.Style.Format = "d"
        End Sub

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            ' The base call runs first because it sets up the grid's editing control, which has
            ' already been created from EditType, so the cast below finds a calendar.
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim editor As DataGridViewCalendarEditingControl = CType(DataGridView.EditingControl, DataGridViewCalendarEditingControl)
            ' An empty cell starts the calendar at today.
            If Me.Value Is Nothing OrElse IsDBNull(Me.Value) Then
                editor.Value = Date.Today
            Else
                editor.Value = CDate(Me.Value)
            End If
        End Sub

        Public Overrides ReadOnly Property EditType() As Type
            Get
                ' The grid creates or reuses an editing control of this type when the cell enters
                ' edit mode.
                Return GetType(DataGridViewCalendarEditingControl)
            End Get
        End Property

        Public Overrides ReadOnly Property ValueType() As Type
            Get
                ' With Date as the value type, the grid parses the editor's formatted text back
                ' into a Date when the edit is committed.
                Return GetType(Date)
            End Get
        End Property

        Public Overrides ReadOnly Property DefaultNewRowValue() As Object
            Get
                ' The new-row placeholder starts at today, the same date InitializeEditingControl
                ' uses for an empty cell.
                Return Date.Today
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The calendar that edits a DataGridViewCalendarCell.
    ''' </summary>
    Public Class DataGridViewCalendarEditingControl
        Inherits DateTimePicker
        Implements IDataGridViewEditingControl

        ''' <summary>
        ''' The grid sets these three fields through the interface properties below; mValueChanged
        ''' is also set in OnValueChanged.
        ''' </summary>
        Private mDataGridView As DataGridView
        Private mValueChanged As Boolean
        Private mRowIndex As Integer

        Public Sub New()
            Me.Format = DateTimePickerFormat.Short
        End Sub

        Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                ' Text in the current culture's short-date form, matching the cell's "d" format,
                ' so the grid can parse it back into a Date.
                Return Me.Value.ToShortDateString()
            End Get
            Set(ByVal value As Object)
                ' Only strings are parsed; any other object leaves the picked date unchanged.
                If TypeOf value Is String Then
                    Me.Value = Date.Parse(CStr(value))
                End If
            End Set
        End Property

        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return EditingControlFormattedValue
        End Function

        Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            ' The cell's font and colours go to the calendar drop-down, so it matches the grid's
            ' styling.
            Me.Font = dataGridViewCellStyle.Font
            Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
            Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
        End Sub

        Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return mRowIndex
            End Get
            Set(ByVal value As Integer)
                mRowIndex = value
            End Set
        End Property

        ''' <summary>
        ''' The calendar keeps the keys it uses to move through dates; others go to the grid.
        ''' </summary>
        Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            ' Masking with KeyCode drops modifier bits, so Shift+Left (Keys.Shift Or Keys.Left)
            ' still matches Left and stays in the calendar.
            Select Case key And Keys.KeyCode
                Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                    Return True
                Case Else
                    ' Any other key stays in the calendar only when the grid does not want it, so
                    ' keys the grid wants, such as Tab or Enter, still move between cells.
                    Return Not dataGridViewWantsInputKey
            End Select
        End Function

        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        End Sub

        Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                ' False: the grid leaves the editor where it is when the date changes.
                Return False
            End Get
        End Property

        Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return mDataGridView
            End Get
            Set(ByVal value As DataGridView)
                mDataGridView = value
            End Set
        End Property

        Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return mValueChanged
            End Get
            Set(ByVal value As Boolean)
                mValueChanged = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return MyBase.Cursor
            End Get
        End Property

        ''' <summary>
        ''' A date picked in the calendar marks the cell changed, so the grid commits it.
        ''' </summary>
        Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
            ' The grid reads this flag through EditingControlValueChanged; NotifyCurrentCellDirty
            ' tells it that the cell has an uncommitted change to commit. Before a grid is
            ' attached, only the flag is set.
            mValueChanged = True
            If mDataGridView IsNot Nothing Then
                mDataGridView.NotifyCurrentCellDirty(True)
            End If
            MyBase.OnValueChanged(eventargs)
        End Sub

    End Class

End Namespace
