' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinSchedule: UltraCalendarCombo is a DateTimePicker that may be empty (its Value is then DBNull), takes a date typed as text and drops down a month of its own;
' UltraCalendarInfo keeps the active day, the date range, the days
' and their notes; UltraCalendarLook keeps the day colours; UltraMonthViewMulti is a
' MonthCalendar and UltraMonthViewSingle draws one month with its notes.

Namespace Infragistics.Win.UltraWinSchedule.CalendarCombo

    Public Enum DateButtonType
        Today = 0
        [Date] = 1
        None = 2
    End Enum

    ''' <summary>A button of the drop-down calendar ("Today"); the calendar's own today link stands in.</summary>
    Public Class DateButton
        Public Property Caption() As String
        Public Property Key() As String
        Public Property Type() As DateButtonType
        Public Property [Date]() As DateTime
    End Class

    Public Class DateButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of DateButton)
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinSchedule

    Public Enum DateSelectionType
        [Single] = 0
        MultiSelect = 1
    End Enum

    Public Enum SelectType
        None = 0
        [Single] = 1
        Extended = 2
    End Enum

    Public Enum DayOfWeekCaptionStyle
        FirstLetter = 0
        OneLetter = 1
        ShortDescription = 2
        LongDescription = 3
        Outlook = 4
    End Enum

    Public Enum DayDisplayStyleEnum
        [Default] = 0
        Compact = 1
        Prominent = 2
        Full = 3
    End Enum

    Public Enum DayDisplayStyle
        DatesInCurrentMonthOnly = 0
        DatesFilledWithOtherMonthData = 1
    End Enum

    Public Enum TipStyleActivity
        [Default] = 0
        Show = 1
        Hide = 2
    End Enum

    Public Enum WeekendDisplayStyleEnum
        Full = 0
        Compressed = 1
        None = 2
    End Enum

    Public Class AfterActiveDayChangedEventArgs
        Inherits EventArgs
        Private ReadOnly mDay As Day

        Public Sub New(ByVal day As Day)
            mDay = day
        End Sub

        Public ReadOnly Property Day() As Day
            Get
                Return mDay
            End Get
        End Property
    End Class

    Public Class BeforeDisplayMonthPopupEventArgs
        Inherits CancelEventArgs
    End Class

    Public Class YearInfo
        Private ReadOnly mYear As Integer

        Public Sub New(ByVal year As Integer)
            mYear = year
        End Sub

        Public ReadOnly Property YearNumber() As Integer
            Get
                Return mYear
            End Get
        End Property
    End Class

    Public Class CalendarMonth
        Private ReadOnly mFirst As DateTime

        Public Sub New(ByVal anyDate As DateTime)
            mFirst = New DateTime(anyDate.Year, anyDate.Month, 1)
        End Sub

        Public ReadOnly Property MonthNumber() As Integer
            Get
                Return mFirst.Month
            End Get
        End Property

        Public ReadOnly Property Year() As YearInfo
            Get
                Return New YearInfo(mFirst.Year)
            End Get
        End Property

        Public ReadOnly Property FirstDate() As DateTime
            Get
                Return mFirst
            End Get
        End Property
    End Class

    ''' <summary>A date of the calendar, with its notes.</summary>
    Public Class Day
        Private ReadOnly mInfo As UltraCalendarInfo
        Private ReadOnly mDate As DateTime

        Friend Sub New(ByVal info As UltraCalendarInfo, ByVal d As DateTime)
            mInfo = info
            mDate = d.Date
        End Sub

        Public ReadOnly Property [Date]() As DateTime
            Get
                Return mDate
            End Get
        End Property

        Public ReadOnly Property Month() As CalendarMonth
            Get
                Return New CalendarMonth(mDate)
            End Get
        End Property

        Public ReadOnly Property Year() As YearInfo
            Get
                Return New YearInfo(mDate.Year)
            End Get
        End Property

        Public ReadOnly Property DayOfWeek() As System.DayOfWeek
            Get
                Return mDate.DayOfWeek
            End Get
        End Property

        Public Property Selected() As Boolean
            Get
                Return mInfo.IsSelected(mDate)
            End Get
            Set(ByVal value As Boolean)
                mInfo.SetSelected(mDate, value)
            End Set
        End Property

        Public ReadOnly Property Notes() As NotesCollection
            Get
                Return mInfo.Notes.OnDate(mDate)
            End Get
        End Property

        Public Property Enabled() As Boolean = True
        Public Property Appearance() As Appearance = New Appearance()

        Public Sub Activate()
            mInfo.ActiveDay = Me
        End Sub

        ''' <summary>Puts the day back as it was: not selected.</summary>
        Public Sub Reset()
            ' Only the selection is undone here; the day's Appearance and Enabled keep their
            ' values. Reset on an Infragistics object puts all of its properties back to their
            ' defaults.
            Selected = False
        End Sub
    End Class

    Public Class Note
        Public Sub New()
        End Sub

        Public Sub New(ByVal d As DateTime)
            [Date] = d.Date
        End Sub

        Public Sub New(ByVal d As DateTime, ByVal description As String)
            [Date] = d.Date
            Me.Description = description
        End Sub

        Public Property [Date]() As DateTime
        Public Property Description() As String = ""
        Public Property Appearance() As Appearance = New Appearance()
        Public Property Tag() As Object
        Public Property Locked() As Boolean
        Public Property Selected() As Boolean
    End Class

    Public Class NotesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Note)
        Friend Event Changed As EventHandler

        Public Overloads Function Add(ByVal d As DateTime, ByVal description As String) As Note
            Dim n As New Note(d, description)
            MyBase.Add(n)
            Return n
        End Function

        Friend Function OnDate(ByVal d As DateTime) As NotesCollection
            Dim list As New NotesCollection()
            For Each n As Note In Me
                If n.Date.Date = d.Date Then list.Add(n)
            Next
            Return list
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Note)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class DateRangeItem
        Public Sub New(ByVal start As DateTime, ByVal [end] As DateTime)
            StartDate = start.Date
            EndDate = [end].Date
        End Sub

        Public Property StartDate() As DateTime
        Public Property EndDate() As DateTime
    End Class

    Public Class SelectedDateRanges
        Inherits System.Collections.ObjectModel.Collection(Of DateRangeItem)
        Friend Event Changed As EventHandler

        Public Overloads Function Add(ByVal d As DateTime) As DateRangeItem
            Return Add(d, d)
        End Function

        Public Overloads Function Add(ByVal start As DateTime, ByVal [end] As DateTime) As DateRangeItem
            Dim r As New DateRangeItem(start, [end])
            MyBase.Add(r)
            Return r
        End Function

        Friend Function Contains(ByVal d As DateTime) As Boolean
            Return Me.Any(Function(r) d.Date >= r.StartDate AndAlso d.Date <= r.EndDate)
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DateRangeItem)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The data bindings of appointments or owners; kept (the views here show notes only).</summary>
    Public Class CalendarInfoDataBindings
        Public Property BindingContextControl() As Control
        Public Property DataSource() As Object
        Public Property DataMember() As String
    End Class

    ''' <summary>The shared calendar data: date range, active day, selected days and notes.</summary>
    Public Class UltraCalendarInfo
        Inherits Component

        Private mActiveDay As Day
        Private mMinDate As DateTime = New DateTime(1900, 1, 1)
        Private mMaxDate As DateTime = New DateTime(2100, 12, 31)
        Private WithEvents mNotes As New NotesCollection()
        Private WithEvents mSelected As New SelectedDateRanges()
        Private ReadOnly mSelectedNotes As New List(Of Note)

        Public Event AfterActiveDayChanged As EventHandler(Of AfterActiveDayChangedEventArgs)
        Public Event AfterSelectedDateRangeChange As EventHandler
        Friend Event Changed As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property AllowAllDayEvents() As Boolean
        Public Property MaxSelectedDays() As Integer
        Public Property SelectTypeDay() As SelectType = SelectType.Single
        Public Property SelectTypeActivity() As SelectType
        Public Property DataBindingsForAppointments() As New CalendarInfoDataBindings()
        Public Property DataBindingsForOwners() As New CalendarInfoDataBindings()
        Public Property Appearances() As New AppearancesCollection()

        Public Property MinDate() As DateTime
            Get
                Return mMinDate
            End Get
            Set(ByVal value As DateTime)
                mMinDate = value.Date
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property MaxDate() As DateTime
            Get
                Return mMaxDate
            End Get
            Set(ByVal value As DateTime)
                mMaxDate = value.Date
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The active day (today until one is chosen); setting it raises AfterActiveDayChanged.</summary>
        Public Property ActiveDay() As Day
            Get
                If mActiveDay Is Nothing Then mActiveDay = New Day(Me, DateTime.Today)
                Return mActiveDay
            End Get
            Set(ByVal value As Day)
                If value Is Nothing Then Return
                Dim changed As Boolean = mActiveDay Is Nothing OrElse mActiveDay.Date <> value.Date
                mActiveDay = value
                If changed Then
                    RaiseEvent Changed(Me, EventArgs.Empty)
                    RaiseEvent AfterActiveDayChanged(Me, New AfterActiveDayChangedEventArgs(value))
                End If
            End Set
        End Property

        Public Property ActiveDate() As DateTime
            Get
                Return ActiveDay.Date
            End Get
            Set(ByVal value As DateTime)
                ActiveDay = GetDay(value, True)
            End Set
        End Property

        Public ReadOnly Property Notes() As NotesCollection
            Get
                Return mNotes
            End Get
        End Property

        Public ReadOnly Property SelectedNotes() As List(Of Note)
            Get
                Return mSelectedNotes
            End Get
        End Property

        Public ReadOnly Property SelectedDateRanges() As SelectedDateRanges
            Get
                Return mSelected
            End Get
        End Property

        Public Function GetDay(ByVal d As DateTime, ByVal create As Boolean) As Day
            ' The create argument is ignored in this stub, and each call builds a new Day, so two
            ' Days for one date are never the same object. In Infragistics, GetDay with create
            ' False gives Nothing for a day that has not been made yet.
            Return New Day(Me, d)
        End Function

        Public Function GetDay(ByVal d As DateTime) As Day
            Return New Day(Me, d)
        End Function

        Public Function GetMonth(ByVal d As DateTime) As CalendarMonth
            Return New CalendarMonth(d)
        End Function

        Public Function GetMonth(ByVal monthNumber As Integer, ByVal year As Integer) As CalendarMonth
            Return New CalendarMonth(New DateTime(year, monthNumber, 1))
        End Function

        Friend Function IsSelected(ByVal d As DateTime) As Boolean
            Return mSelected.Contains(d)
        End Function

        Friend Sub SetSelected(ByVal d As DateTime, ByVal value As Boolean)
            If value = IsSelected(d) Then Return
            If value Then
                If SelectTypeDay <> SelectType.Extended Then mSelected.Clear()
                mSelected.Add(d)
            Else
                For Each r As DateRangeItem In mSelected.ToArray()
                    If d.Date >= r.StartDate AndAlso d.Date <= r.EndDate Then mSelected.Remove(r)
                Next
            End If
        End Sub

        ''' <summary>Clears the selection, the selected notes and the active day.</summary>
        Public Sub Reset()
            mSelected.Clear()
            mSelectedNotes.Clear()
            mActiveDay = Nothing
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub mNotes_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mNotes.Changed
            mSelectedNotes.RemoveAll(Function(n) Not mNotes.Contains(n))
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub mSelected_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mSelected.Changed
            RaiseEvent AfterSelectedDateRangeChange(Me, EventArgs.Empty)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class DayLook
        Public Sub New(ByVal d As DateTime)
            [Date] = d.Date
            Appearance = New Appearance()
        End Sub

        Public ReadOnly Property [Date]() As DateTime
        Public ReadOnly Property Appearance() As Appearance
    End Class

    ''' <summary>The looks of single dates, made on first use.</summary>
    Public Class DaysOfYearLookCollection
        Private ReadOnly mLooks As New Dictionary(Of DateTime, DayLook)
        Friend Event Changed As EventHandler

        Default Public ReadOnly Property Item(ByVal d As DateTime) As DayLook
            Get
                Dim look As DayLook = Nothing
                If Not mLooks.TryGetValue(d.Date, look) Then
                    look = New DayLook(d)
                    AddHandler look.Appearance.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
                    mLooks(d.Date) = look
                End If
                Return look
            End Get
        End Property

        Friend Function Find(ByVal d As DateTime) As DayLook
            Dim look As DayLook = Nothing
            mLooks.TryGetValue(d.Date, look)
            Return look
        End Function

        Friend ReadOnly Property Looks() As IEnumerable(Of DayLook)
            Get
                Return mLooks.Values
            End Get
        End Property

        Public Sub Reset()
            mLooks.Clear()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The colours of a calendar's parts and of single dates.</summary>
    Public Class UltraCalendarLook
        Inherits Component

        Private WithEvents mDays As New DaysOfYearLookCollection()
        Friend Event Changed As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ActiveDayAppearance() As Appearance = New Appearance()
        Public Property DayAppearance() As Appearance = New Appearance()
        Public Property DayOfWeekHeaderAppearance() As Appearance = New Appearance()
        Public Property MonthHeaderAppearance() As Appearance = New Appearance()
        Public Property NoteAppearance() As Appearance = New Appearance()
        Public Property TodayAppearance() As Appearance = New Appearance()
        Public Property TrailingDayAppearance() As Appearance = New Appearance()
        Public Property WeekHeaderAppearance() As Appearance = New Appearance()
        Public Property Appearances() As New AppearancesCollection()
        Public Property ViewStyle() As Integer

        Public ReadOnly Property DaysOfYearLook() As DaysOfYearLookCollection
            Get
                Return mDays
            End Get
        End Property

        Public Function GetDayLook(ByVal d As DateTime, ByVal create As Boolean) As DayLook
            If create Then Return mDays(d)
            Return If(mDays.Find(d), New DayLook(d))
        End Function

        ''' <summary>
        ''' Only four appearances and the day looks are put back here. DayOfWeekHeaderAppearance,
        ''' MonthHeaderAppearance, NoteAppearance, WeekHeaderAppearance, Appearances and ViewStyle
        ''' keep their values, unlike Infragistics, where Reset restores the whole look. Replacing
        ''' the four appearances raises no Changed; only mDays.Reset does.
        ''' </summary>
        Public Sub Reset()
            ActiveDayAppearance = New Appearance()
            DayAppearance = New Appearance()
            TodayAppearance = New Appearance()
            TrailingDayAppearance = New Appearance()
            mDays.Reset()
        End Sub

        Private Sub mDays_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mDays.Changed
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A date box with a drop-down calendar. Value is the date, or DBNull when empty (the box
    ''' then shows NullDateLabel); Text is the date as shown, "" when empty.
    ''' </summary>
    Public Class UltraCalendarCombo
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private mIsNull As Boolean
        Private mOutside As DateTime?
        Private mFormat As String = "MM/dd/yyyy"
        Private mNullDateLabel As String = ""
        Private mReadOnly As Boolean
        Private mSettingValue As Boolean
        ''' <summary>True while the drop-down calendar is open.</summary>
        Private mDroppedDown As Boolean
        ''' <summary>The text typed since the box took focus (Nothing when none): shown as typed, the Value once it reads as a date.</summary>
        Private mTyped As String
        Private ReadOnly mAppearance As AppearanceHolder

        Public Event BeforeDropDown As CancelEventHandler
        Public Event AfterDropDown As EventHandler
        Public Event AfterCloseUp As EventHandler

        Public Sub New()
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
            MyBase.Format = DateTimePickerFormat.Custom
            MyBase.CustomFormat = mFormat
            DateButtons = New CalendarCombo.DateButtonsCollection()
            mIsNull = False
        End Sub

        ''' <summary>True between the designer's BeginInit and EndInit: the values it sets raise no ValueChanged.</summary>
        Private mInitializing As Boolean

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
        End Sub

        Public Property DateButtons() As CalendarCombo.DateButtonsCollection
        ''' <summary>
        ''' NonAutoSizeHeight through ScrollChange are only stored in this stub and change nothing
        ''' the box does. In Infragistics they act on the control's sizing, selection and spin or
        ''' scroll steps.
        ''' </summary>
        Public Property NonAutoSizeHeight() As Integer
        Public Property AllowNull() As Boolean = True
        Public Property AutoSelectionUpdate() As Boolean
        Public Property UseAlternateMonthAppearances() As Boolean
        Public Property DateSelectionType() As DateSelectionType
        Public Property SpinButtonIncrementValue() As Integer
        Public Property MonthScrollChange() As Integer
        Public Property YearScrollChange() As Integer
        Public Property ScrollChange() As Integer
        ''' <summary>The combo's calendar data; its own one until another is given.</summary>
        Public Property CalendarInfo() As UltraCalendarInfo
            Get
                If mCalendarInfo Is Nothing Then mCalendarInfo = New UltraCalendarInfo()
                Return mCalendarInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                mCalendarInfo = value
            End Set
        End Property
        Private mCalendarInfo As UltraCalendarInfo
        Public Property CalendarLook() As UltraCalendarLook
        ''' <summary>
        ''' UseOsThemes, DisplayStyle and SpinButtonsVisible are only stored here. In Infragistics
        ''' they change how the box is drawn, and SpinButtonsVisible shows spin buttons beside it.
        ''' </summary>
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property DisplayStyle() As EmbeddableElementDisplayStyle
        Public Property SpinButtonsVisible() As Boolean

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

        ''' <summary>The date format ("MM/dd/yyyy").</summary>
        Public Shadows Property Format() As String
            Get
                Return mFormat
            End Get
            Set(ByVal value As String)
                mFormat = If(String.IsNullOrEmpty(value), "MM/dd/yyyy", value)
                ShowFormat()
            End Set
        End Property

        Public Property NullDateLabel() As String
            Get
                Return mNullDateLabel
            End Get
            Set(ByVal value As String)
                mNullDateLabel = If(value, "")
                ShowFormat()
            End Set
        End Property

        Public Property [ReadOnly]() As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
            End Set
        End Property

        Public ReadOnly Property HasNoValue() As Boolean
            Get
                Return mIsNull
            End Get
        End Property

        ''' <summary>Shows the date in Format, or the null label when there is no date.</summary>
        Private Sub ShowFormat()
            If mTyped IsNot Nothing Then
                MyBase.CustomFormat = If(mTyped = "", " ", "'" & mTyped & "'")
            ElseIf mIsNull Then
                MyBase.CustomFormat = If(mNullDateLabel = "", " ", "'" & mNullDateLabel.Replace("'", "") & "'")
            Else
                MyBase.CustomFormat = mFormat
            End If
            Invalidate()
        End Sub

        ''' <summary>The date, or DBNull when empty. Nothing, DBNull, "" and the no-date value (DateTime.MinValue) empty it.</summary>
        Public Shadows Property Value() As Object
            Get
                If mTyped IsNot Nothing Then
                    If mTyped.Trim() = "" Then Return DBNull.Value
                    Dim typed As DateTime
                    If TypedDate(mTyped, typed) Then Return typed.Date
                End If
                If mIsNull Then Return If(mOutside.HasValue, CObj(mOutside.Value), DBNull.Value)
                ' A date picked or typed is the day alone, unless the format shows the time.
                Return If(mFormat.ToLowerInvariant().Contains("h"), MyBase.Value, MyBase.Value.Date)
            End Get
            Set(ByVal v As Object)
                Dim wasNull As Boolean = mIsNull
                Dim old As DateTime = MyBase.Value
                mTyped = Nothing
                If v Is Nothing OrElse TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") OrElse (TypeOf v Is DateTime AndAlso CDate(v) = DateTime.MinValue) Then
                    mIsNull = True
                    mOutside = Nothing
                    ShowFormat()
                    ' Emptied here, not by the picker: the box keeps no date, focused or not.
                    mSettingValue = True
                    If Not wasNull Then OnValueChanged(EventArgs.Empty)
                    mSettingValue = False
                    Return
                End If
                Dim d As DateTime = CDate(v)
                If d < MinDate OrElse d > MaxDate Then
                    ' A date the box cannot show (before 1753, say) stays the Value and shows blank.
                    mIsNull = True
                    mOutside = d
                    ShowFormat()
                    OnValueChanged(EventArgs.Empty)
                    Return
                End If
                mOutside = Nothing
                mIsNull = False
                ShowFormat()
                mSettingValue = True
                Try
                    MyBase.Value = d
                Finally
                    mSettingValue = False
                End Try
                If wasNull AndAlso d = old Then OnValueChanged(EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The date as shown, "" when empty (a Value the box cannot show is given in Format); setting "" empties the box.</summary>
        Public Overrides Property Text() As String
            Get
                If mTyped IsNot Nothing Then Return mTyped
                If mIsNull Then Return If(mOutside.HasValue, mOutside.Value.ToString(mFormat), "")
                Return MyBase.Value.ToString(mFormat)
            End Get
            Set(ByVal v As String)
                If v Is Nothing OrElse v.Trim() = "" Then
                    Value = DBNull.Value
                ElseIf Microsoft.VisualBasic.IsDate(v) Then
                    Value = CDate(v)
                End If
            End Set
        End Property

        Public Sub SelectAll()
            Focus()
        End Sub

        ''' <summary>A date stepped with the arrow keys fills an empty box.</summary>
        Private Sub TakeInput()
            If mIsNull AndAlso Not mSettingValue Then
                mIsNull = False
                mOutside = Nothing
                ShowFormat()
                OnValueChanged(EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If Not mSettingValue AndAlso mIsNull AndAlso (Focused OrElse mDroppedDown) Then
                mIsNull = False
                mOutside = Nothing
                ShowFormat()
            End If
            If Not mInitializing Then MyBase.OnValueChanged(e)
        End Sub

        ''' <summary>Digits and separators typed are the box's text, as in a text box.</summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not mReadOnly AndAlso (Char.IsDigit(e.KeyChar) OrElse "/-. ".IndexOf(e.KeyChar) >= 0) Then
                ' Not handed to the base picker, which would change the date part by part.
                mTyped = If(mTyped, "") & e.KeyChar
                e.Handled = True
                ShowFormat()
                Return
            End If
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>The typed text becomes the Value (or the box empties) when the box is left.</summary>
        Private Sub TakeTyped()
            If mTyped Is Nothing Then Return
            Dim t As String = mTyped
            mTyped = Nothing
            Dim typed As DateTime
            If t.Trim() = "" Then
                Value = DBNull.Value
            ElseIf TypedDate(t, typed) Then
                Value = typed
            Else
                ShowFormat()
            End If
        End Sub

        ''' <summary>A date typed with its separators, or as the digits alone that the box's date mask takes in turn ("03151990" is 03/15/1990).</summary>
        Private Function TypedDate(ByVal t As String, ByRef d As DateTime) As Boolean
            If Microsoft.VisualBasic.IsDate(t) Then
                d = CDate(t)
                Return True
            End If
            Return DateTime.TryParseExact(t.Trim(), mFormat.Replace("/", "").Replace("-", "").Replace(".", ""), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)
        End Function

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            TakeTyped()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            TakeTyped()
            MyBase.OnLostFocus(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If mReadOnly Then
                e.Handled = True
                e.SuppressKeyPress = True
                Return
            End If
            If e.KeyCode = Keys.Back AndAlso Not String.IsNullOrEmpty(mTyped) Then
                mTyped = mTyped.Substring(0, mTyped.Length - 1)
                ShowFormat()
                e.Handled = True
                Return
            End If
            If e.KeyCode = Keys.Enter Then TakeTyped()
            If e.KeyCode = Keys.F4 Then
                ShowMonth()
                e.Handled = True
                Return
            End If
            If (e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back) AndAlso AllowNull AndAlso Not e.Handled Then
                MyBase.OnKeyDown(e)
                If Not e.Handled Then
                    Value = DBNull.Value
                    e.Handled = True
                End If
                Return
            End If
            MyBase.OnKeyDown(e)
            If Not e.Handled AndAlso (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down) Then TakeInput()
        End Sub

        ''' <summary>
        ''' The drop-down month: the base picker's own one raises neither DropDown nor CloseUp through
        ''' their methods under Mono, so the box shows a MonthCalendar of its own below it.
        ''' </summary>
        Private WithEvents mMonth As MonthCalendar
        Private WithEvents mPopup As ToolStripDropDown

        Private Function ArrowHit(ByVal x As Integer) As Boolean
            Return x >= ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 2
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left AndAlso ArrowHit(e.X) Then
                If Not mReadOnly AndAlso Enabled Then ShowMonth()
                Return
            End If
            ' A click in the box starts a new date: the one typed before it is taken first.
            TakeTyped()
            MyBase.OnMouseDown(e)
        End Sub

        Private Sub ShowMonth()
            If mPopup IsNot Nothing AndAlso mPopup.Visible Then Return
            TakeTyped()
            If mMonth Is Nothing Then
                mMonth = New MonthCalendar() With {.MaxSelectionCount = 1, .TitleBackColor = SystemColors.Highlight, .TitleForeColor = SystemColors.HighlightText}
                mPopup = New ToolStripDropDown() With {.Padding = Padding.Empty, .AutoSize = False}
                mPopup.Items.Add(New ToolStripControlHost(mMonth) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False})
            End If
            ' The calendar sizes itself to its font once hosted: the popup takes that size.
            mPopup.Items(0).Size = mMonth.Size
            mPopup.Size = New Size(mMonth.Width + 2, mMonth.Height + 2)
            mMonth.MinDate = MinDate
            mMonth.MaxDate = MaxDate
            Dim d As Object = Value
            If TypeOf d Is DateTime AndAlso CDate(d) >= MinDate AndAlso CDate(d) <= MaxDate Then mMonth.SetDate(CDate(d))
            OnDropDown(EventArgs.Empty)
            mPopup.Show(Me, New Point(0, Height))
        End Sub

        ''' <summary>A day clicked, or the Today link, is the Value; the month closes.</summary>
        Private Sub mMonth_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles mMonth.DateSelected
            Value = e.Start.Date
            mPopup.Close()
        End Sub

        Private Sub mMonth_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mMonth.MouseDown
            If mMonth.HitTest(e.Location).HitArea = MonthCalendar.HitArea.TodayLink Then
                Value = mMonth.TodayDate.Date
                mPopup.Close()
            End If
        End Sub

        Private Sub mPopup_Closed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs) Handles mPopup.Closed
            ' Shown, the drop-down takes every key of the application; under Mono its Close() (a day picked) does not
            ' give them back, as Escape or a click outside do, so no key reached the form: they are given back here.
            Dim keyboardActive = GetType(ToolStrip).GetProperty("KeyboardActive", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If keyboardActive IsNot Nothing Then keyboardActive.SetValue(mPopup, False)
            OnCloseUp(EventArgs.Empty)
            Focus()
        End Sub

        Protected Overridable Sub OnBeforeDropDown(ByVal e As CancelEventArgs)
            RaiseEvent BeforeDropDown(Me, e)
        End Sub

        Protected Overridable Sub OnAfterCloseUp(ByVal e As EventArgs)
            RaiseEvent AfterCloseUp(Me, e)
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            mDroppedDown = True
            Dim c As New CancelEventArgs()
            ' Cancel is never read after the handlers run, so the drop-down opens even when a
            ' handler sets it. In Infragistics, cancelling BeforeDropDown keeps the calendar
            ' closed.
            OnBeforeDropDown(c)
            MyBase.OnDropDown(e)
            RaiseEvent AfterDropDown(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnCloseUp(ByVal e As EventArgs)
            mDroppedDown = False
            MyBase.OnCloseUp(e)
            If mReadOnly Then Return
            OnAfterCloseUp(e)
        End Sub
    End Class

    ''' <summary>Months side by side (a MonthCalendar) over a shared UltraCalendarInfo and look.</summary>
    Public Class UltraMonthViewMulti
        Inherits MonthCalendar
        Implements ISupportInitialize

        Private WithEvents mInfo As UltraCalendarInfo
        Private WithEvents mLook As UltraCalendarLook
        Private mSyncing As Boolean
        Private mScrolling As Boolean
        ''' <summary>The active day the months last followed: a month arrow leaves it off the months shown, and a change of the range does not bring it back.</summary>
        Private mActiveShown As DateTime
        Private mFirstShown As DateTime = DateTime.MinValue

        Public Event BeforeDisplayMonthPopup As EventHandler(Of BeforeDisplayMonthPopupEventArgs)
        Public Event AfterMonthScroll As EventHandler

        Public Sub New()
            MaxSelectionCount = 1
            ' Mono's month lays each day number out whole lines only (LineLimit) in a cell one font height tall, which
            ' the line of this machine's fonts overflows at the usual sizes, so it drew no day at all: the lines are let be.
            Dim format As Reflection.FieldInfo = GetType(MonthCalendar).GetField("centered_format", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If format IsNot Nothing Then CType(format.GetValue(Me), StringFormat).FormatFlags = CType(format.GetValue(Me), StringFormat).FormatFlags And Not StringFormatFlags.LineLimit
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' These display settings are only stored in this stub; the MonthCalendar draws the same
        ''' whatever they hold. In Infragistics they set the borders, day captions, scroll buttons,
        ''' trailing days and month popup.
        ''' </summary>
        Public Property AllowMonthPopup() As DefaultableBoolean
        Public Property BorderStyleCalendar() As UIElementBorderStyle
        Public Property BorderStyleDay() As UIElementBorderStyle
        Public Property BorderStyleMonthHeader() As UIElementBorderStyle
        Public Property BorderStyle() As UIElementBorderStyle
        Public Property DayDisplayStyle() As DayDisplayStyle
        Public Property DayOfWeekCaptionStyle() As DayOfWeekCaptionStyle
        Public Property MonthScrollButtonsVisible() As DefaultableBoolean
        Public Property YearScrollButtonsVisible() As DefaultableBoolean
        Public Property TrailingDaysVisible() As DefaultableBoolean
        Public Property Appearance() As Appearance = New Appearance()
        Public Property UseOsThemes() As DefaultableBoolean

        Public Property CalendarInfo() As UltraCalendarInfo
            Get
                If mInfo Is Nothing Then mInfo = New UltraCalendarInfo()
                Return mInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                mInfo = value
                SyncFromInfo()
            End Set
        End Property

        Public Property CalendarLook() As UltraCalendarLook
            Get
                If mLook Is Nothing Then mLook = New UltraCalendarLook()
                Return mLook
            End Get
            Set(ByVal value As UltraCalendarLook)
                mLook = value
                ApplyLook()
            End Set
        End Property

        Public Property ScrollChange() As Integer

        Public Property MonthDimensions() As Size
            Get
                Return CalendarDimensions
            End Get
            Set(ByVal value As Size)
                CalendarDimensions = value
            End Set
        End Property

        ''' <summary>The first month shown.</summary>
        Public Property FirstMonth() As CalendarMonth
            Get
                Return New CalendarMonth(GetDisplayRange(True).Start)
            End Get
            Set(ByVal value As CalendarMonth)
                If value Is Nothing Then Return
                Dim d As DateTime = value.FirstDate
                If d < MinDate Then d = MinDate
                If d > MaxDate Then d = MaxDate
                ' The real control moves only the months shown: an active day among them stays active.
                If mInfo IsNot Nothing AndAlso mInfo.ActiveDay.Date >= d AndAlso mInfo.ActiveDay.Date <= MaxDate AndAlso mInfo.ActiveDay.Date < value.FirstDate.AddMonths(MonthDimensions.Width * MonthDimensions.Height) Then d = mInfo.ActiveDay.Date
                ' Mono's CurrentMonth moves the selection with the months: no day is picked by it.
                Dim syncing As Boolean = mSyncing
                mSyncing = True
                GetType(MonthCalendar).GetProperty("CurrentMonth", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, value.FirstDate)
                mSyncing = syncing
                SetDate(d)
                If mInfo IsNot Nothing Then mInfo.ActiveDay = mInfo.GetDay(d, True)
            End Set
        End Property

        ''' <summary>
        ''' Nothing in this stub calls this, so BeforeDisplayMonthPopup is never raised. In
        ''' Infragistics it comes before the month popup opens, and it can cancel it.
        ''' </summary>
        Protected Overridable Sub OnBeforeDisplayMonthPopup(ByVal e As BeforeDisplayMonthPopupEventArgs)
            RaiseEvent BeforeDisplayMonthPopup(Me, e)
        End Sub

        Private Sub SyncFromInfo()
            If mInfo Is Nothing OrElse mSyncing Then Return
            mSyncing = True
            Try
                If mInfo.MaxDate > MinDate Then MaxDate = mInfo.MaxDate
                If mInfo.MinDate < MaxDate Then MinDate = mInfo.MinDate
                If mInfo.MaxSelectedDays > 0 Then MaxSelectionCount = mInfo.MaxSelectedDays
                Dim d As DateTime = mInfo.ActiveDay.Date
                If d >= MinDate AndAlso d <= MaxDate AndAlso SelectionStart.Date <> d AndAlso d <> mActiveShown Then SetDate(d)
                mActiveShown = d
            Finally
                mSyncing = False
            End Try
        End Sub

        Private Sub ApplyLook()
            If mLook Is Nothing Then Return
            Dim bold As New List(Of DateTime)
            For Each l As DayLook In mLook.DaysOfYearLook.Looks
                ' A day look shows here only as a bolded date, and only when its BackColor is set;
                ' its colours themselves are not drawn. Infragistics paints the day with that
                ' appearance.
                If Not l.Appearance.BackColor.IsEmpty Then bold.Add(l.Date)
            Next
            BoldedDates = bold.ToArray()
            If Not mLook.DayAppearance.ForeColor.IsEmpty Then ForeColor = mLook.DayAppearance.ForeColor
            If Not mLook.ActiveDayAppearance.BackColor.IsEmpty Then TitleBackColor = mLook.ActiveDayAppearance.BackColor
        End Sub

        Public Overrides Sub Refresh()
            ApplyLook()
            SyncFromInfo()
            MyBase.Refresh()
        End Sub

        Private Sub mInfo_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mInfo.Changed
            SyncFromInfo()
        End Sub

        Private Sub mLook_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mLook.Changed
            ApplyLook()
        End Sub

        ''' <summary>A click on the months raises Click at the button's release, after the press made the day clicked active, as the real control does (Mono's MonthCalendar raises none).</summary>
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            mScrolling = False
            If e.Button = MouseButtons.Left Then OnClick(e)
        End Sub

        ''' <summary>A month arrow moves only the months shown, as in the real control: the active day stays (Mono's MonthCalendar moves its selection with the months).</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim hit As MonthCalendar.HitTestInfo = HitTest(e.Location)
            mScrolling = hit.HitArea = MonthCalendar.HitArea.PrevMonthButton OrElse hit.HitArea = MonthCalendar.HitArea.NextMonthButton
            MyBase.OnMouseDown(e)
            ' A day clicked where an arrow left Mono's selection is picked too, though the selection does not change.
            If hit.HitArea = MonthCalendar.HitArea.Date AndAlso hit.Time.Date = SelectionStart.Date AndAlso mInfo IsNot Nothing AndAlso mInfo.ActiveDay.Date <> hit.Time.Date Then OnDateChanged(New DateRangeEventArgs(hit.Time.Date, hit.Time.Date))
        End Sub

        Protected Overrides Sub OnDateChanged(ByVal e As DateRangeEventArgs)
            MyBase.OnDateChanged(e)
            Dim first As DateTime = GetDisplayRange(True).Start
            If first <> mFirstShown Then
                mFirstShown = first
                RaiseEvent AfterMonthScroll(Me, EventArgs.Empty)
            End If
            If mSyncing OrElse mScrolling OrElse mInfo Is Nothing Then Return
            mSyncing = True
            Try
                mInfo.ActiveDay = mInfo.GetDay(e.Start, True)
                mActiveShown = e.Start.Date
                mInfo.SelectedDateRanges.Clear()
                mInfo.SelectedDateRanges.Add(e.Start, e.End)
            Finally
                mSyncing = False
            End Try
        End Sub
    End Class

    ''' <summary>The drawn one-month view: a grid of days with their colours and notes.</summary>
    Public Class UltraMonthViewSingleBase
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents mInfo As UltraCalendarInfo
        Private WithEvents mLook As UltraCalendarLook
        Private mFirstDate As DateTime = New DateTime(DateTime.Today.Year, DateTime.Today.Month, 1)
        Private mVisibleWeeks As Integer = 6

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = SystemColors.Window
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' AutoAppointmentDialog, ScrollbarVisible, WeekendDisplayStyle and the other settings down
        ''' to UseOsThemes are only stored here. This view draws notes and no appointments, and it
        ''' opens no dialog. In Infragistics, double-clicking a day opens the appointment dialog
        ''' when AutoAppointmentDialog is True.
        ''' </summary>
        Public Property AutoAppointmentDialog() As Boolean = True
        Public Property DayDisplayStyle() As DayDisplayStyleEnum
        Public Property DayOfWeekHeaderDisplayStyle() As DayDisplayStyleEnum
        Public Property ScrollbarVisible() As Boolean
        Public Property TipStyleActivity() As TipStyleActivity
        Public Property WeekendDisplayStyle() As WeekendDisplayStyleEnum
        Public Property UseFlatMode() As DefaultableBoolean
        Public Property UseOsThemes() As DefaultableBoolean

        Public Property VisibleWeeks() As Integer
            Get
                Return mVisibleWeeks
            End Get
            Set(ByVal value As Integer)
                mVisibleWeeks = Math.Max(1, Math.Min(6, value))
                Invalidate()
            End Set
        End Property

        Public Property CalendarInfo() As UltraCalendarInfo
            Get
                If mInfo Is Nothing Then mInfo = New UltraCalendarInfo()
                Return mInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                mInfo = value
                Invalidate()
            End Set
        End Property

        Public Property CalendarLook() As UltraCalendarLook
            Get
                If mLook Is Nothing Then mLook = New UltraCalendarLook()
                Return mLook
            End Get
            Set(ByVal value As UltraCalendarLook)
                mLook = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Shows the month of the given date.</summary>
        Public Sub ScrollDayIntoView(ByVal d As DateTime, ByVal makeFirst As Boolean)
            ' makeFirst is ignored in this stub, and the grid always starts at the week holding
            ' the first of d's month. In Infragistics, makeFirst decides whether the day's week is
            ' scrolled to the top.
            mFirstDate = New DateTime(d.Year, d.Month, 1)
            Invalidate()
        End Sub

        Private ReadOnly Property GridStart() As DateTime
            Get
                Return mFirstDate.AddDays(-CInt(mFirstDate.DayOfWeek))
            End Get
        End Property

        Private Const HeaderHeight As Integer = 18

        Private Function CellBounds(ByVal index As Integer) As Rectangle
            Dim w As Single = ClientSize.Width / 7.0F
            Dim h As Single = (ClientSize.Height - HeaderHeight) / CSng(mVisibleWeeks)
            Dim col As Integer = index Mod 7
            Dim row As Integer = index \ 7
            Return Rectangle.Round(New RectangleF(col * w, HeaderHeight + row * h, w, h))
        End Function

        Private Function DateAt(ByVal p As Point) As DateTime?
            For i As Integer = 0 To mVisibleWeeks * 7 - 1
                If CellBounds(i).Contains(p) Then Return GridStart.AddDays(i)
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim info As UltraCalendarInfo = CalendarInfo
            Dim look As UltraCalendarLook = CalendarLook
            Dim w As Single = ClientSize.Width / 7.0F
            For c As Integer = 0 To 6
                Dim r As New Rectangle(CInt(c * w), 0, CInt(w), HeaderHeight)
                g.FillRectangle(SystemBrushes.Control, r)
                TextRenderer.DrawText(g, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.AbbreviatedDayNames(c), Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
            Using small As New Font(Font.FontFamily, Math.Max(6.0F, Font.SizeInPoints - 1))
                For i As Integer = 0 To mVisibleWeeks * 7 - 1
                    Dim d As DateTime = GridStart.AddDays(i)
                    Dim r As Rectangle = CellBounds(i)
                    Dim back As Color = If(look.DayAppearance.BackColor.IsEmpty, BackColor, look.DayAppearance.BackColor)
                    If d.Month <> mFirstDate.Month AndAlso Not look.TrailingDayAppearance.BackColor.IsEmpty Then back = look.TrailingDayAppearance.BackColor
                    Dim dl As DayLook = look.DaysOfYearLook.Find(d)
                    If dl IsNot Nothing AndAlso Not dl.Appearance.BackColor.IsEmpty Then back = dl.Appearance.BackColor
                    If d = DateTime.Today AndAlso Not look.TodayAppearance.BackColor.IsEmpty Then back = look.TodayAppearance.BackColor
                    Dim fore As Color = If(d.Month <> mFirstDate.Month, SystemColors.GrayText, ForeColor)
                    If d = info.ActiveDay.Date Then
                        back = If(look.ActiveDayAppearance.BackColor.IsEmpty, SystemColors.Highlight, look.ActiveDayAppearance.BackColor)
                        fore = SystemColors.HighlightText
                    End If
                    Using b As New SolidBrush(back)
                        g.FillRectangle(b, r)
                    End Using
                    g.DrawRectangle(SystemPens.ControlDark, r)
                    TextRenderer.DrawText(g, d.Day.ToString(), Font, New Rectangle(r.X + 2, r.Y + 1, r.Width - 4, Font.Height), fore, TextFormatFlags.Right)
                    Dim y As Integer = r.Y + Font.Height + 1
                    For Each n As Note In info.Notes
                        If n.Date.Date <> d.Date OrElse y >= r.Bottom Then Continue For
                        Dim noteRect As New Rectangle(r.X + 2, y, r.Width - 4, r.Bottom - y)
                        If Not n.Appearance.BackColor.IsEmpty Then
                            Using nb As New SolidBrush(n.Appearance.BackColor)
                                g.FillRectangle(nb, noteRect)
                            End Using
                        End If
                        Dim nf As Color = If(n.Appearance.ForeColor.IsEmpty, fore, n.Appearance.ForeColor)
                        Dim size As Size = TextRenderer.MeasureText(g, n.Description, small, noteRect.Size, TextFormatFlags.WordBreak)
                        TextRenderer.DrawText(g, n.Description, small, noteRect, nf, TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
                        y += size.Height + 1
                    Next
                Next
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim d As DateTime? = DateAt(e.Location)
            If d.HasValue Then
                Dim info As UltraCalendarInfo = CalendarInfo
                info.SelectedNotes.Clear()
                For Each n As Note In info.Notes
                    If n.Date.Date = d.Value.Date Then
                        info.SelectedNotes.Add(n)
                        Exit For
                    End If
                Next
                info.ActiveDay = info.GetDay(d.Value, True)
                info.SetSelected(d.Value, True)
                Invalidate()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Private Sub mInfo_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mInfo.Changed
            Invalidate()
        End Sub

        Private Sub mLook_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mLook.Changed
            Invalidate()
        End Sub
    End Class

    Public Class UltraMonthViewSingle
        Inherits UltraMonthViewSingleBase
    End Class

End Namespace
