' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinEditors: UltraCheckEditor is a CheckBox, UltraNumericEditor and
' UltraCurrencyEditor a NumericUpDown (which may be left empty when Nullable), UltraColorPicker
' a button that opens the colour dialog.

Imports Infragistics.Win.UltraWinMaskedEdit

Namespace Infragistics.Win.UltraWinEditors

    Public Enum NumericType
        [Integer] = 0
        [Double] = 1
        [Decimal] = 2
        Currency = 3
    End Enum

    Public Class ValidationErrorEventArgs
        Inherits EventArgs

        Public Sub New(ByVal invalidText As String)
            Me.InvalidText = invalidText
            Me.RetainFocus = True
        End Sub

        Public Property RetainFocus() As Boolean
        Public Property InvalidText() As String
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize

        Private ReadOnly mAppearance As AppearanceHolder

        Public Sub New()
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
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
            TextAlign = a.ToContentAlignment(TextAlign)
        End Sub

        Public Property BackColorInternal() As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Public Property Style() As Integer
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property GlyphStyle() As Integer
        Public Property HotTrackAppearance() As Appearance = New Appearance()
    End Class

    ''' <summary>
    ''' A number box. Its Value is an Integer, Double or Decimal by NumericType, or DBNull when a
    ''' Nullable editor is left empty.
    ''' </summary>
    Public Class UltraNumericEditor
        Inherits NumericUpDown

        Private ReadOnly mAppearance As AppearanceHolder
        Private mIsNull As Boolean
        Private mNullable As Boolean
        Private mNumericType As NumericType = NumericType.Integer
        Private mMaskInput As String = ""
        Private mFormatString As String = ""
        Private mValidating As Boolean

        Public Event ValidationError As EventHandler(Of ValidationErrorEventArgs)

        Public Sub New()
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
            Minimum = -1000000000000D
            Maximum = 1000000000000D
            TextAlign = HorizontalAlignment.Right
            ' The text part is docked before the spin buttons, which it would otherwise lie under (Mono laid it out over
            ' the whole box: right-aligned, "75.50" showed as "75" and a narrow box's "10" not at all).
            Controls.SetChildIndex(Controls.OfType(Of TextBox)().First(), 0)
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

        Public Property Nullable() As Boolean
            Get
                Return mNullable
            End Get
            Set(ByVal value As Boolean)
                mNullable = value
            End Set
        End Property

        Public Property NumericType() As NumericType
            Get
                Return mNumericType
            End Get
            Set(ByVal value As NumericType)
                mNumericType = value
                If value = NumericType.Integer Then
                    DecimalPlaces = 0
                ElseIf DecimalPlaces = 0 Then
                    DecimalPlaces = 2
                End If
            End Set
        End Property

        ''' <summary>The input mask ("$nn,nnn.nn"): sets the decimals and the thousands separator.</summary>
        Public Overridable Property MaskInput() As String
            Get
                Return mMaskInput
            End Get
            Set(ByVal value As String)
                mMaskInput = If(value, "")
                Dim dot As Integer = mMaskInput.IndexOf("."c)
                If dot >= 0 Then
                    DecimalPlaces = mMaskInput.Substring(dot + 1).Count(Function(c) c = "n"c OrElse c = "N"c OrElse c = "9"c OrElse c = "#"c)
                ElseIf mMaskInput <> "" Then
                    DecimalPlaces = 0
                End If
                ThousandsSeparator = mMaskInput.Contains(",")
            End Set
        End Property

        Public Property FormatString() As String
            Get
                Return mFormatString
            End Get
            Set(ByVal value As String)
                mFormatString = If(value, "")
            End Set
        End Property

        Public Property MinValue() As Object
            Get
                Return ToType(Minimum)
            End Get
            Set(ByVal value As Object)
                If value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then Minimum = CDec(value)
            End Set
        End Property

        Public Property MaxValue() As Object
            Get
                Return ToType(Maximum)
            End Get
            Set(ByVal value As Object)
                If value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then Maximum = CDec(value)
            End Set
        End Property

        Public Property PromptChar() As Char = "_"c
        Public Property PadChar() As Char = " "c
        Public Property NullText() As String = ""
        Public Property MaskClipMode() As MaskMode
        Public Property MaskDisplayMode() As MaskMode
        Public Property MaskDataMode() As MaskMode
        Public Property TabNavigation() As MaskedEditTabNavigation
        Public Property SpinButtonDisplayStyle() As SpinButtonDisplayStyle
        Public Property SpinWrap() As Boolean
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property DisplayStyle() As EmbeddableElementDisplayStyle
        Public Property SelectAllBehavior() As MaskSelectAllBehavior

        Private Function ToType(ByVal d As Decimal) As Object
            Select Case mNumericType
                Case NumericType.Integer
                    Return CInt(Math.Max(Math.Min(d, Integer.MaxValue), Integer.MinValue))
                Case NumericType.Double
                    Return CDbl(d)
                Case Else
                    Return d
            End Select
        End Function

        ''' <summary>The number shown, by NumericType; DBNull when left empty.</summary>
        Public Shadows Property Value() As Object
            Get
                ' Text typed and not yet taken (the box still has the focus) is taken first, as NumericUpDown does.
                If UserEdit Then ValidateEditText()
                If mIsNull Then Return DBNull.Value
                Return ToType(MyBase.Value)
            End Get
            Set(ByVal v As Object)
                Dim wasNull As Boolean = mIsNull
                If v Is Nothing OrElse TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso CStr(v).Trim() = "") Then
                    If mNullable Then
                        mIsNull = True
                        UpdateEditText()
                        If Not wasNull Then OnValueChanged(EventArgs.Empty)
                        Return
                    End If
                    v = 0D
                End If
                mIsNull = False
                Dim d As Decimal = Math.Min(Math.Max(CDec(v), Minimum), Maximum)
                If d = MyBase.Value Then
                    UpdateEditText()
                    If wasNull Then OnValueChanged(EventArgs.Empty)
                Else
                    MyBase.Value = d
                End If
            End Set
        End Property

        Public ReadOnly Property IsNull() As Boolean
            Get
                Return mIsNull
            End Get
        End Property

        ''' <summary>Text the code sets is taken as the number shown, as typed text is (a cleared box reads 0 again).</summary>
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                If Not mValidating Then ValidateEditText()
            End Set
        End Property

        Public Sub SelectAll()
            [Select](0, Text.Length)
        End Sub

        ''' <summary>Takes the typed text: empty makes a Nullable editor null, a number becomes the Value.</summary>
        Protected Overrides Sub ValidateEditText()
            If mValidating Then Return
            mValidating = True
            Try
                Dim t As String = Text.Replace("$", "").Replace(",", "").Trim()
                Dim wasNull As Boolean = mIsNull
                Dim d As Decimal
                If t = "" Then
                    If mNullable AndAlso Not wasNull Then
                        mIsNull = True
                        OnValueChanged(EventArgs.Empty)
                    End If
                ElseIf Decimal.TryParse(t, d) Then
                    mIsNull = False
                    d = Math.Min(Math.Max(d, Minimum), Maximum)
                    If d <> MyBase.Value Then
                        MyBase.Value = d
                    ElseIf wasNull Then
                        OnValueChanged(EventArgs.Empty)
                    End If
                Else
                    RaiseEvent ValidationError(Me, New ValidationErrorEventArgs(Text))
                End If
                UserEdit = False
                UpdateEditText()
            Finally
                mValidating = False
            End Try
        End Sub

        ''' <summary>Typed text is taken on leaving, as Windows does (Mono's NumericUpDown only redraws the old value).</summary>
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            If UserEdit Then ValidateEditText()
            MyBase.OnLostFocus(e)
        End Sub

        ''' <summary>Typed text is taken before the form's Validating handlers see the box (under Mono Validating comes
        ''' before LostFocus: a base Value set there while the box was still empty cleared the units typed).</summary>
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            If UserEdit Then ValidateEditText()
            MyBase.OnValidating(e)
        End Sub

        Protected Overrides Sub UpdateEditText()
            If mIsNull Then
                If Text <> "" Then Text = ""
            Else
                MyBase.UpdateEditText()
            End If
        End Sub
    End Class

    ''' <summary>A money box: a numeric editor with two decimals whose Value is a Decimal.</summary>
    Public Class UltraCurrencyEditor
        Inherits UltraNumericEditor

        Public Sub New()
            NumericType = NumericType.Currency
            DecimalPlaces = 2
            ThousandsSeparator = True
        End Sub
    End Class

    ''' <summary>Shows a colour; a click opens the colour dialog to choose another.</summary>
    Public Class UltraColorPicker
        Inherits Button
        Implements ISupportInitialize

        Private mColor As Color = Color.Empty

        Public Event ColorChanged As EventHandler

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Color() As Color
            Get
                Return mColor
            End Get
            Set(ByVal value As Color)
                If value = mColor Then Return
                mColor = value
                Text = If(value.IsEmpty, "", If(value.IsNamedColor, value.Name, String.Format("{0}, {1}, {2}", value.R, value.G, value.B)))
                BackColor = If(value.IsEmpty, SystemColors.Control, value)
                ForeColor = If(value.GetBrightness() < 0.5, Color.White, Color.Black)
                RaiseEvent ColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property DefaultColor() As Color
        Public Property HideSelection() As Boolean

        Public Property Value() As Object
            Get
                Return mColor
            End Get
            Set(ByVal v As Object)
                If TypeOf v Is Color Then Color = DirectCast(v, Color)
            End Set
        End Property

        ''' <summary>
        ''' A click here opens the standard colour dialog at once, offering DefaultColor when no
        ''' colour is set; the library's UltraColorPicker instead shows its own drop-down colour
        ''' palette from the editor.
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog()
                dlg.Color = If(mColor.IsEmpty, DefaultColor, mColor)
                If dlg.ShowDialog(Me) = DialogResult.OK Then Color = dlg.Color
            End Using
        End Sub
    End Class

End Namespace
