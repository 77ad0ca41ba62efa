' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinMaskedEdit: UltraMaskedEdit is a MaskedTextBox underneath. Its
' InputMask becomes the box's Mask ("999-999-9999", "mm/dd/yyyy", "hh:mm tt", ">AA" ...);
' numeric masks ("nnn.nn", "$n,nnn.nn", "{double:9.4}") take digits freely and are formatted on
' leaving. Value follows EditAs: a number, a date, or the text in DataMode; empty gives DBNull
' for numbers and dates.

Imports System.Globalization

Namespace Infragistics.Win.UltraWinMaskedEdit

    ''' <summary>
    ''' InputMask's setter sorts the mask into text, numeric, date or time, records its prefix,
    ''' suffix, digit counts and date format, and either passes a translated mask to the
    ''' MaskedTextBox or clears Mask for free numeric entry, re-applying any text already entered.
    ''' EditAs, through IsNumeric and IsDate, chooses the type Value returns, while the mask kind
    ''' decides how the Text and Value setters format what they get. In free numeric entry
    ''' OnKeyPress filters keys against the recorded counts and OnValidating reformats the number,
    ''' clamped to MinValue and MaxValue. ValueChanged and TextChanged fire only when the Text
    ''' getter's result changes.
    ''' </summary>
    Public Enum MaskMode
        Raw = 0
        IncludeLiterals = 1
        IncludePromptChars = 2
        IncludeBoth = 3
        IncludeLiteralsWithPadding = 4
    End Enum

    Public Enum EditAsType
        AutoDetect = 0
        UseSpecifiedMask = 1
        [Integer] = 2
        [Double] = 3
        Currency = 4
        [Date] = 5
        Time = 6
        Int32 = 7
        [String] = 8
        Text = 9
        Number = 10
        Numeric = 11
        Percent = 12
        [Decimal] = 13
        FixedText = 14
        DateTime = 15
        Uppercase = 16
        PositiveInteger = 17
        NumericPositive = 18
    End Enum

    Public Enum MaskedEditTabNavigation
        NextSection = 0
        NextControl = 1
    End Enum

    Public Enum MaskSelectAllBehavior
        SelectAllCharacters = 0
        SelectEnteredCharacters = 1
    End Enum

    Public Class MaskChangedEventArgs
        Inherits EventArgs
        Private ReadOnly mOldMask As String

        Public Sub New(ByVal oldMask As String)
            mOldMask = oldMask
        End Sub

        Public ReadOnly Property OldMask() As String
            Get
                Return mOldMask
            End Get
        End Property
    End Class

    Public Class UltraMaskedEdit
        Inherits MaskedTextBox
        Implements ISupportInitialize

        Private Enum MaskKind
            Text
            Numeric
            [Date]
            Time
        End Enum

        Private ReadOnly mAppearance As AppearanceHolder
        Private mInputMask As String = ""
        Private mKind As MaskKind = MaskKind.Text
        Private mEditAs As EditAsType = EditAsType.AutoDetect
        Private mDecimals As Integer
        Private mIntDigits As Integer
        Private mThousands As Boolean
        Private mNegative As Boolean
        Private mPrefix As String = ""
        Private mSuffix As String = ""
        Private mDateFormat As String = ""
        Private mCasing As CharacterCasing = CharacterCasing.Normal

        Public Event ValueChanged As EventHandler
        Public Shadows Event MaskChanged As EventHandler(Of MaskChangedEventArgs)
        Public Event MouseEnterElement As UIElementEventHandler

        Public Sub New()
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
            MyBase.PromptChar = "_"c
            HidePromptOnLeave = False
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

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
            If a.TextHAlign <> HAlign.Default Then TextAlign = Appearance.ToHorizontal(a.TextHAlign)
        End Sub

        Private mDataMode As MaskMode
        Private mDataModeSet As Boolean

        ' How Text and Value give a text mask's input. Once set (frmOwnerInfo's Raw phone and SSN), Text follows it,
        ' as in the masked editor; left unset, Text keeps its literals.
        Public Property DataMode() As MaskMode
            Get
                Return mDataMode
            End Get
            Set(ByVal value As MaskMode)
                mDataMode = value
                mDataModeSet = True
            End Set
        End Property
        Public Property DisplayMode() As MaskMode
        Public Property ClipMode() As MaskMode
        Public Property PadChar() As Char = " "c
        Public Property NullText() As String = ""
        Public Property FormatString() As String = ""
        Public Property MinValue() As Object
        Public Property MaxValue() As Object
        Public Property TabNavigation() As MaskedEditTabNavigation
        Public Property SelectAllBehavior() As MaskSelectAllBehavior
        Public Property SpinButtonDisplayStyle() As SpinButtonDisplayStyle
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property DisplayStyle() As EmbeddableElementDisplayStyle
        Public Property MaskLiteralsAppearance() As Appearance = New Appearance()
        Public Property PromptCharacterAppearance() As Appearance = New Appearance()
        Public Property Nullable() As Boolean = True

        Public Shadows Property BorderStyle() As UIElementBorderStyle
            Get
                If MyBase.BorderStyle = Windows.Forms.BorderStyle.None Then Return UIElementBorderStyle.None
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle, UIElementBorderStyle.Solid, UIElementBorderStyle.Inset)
            End Get
            Set(ByVal value As UIElementBorderStyle)
                Select Case value
                    Case UIElementBorderStyle.None
                        MyBase.BorderStyle = Windows.Forms.BorderStyle.None
                    Case UIElementBorderStyle.Solid, UIElementBorderStyle.Dotted, UIElementBorderStyle.Dashed, UIElementBorderStyle.Rounded1, UIElementBorderStyle.Rounded4, UIElementBorderStyle.TwoColor
                        MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                    Case Else
                        MyBase.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                End Select
            End Set
        End Property

        Public Property InsertMode() As Boolean
            Get
                Return InsertKeyMode <> InsertKeyMode.Overwrite
            End Get
            Set(ByVal value As Boolean)
                InsertKeyMode = If(value, InsertKeyMode.Insert, InsertKeyMode.Overwrite)
            End Set
        End Property

        Public Property CharacterCasing() As CharacterCasing
            Get
                Return mCasing
            End Get
            Set(ByVal value As CharacterCasing)
                mCasing = value
            End Set
        End Property

        Public Property EditAs() As EditAsType
            Get
                Return mEditAs
            End Get
            Set(ByVal value As EditAsType)
                mEditAs = value
            End Set
        End Property

#Region "Mask"
        ''' <summary>The input mask; it sets the MaskedTextBox mask, or free numeric entry for "n" masks.</summary>
        Public Property InputMask() As String
            Get
                Return mInputMask
            End Get
            Set(ByVal value As String)
                Dim keep As String = If(String.IsNullOrEmpty(MyBase.Text), "", GetText(MaskMode.IncludeLiterals))
                Dim oldMask As String = mInputMask
                mInputMask = If(value, "")
                Dim m As String = mInputMask.Replace("{LOC}", "").Replace("{loc}", "")
                Dim lower As String = m.ToLowerInvariant()
                mPrefix = ""
                mSuffix = ""
                mDecimals = 0
                mIntDigits = 0
                mThousands = False
                mNegative = False
                If lower.StartsWith("{double:") OrElse lower.StartsWith("{currency:") OrElse lower.StartsWith("{number:") Then
                    mKind = MaskKind.Numeric
                    Dim spec As String = lower.Substring(lower.IndexOf(":"c) + 1).TrimEnd("}"c)
                    mNegative = spec.StartsWith("-")
                    Dim parts() As String = spec.TrimStart("-"c).Split("."c)
                    Integer.TryParse(parts(0), mIntDigits)
                    If parts.Length > 1 Then Integer.TryParse(parts(1), mDecimals)
                    If lower.StartsWith("{currency:") Then
                        mPrefix = "$"
                        mThousands = True
                    End If
                    MyBase.Mask = ""
                ElseIf lower.Contains("n") AndAlso Not lower.Contains("mm") Then
                    mKind = MaskKind.Numeric
                    Dim first As Integer = lower.IndexOfAny(New Char() {"n"c, "9"c, "#"c})
                    Dim last As Integer = lower.LastIndexOfAny(New Char() {"n"c, "9"c, "#"c})
                    mPrefix = m.Substring(0, first)
                    mSuffix = m.Substring(last + 1)
                    mNegative = mPrefix.Contains("-")
                    mPrefix = mPrefix.Replace("-", "")
                    Dim body As String = m.Substring(first, last - first + 1)
                    mThousands = body.Contains(",")
                    Dim dot As Integer = body.IndexOf("."c)
                    Dim intPart As String = If(dot >= 0, body.Substring(0, dot), body)
                    mIntDigits = intPart.Replace(",", "").Length
                    If dot >= 0 Then mDecimals = body.Length - dot - 1
                    MyBase.Mask = ""
                ElseIf lower.Contains("hh:mm") Then
                    mKind = MaskKind.Time
                    mDateFormat = If(lower.Contains("tt"), "hh:mm tt", If(m.Contains("HH"), "HH:mm", "hh:mm"))
                    MyBase.Mask = If(lower.Contains("tt"), "00:00 >LL", "00:00")
                ElseIf lower.Contains("yy") OrElse lower.Contains("dd") OrElse lower.Contains("mm/") Then
                    mKind = MaskKind.Date
                    mDateFormat = lower.Replace("mm", "MM")
                    MyBase.Mask = lower.Replace("yyyy", "0000").Replace("yy", "00").Replace("mm", "00").Replace("dd", "00")
                Else
                    mKind = MaskKind.Text
                    MyBase.Mask = m
                End If
                If keep <> "" Then Text = keep
                If oldMask <> mInputMask Then RaiseEvent MaskChanged(Me, New MaskChangedEventArgs(oldMask))
            End Set
        End Property

        Private ReadOnly Property IsNumeric() As Boolean
            Get
                Select Case mEditAs
                    Case EditAsType.Integer, EditAsType.Int32, EditAsType.PositiveInteger, EditAsType.Double, EditAsType.Numeric, _
                         EditAsType.NumericPositive, EditAsType.Number, EditAsType.Decimal, EditAsType.Currency, EditAsType.Percent
                        Return True
                    Case EditAsType.AutoDetect, EditAsType.UseSpecifiedMask
                        Return mKind = MaskKind.Numeric
                End Select
                Return False
            End Get
        End Property

        Private ReadOnly Property IsDate() As Boolean
            Get
                Select Case mEditAs
                    Case EditAsType.Date, EditAsType.DateTime, EditAsType.Time
                        Return True
                    Case EditAsType.AutoDetect
                        Return mKind = MaskKind.Date OrElse mKind = MaskKind.Time
                End Select
                Return False
            End Get
        End Property

        ''' <summary>The number typed, as text: digits, the decimal point and a leading minus.</summary>
        Private Function NumberText() As String
            Dim t As String = If(String.IsNullOrEmpty(Mask), MyBase.Text, GetText(MaskMode.IncludeLiterals))
            Dim sb As New System.Text.StringBuilder()
            For Each c As Char In t
                If Char.IsDigit(c) OrElse c = "."c OrElse (c = "-"c AndAlso sb.Length = 0) Then sb.Append(c)
            Next
            Dim s As String = sb.ToString().TrimEnd("."c)
            Return If(s = "-", "", s)
        End Function

        ''' <summary>A numeric text without the mask's prefix, suffix and thousands separators.</summary>
        Private Function StripAffixes(ByVal t As String) As String
            If mPrefix <> "" Then t = t.Replace(mPrefix, "")
            If mSuffix <> "" Then t = t.Replace(mSuffix, "")
            Return t.Replace(",", "").Trim()
        End Function

        Private Function FormatNumber(ByVal d As Decimal) As String
            Dim fmt As String = If(mThousands, "#,##0", "0")
            If mDecimals > 0 Then fmt &= "." & New String("0"c, mDecimals)
            Return mPrefix & d.ToString(fmt, CultureInfo.InvariantCulture) & mSuffix
        End Function
#End Region

#Region "Values"
        ''' <summary>The text shown: "" while nothing is entered, else the text with its literals. A date or time
        ''' set as text in another form ("8:00 AM") is shown in the mask's form ("08:00 AM").</summary>
        Public Overrides Property Text() As String
            Get
                If Not String.IsNullOrEmpty(Mask) AndAlso Not HasInput() Then Return ""
                ' A number edited in a digit mask ("$9999999999.99") leaves out the positions not typed in, as the
                ' masked editor does ("$123456."), where the masked box shows them as blanks.
                If IsNumeric AndAlso mKind = MaskKind.Text Then Return MyBase.Text.Replace(" ", "")
                If mDataModeSet AndAlso mKind = MaskKind.Text Then Return GetText(mDataMode)
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If (mKind = MaskKind.Date OrElse mKind = MaskKind.Time) AndAlso Microsoft.VisualBasic.IsDate(value) Then value = CDate(value).ToString(mDateFormat, CultureInfo.InvariantCulture)
                MyBase.Text = value
            End Set
        End Property

        Private Function HasInput() As Boolean
            If String.IsNullOrEmpty(Mask) Then Return MyBase.Text <> ""
            Return MaskedTextProvider IsNot Nothing AndAlso MaskedTextProvider.AssignedEditPositionCount > 0
        End Function

        ''' <summary>The text in the given mode: Raw leaves out literals and prompts.</summary>
        Public Function GetText(ByVal mode As MaskMode) As String
            If String.IsNullOrEmpty(Mask) Then
                If mode = MaskMode.Raw AndAlso mKind = MaskKind.Numeric Then
                    Return StripAffixes(MyBase.Text)
                End If
                Return MyBase.Text
            End If
            If Not HasInput() AndAlso (mode = MaskMode.Raw OrElse mode = MaskMode.IncludeLiterals) Then Return ""
            Dim saved As MaskFormat = TextMaskFormat
            Try
                Select Case mode
                    Case MaskMode.Raw
                        TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
                    Case MaskMode.IncludeLiterals
                        TextMaskFormat = MaskFormat.IncludeLiterals
                    Case MaskMode.IncludePromptChars
                        TextMaskFormat = MaskFormat.IncludePrompt
                    Case Else
                        TextMaskFormat = MaskFormat.IncludePromptAndLiterals
                End Select
                Dim t As String = MyBase.Text
                If mode = MaskMode.IncludeLiteralsWithPadding Then t = t.Replace(PromptChar, PadChar)
                Return t
            Finally
                TextMaskFormat = saved
            End Try
        End Function

        Public Function GetText() As String
            Return GetText(DisplayMode)
        End Function

        ''' <summary>
        ''' A number (Integer, Double or Decimal by EditAs), a date, or the text in DataMode.
        ''' Empty numbers and dates give DBNull.
        ''' </summary>
        Public Property Value() As Object
            Get
                If IsNumeric Then
                    Dim t As String = NumberText()
                    Dim d As Decimal
                    If t = "" OrElse Not Decimal.TryParse(t, NumberStyles.Number, CultureInfo.InvariantCulture, d) Then Return DBNull.Value
                    Select Case mEditAs
                        Case EditAsType.Integer, EditAsType.Int32, EditAsType.PositiveInteger
                            ' A mask set after EditAs is the one used (the control then edits as the specified mask):
                            ' its decimals are kept (040 frmMAROverride's "$nnn.nn" price).
                            If mDecimals > 0 Then Return CDbl(d)
                            Return CInt(Math.Max(Math.Min(Decimal.Truncate(d), Integer.MaxValue), Integer.MinValue))
                        Case EditAsType.Decimal, EditAsType.Currency, EditAsType.Percent
                            Return d
                        Case EditAsType.AutoDetect, EditAsType.UseSpecifiedMask
                            If mDecimals > 0 Then Return CDbl(d)
                            If d >= Integer.MinValue AndAlso d <= Integer.MaxValue Then Return CInt(d)
                            Return CLng(d)
                        Case Else
                            Return CDbl(d)
                    End Select
                End If
                If IsDate Then
                    Dim dt As DateTime
                    Dim t As String = Text.Trim()
                    If t = "" Then Return DBNull.Value
                    ' A time edited as a time gives it as shown, "09:30 AM" (018's class time is sent so; 064 parses it).
                    If mEditAs = EditAsType.Time Then Return GetText(MaskMode.IncludeLiterals)
                    If mDateFormat <> "" AndAlso DateTime.TryParseExact(t, mDateFormat, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, dt) Then Return dt
                    If DateTime.TryParse(t, dt) Then Return dt
                    Return DBNull.Value
                End If
                ' A time mask edited as text (EditAs String or UseSpecifiedMask) gives the time as shown, "09:30 AM".
                Return If(mKind = MaskKind.Time, GetText(MaskMode.IncludeLiterals), GetText(DataMode))
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse TypeOf v Is DBNull Then
                    Text = ""
                    Return
                End If
                If mKind = MaskKind.Numeric Then
                    Dim d As Decimal
                    If TypeOf v Is String AndAlso Not Decimal.TryParse(StripAffixes(CStr(v)), NumberStyles.Number, CultureInfo.InvariantCulture, d) Then
                        Text = ""
                        Return
                    End If
                    If Not TypeOf v Is String Then d = CDec(v)
                    Text = FormatNumber(d)
                ElseIf (mKind = MaskKind.Date OrElse mKind = MaskKind.Time) AndAlso (TypeOf v Is DateTime OrElse (TypeOf v Is String AndAlso Microsoft.VisualBasic.IsDate(v))) Then
                    Text = CDate(v).ToString(mDateFormat, CultureInfo.InvariantCulture)
                Else
                    Text = v.ToString()
                End If
            End Set
        End Property

        Public ReadOnly Property IsValid() As Boolean
            Get
                If IsNumeric OrElse IsDate Then Return Not HasInput() OrElse Not TypeOf Value Is DBNull
                Return String.IsNullOrEmpty(Mask) OrElse MaskCompleted OrElse Not HasInput()
            End Get
        End Property

        Public Sub SelectAll()
            [Select](0, MyBase.Text.Length)
        End Sub
#End Region

#Region "Input"
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If mCasing = CharacterCasing.Upper OrElse mEditAs = EditAsType.Uppercase Then e.KeyChar = Char.ToUpper(e.KeyChar)
            If mCasing = CharacterCasing.Lower Then e.KeyChar = Char.ToLower(e.KeyChar)
            ' A key typed with the caret past the input (a click in the empty part of the box) goes after the input.
            If Not String.IsNullOrEmpty(Mask) AndAlso SelectionLength = 0 AndAlso Not Char.IsControl(e.KeyChar) Then SelectionStart = Math.Min(SelectionStart, MaskedTextProvider.LastAssignedPosition + 1)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Not String.IsNullOrEmpty(Mask) OrElse mKind <> MaskKind.Numeric OrElse Char.IsControl(e.KeyChar) Then Return
            ' Free numeric entry: digits, one decimal point where the mask has decimals, a leading minus.
            Dim c As Char = e.KeyChar
            Dim t As String = MyBase.Text.Remove(SelectionStart, SelectionLength)
            If Char.IsDigit(c) Then
                Dim intPart As String = t.Split("."c)(0)
                If mIntDigits > 0 AndAlso SelectionStart <= intPart.Length AndAlso intPart.Count(Function(ch) Char.IsDigit(ch)) >= mIntDigits Then e.Handled = True
            ElseIf c = "."c Then
                If mDecimals = 0 OrElse t.Contains(".") Then e.Handled = True
            ElseIf c = "-"c Then
                If Not mNegative OrElse SelectionStart > 0 OrElse t.Contains("-") Then e.Handled = True
            ElseIf c = ","c OrElse mPrefix.Contains(c) OrElse mSuffix.Contains(c) Then
                ' Literals of the mask may be typed.
            Else
                e.Handled = True
            End If
        End Sub

        ' A click gives the box the focus, as it does in Windows; Mono's masked box takes none on the first click after
        ' a message box shown by a button of the form (frmEditCorporateOwner's Percent Owned took no key after OK's error).
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If Not Focused AndAlso CanFocus Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            RaiseEvent MouseEnterElement(Me, New UIElementEventArgs(New UIElement(Me, Me, Nothing)))
        End Sub

        Private mValueText As String = ""

        ''' <summary>TextChanged and ValueChanged follow the text shown: a new mask, prompt or literals ("$.") over no
        ''' input leave it as it was.</summary>
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Text = mValueText Then Return
            mValueText = Text
            MyBase.OnTextChanged(e)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            If mKind = MaskKind.Numeric AndAlso String.IsNullOrEmpty(Mask) Then
                Dim t As String = NumberText()
                Dim d As Decimal
                If t = "" OrElse Not Decimal.TryParse(t, NumberStyles.Number, CultureInfo.InvariantCulture, d) Then
                    If MyBase.Text <> "" Then MyBase.Text = ""
                Else
                    If MinValue IsNot Nothing AndAlso Not TypeOf MinValue Is DBNull AndAlso d < CDec(MinValue) Then d = CDec(MinValue)
                    If MaxValue IsNot Nothing AndAlso Not TypeOf MaxValue Is DBNull AndAlso d > CDec(MaxValue) Then d = CDec(MaxValue)
                    Dim f As String = FormatNumber(d)
                    If MyBase.Text <> f Then MyBase.Text = f
                End If
            End If
            MyBase.OnValidating(e)
        End Sub
#End Region

    End Class

End Namespace
