#Region "References"

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinSchedule

Imports DRALENIA.BPDS.Windows


#End Region

''' -----------------------------------------------------------------------------
''' Project	 : BPDS.Windows.Common
''' Class	 : CalendarControl
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Custom Calendar Control.  Derived from Infragistics.Win.UltraWinSchedule.UltraCalendarCombo.
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class CalendarControl
    Inherits Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    ''' <summary>
    ''' The constructor, the Format setter and the DefaultValue attribute on Format all use this
    ''' constant, so all three follow any change to it.
    ''' </summary>
    Const StandardInputFormat As String = "MM/dd/yyyy"

#Region " Constructors "

    ''' <summary>
    ''' Creates a new CalendarControl.
    ''' Set default property values.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub New()
        MyBase.New()

        'dont let spin buttons interfere with ts handling of cursor positioning
        MyBase.SpinButtonIncrementValue = 0

        MyBase.MonthScrollChange = 1

        MyBase.YearScrollChange = 1

        MyBase.Format = StandardInputFormat

        ' handle the shared AppearanceBase events
        WIC.Windows.Common.ControlAppearance.SetHandlers(Me)
    End Sub

#End Region

#Region " Members "
    Private WithEvents mAcceptButton As Button
    Private WithEvents mCancelButton As Button

    Private DateButton1 As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
    Dim mHaloSafe As Boolean = True

#End Region

#Region " Properties "

    ''' <summary>
    ''' Determines the number of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo.SpinButtonIncrement units applied to the value when pressing the spin buttons.
    ''' </summary>
    <Description("Determines the number of Infragistics.Win.UltraWinSchedule.UltraCalendarCombo.SpinButtonIncrement units applied to the value when pressing the spin buttons."), _
       DefaultValue(0)> _
    Public Shadows Property SpinButtonIncrementValue() As Integer
        Get
            Return MyBase.SpinButtonIncrementValue
        End Get
        Set(ByVal Value As Integer)
            ' Any assigned increment is thrown away so the spin buttons never change the date; the
            ' constructor sets the same zero.
            MyBase.SpinButtonIncrementValue = 0
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the number of months by which the control is scrolled when the month scroll buttons are clicked by the end user.
    ''' </summary>
    <DefaultValue(0), Description("Gets or sets the number of months by which the control is scrolled when the month scroll buttons are clicked by the end user.")> _
    Public Overloads Property MonthScrollChange() As Int32
        Get
            Return MyBase.MonthScrollChange
        End Get
        Set(ByVal Value As Int32)
            MyBase.MonthScrollChange = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the number of years by which the control is scrolled when the year scroll buttons are clicked by the end user.
    ''' </summary>
    <DefaultValue(0), Description("Gets or sets the number of years by which the control is scrolled when the year scroll buttons are clicked by the end user.")> _
    Public Overloads Property YearScrollChange() As Int32
        Get
            Return MyBase.YearScrollChange
        End Get
        Set(ByVal Value As Int32)
            MyBase.YearScrollChange = Value
        End Set
    End Property

    ''' <summary>
    ''' Determines the format that is used to display the date when the control is not in edit mode.
    ''' </summary>
    <Description("Determines the format that is used to display the date when the control is not in edit mode."), _
     DefaultValue(StandardInputFormat)> _
    Public Overloads Property Format() As String
        Get
            Return MyBase.Format
        End Get
        Set(ByVal Value As String)
            ' Assignments are ignored, so the display format is always StandardInputFormat.
            MyBase.Format = StandardInputFormat
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the foreground color of the control.
    ''' </summary>
    <Description("Gets or sets the foreground color of the control.")> _
     <DefaultValue(GetType(Color), "System.Drawing.SystemColors.WindowText")> _
    Public Overrides Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            ' Any assigned colour is replaced with the system window text colour.
            MyBase.ForeColor = SystemColors.WindowText
        End Set
    End Property


    ''' <summary>
    ''' Flag to ensure halo doesn't overlap dropdown
    ''' </summary>
    <Description("Flag to ensure halo doesn't overlap dropdown")> _
    <DefaultValue(True)> _
    Public Property HaloSafe() As Boolean
        Get
            Return mHaloSafe
        End Get
        Set(ByVal value As Boolean)
            ' When False, opening and closing the drop-down leaves the parent form's halo alone.
            mHaloSafe = value
        End Set
    End Property

#End Region 'Properties

#Region " Methods "
    Public Overridable Function SupportsCustomValidation() As Boolean
        'don't allow buddy based validation
        Return False

    End Function

    Private Sub ValidateTheDate()
        Dim DatePattern1, DatePattern2, DatePattern4 As String

        Try

            ' Accepts a one- or two-digit month, then a one- or two-digit day, then a year of two
            ' digits or of four digits starting with 19 or 20. The parts may be separated by dash,
            ' space, slash or dot. The patterns are tested against upper-cased text, so month
            ' names in the other patterns match in any case.
            DatePattern1 = "^([1-9]|0[1-9]|1[012])[\-\x20/\.]([1-9]|0[1-9]|[12][0-9]|3[01])[\-\x20/\.]((?:19|20|)\d\d)$"
            DatePattern2 = "^(JAN|JANUARY|FEB|FEBRUARY|MAR|MARCH|APR|APRIL|MAY|JUN|JUNE|JUL|JULY|AUG|AUGUST|SEP|SEPT|SEPTEMBER|OCT|OCTOBER|NOV|NOVEMBER|DEC|DECEMBER|\([1-9]|0[1-9]|1[012])[\-\x20/\.\,]([1-9]|0[1-9]|[12][0-9]|3[01])[\-\x20/\,][\x20/]?((?:19|20|)\d\d)"

            DatePattern4 = "^([1-9]|0[1-9]|[12][0-9]|3[01])[\-\x20/\.](JAN|JANUARY|FEB|FEBRUARY|MAR|MARCH|APR|APRIL|MAY|JUN|JUNE|JUL|JULY|AUG|AUGUST|SEP|SEPT|SEPTEMBER|OCT|OCTOBER|NOV|NOVEMBER|DEC|DECEMBER|\([1-9]|0[1-9]|1[012])[\-\x20/\.]((?:19|20|)\d\d)"

            If System.Text.RegularExpressions.Regex.IsMatch(Me.Text.ToUpper(), _
            DatePattern1) OrElse System.Text.RegularExpressions.Regex.IsMatch(Me.Text.ToUpper(), _
            DatePattern2) OrElse System.Text.RegularExpressions.Regex.IsMatch(Me.Text.ToUpper(), _
            DatePattern4) Then

                ' Matching text is parsed month first with the invariant culture, and
                ' rewritten in short date format. Text that fits a pattern but is not a real date
                ' throws here and is blanked by the catch.
                Me.Text = DateTime.Parse(Me.Text, System.Globalization.CultureInfo.InvariantCulture).ToShortDateString
            Else

                'user entered an invalid date so blank it out
                MyBase.Value = DBNull.Value
                Me.Value = DBNull.Value

            End If
        Catch ex As Exception

            Me.Text = ""
        End Try
    End Sub


    'find the first parent form of the halo-aware form type
    Private Function GetParentForm() As DRALENIA.BPDS.Windows.Forms.Form

        Dim ParentForm As Object = Nothing

        Try
            ParentForm = Me.Parent

            'loop on parent forms until not null
            While Not ParentForm Is Nothing
                ' Forms are matched by full type name at one or two levels of inheritance. A form
                ' derived more deeply is passed over and the walk continues upward. Or evaluates
                ' both sides, so each test reads two base types.
                If ParentForm.GetType.BaseType.FullName = "DRALENIA.BPDS.Windows.Forms.Form" Or _
                        ParentForm.GetType.BaseType.BaseType.FullName = "DRALENIA.BPDS.Windows.Forms.Form" Then
                    Exit While
                End If

                'get next parent form
                ParentForm = ParentForm.parent()
            End While

        Catch ex As Exception
            'something went wrong -- return nothing
            ParentForm = Nothing
        End Try

        'return parent form object
        Return ParentForm

    End Function

    ''' <summary>
    ''' Calendar Behavior
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Overridable Function HasNoValue() As Boolean
        ' DBNull, Nothing or any other non-Date value counts as empty, and so does Date.MinValue.
        If TypeOf Me.Value Is Date AndAlso CDate(Me.Value) > Date.MinValue Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Calendar Behavior
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        ' Validation runs on both LostFocus and Leave, so the text is normalized or cleared
        ' whichever event arrives.
        ValidateTheDate()
        MyBase.OnLostFocus(e)
    End Sub

    ''' <summary>
    ''' Raises the Leave event.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        ValidateTheDate()
        MyBase.OnLeave(e)
    End Sub

    ''' <summary>
    ''' handle enter/escape keys like a regular winforms control
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        'do nothing if we are not watching
        If Not mAcceptButton Is Nothing Then
            'handle known keys to close out of popup
            If Not e.Shift And Not e.Alt And Not e.Control Then

                ' Enter and Escape are handled only if the form had an accept button when this
                ' control became visible. On a form with only a cancel button, Escape is not
                ' forwarded here.
                Select Case e.KeyCode

                    Case System.Windows.Forms.Keys.Enter
                        ' Validation runs before the click so the accept handler sees normalized
                        ' text or an empty value.
                        ValidateTheDate()
                        e.Handled = True
                        e.SuppressKeyPress = True

                        'trigger click on accept button
                        If Not mAcceptButton Is Nothing Then
                            mAcceptButton.PerformClick()
                        End If

                    Case System.Windows.Forms.Keys.Escape
                        ValidateTheDate()
                        e.Handled = True
                        e.SuppressKeyPress = True
                        'trigger click on cancel button
                        If Not mCancelButton Is Nothing Then
                            mCancelButton.PerformClick()
                        End If
                    Case Keys.Down, Keys.Up
                        ' Up and Down are swallowed so the arrow keys cannot step the date.
                        e.Handled = True
                        e.SuppressKeyPress = True

                    Case Else
                        MyBase.OnKeyDown(e)

                End Select

            Else
                MyBase.OnKeyDown(e)

            End If

        Else
            MyBase.OnKeyDown(e)

        End If
    End Sub

    ''' <summary>
    ''' If Numeric allow input.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Any character outside these utility checks, other than a slash, is dropped by setting
        ' Handled and skipping the base call.
        If WIC.Common.Utilities.IsSpecialCharacters(Asc(e.KeyChar)) Or _
           WIC.Common.Utilities.IsAlphanumeric(Asc(e.KeyChar)) Or _
           e.KeyChar = "/" Then
            MyBase.OnKeyPress(e)
        Else
            e.Handled = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' When the control is made visible, look for accept and cancel buttons
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
        Try
            'if we are becoming visible, grab the parent form and its accept amnd cancel buttons
            If Me.Visible Then

                'find the form
                Dim frm As Form = Me.FindForm()

                'look for buttons
                If Not frm Is Nothing AndAlso Not frm.AcceptButton Is Nothing AndAlso mAcceptButton Is Nothing Then
                    ' Each button is captured only the first time it is found, so a later change
                    ' to the form's AcceptButton or CancelButton is not picked up.
                    mAcceptButton = frm.AcceptButton()
                End If
                If Not frm Is Nothing AndAlso Not frm.CancelButton Is Nothing AndAlso mCancelButton Is Nothing Then
                    mCancelButton = frm.CancelButton()
                End If

            End If

            MyBase.OnVisibleChanged(e)

        Catch ex As Exception
            'let the exception go upstream so we get ui protection errors
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Prevents adjusting of the current selection when rolling the mouse wheel
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        'do nothing - prevents scrolling
    End Sub
    Protected Overrides Sub OnParentVisibleChanged(ByVal e As System.EventArgs)
        MyBase.OnParentVisibleChanged(e)
        ' The format is reapplied each time the parent becomes visible.
        If Me.Parent.Visible Then
            Me.Format = StandardInputFormat
        End If
        ' The date button is added only when the collection is empty, so repeated visibility
        ' changes never add it twice.
        If Me.DateButtons.Count = 0 Then
            Me.DateButtons.Add(Me.DateButton1)
        End If

    End Sub
    Protected Overrides Sub OnAfterCloseUp(ByVal e As EventArgs)

        Dim PopupForm As DRALENIA.BPDS.Windows.Forms.Form

        Try

            MyBase.OnAfterCloseUp(e)

            ' This pairs with HideHalo in OnBeforeDropDown. Both are skipped when HaloSafe is
            ' False, and errors in either are swallowed so the drop-down still opens and closes.
            If mHaloSafe Then

                PopupForm = Me.GetParentForm
                If Not PopupForm Is Nothing Then
                    PopupForm.UnhideHalo()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Sub OnBeforeDropDown(ByVal e As System.ComponentModel.CancelEventArgs)

        Dim PopupForm As DRALENIA.BPDS.Windows.Forms.Form

        Try
            MyBase.OnBeforeDropDown(e)

            If mHaloSafe Then
                ' The halo is hidden before the list opens so it cannot overlap the drop-down.
                PopupForm = Me.GetParentForm
                If Not PopupForm Is Nothing Then
                    PopupForm.HideHalo()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
