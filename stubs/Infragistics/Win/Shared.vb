' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win: appearances, their font data and the shared enums. An Appearance keeps its
' settings and tells its owner when one changes, so the owner maps the ones Windows Forms has
' (colours, font, text alignment) onto the control underneath; the rest are kept and do nothing.

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum HAlign
        [Default] = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum VAlign
        [Default] = 0
        Top = 1
        Middle = 2
        Bottom = 3
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
        None = 1
        Solid = 2
        Inset = 3
        Raised = 4
        InsetSoft = 5
        RaisedSoft = 6
        Dotted = 7
        Dashed = 8
        Etched = 9
        Rounded1 = 10
        Rounded4 = 11
        TwoColor = 12
    End Enum

    Public Enum SpinButtonDisplayStyle
        None = 0
        OnLeft = 1
        OnRight = 2
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default] = 0
        Standard = 1
        Office2000 = 2
        OfficeXP = 3
        Office2003 = 4
        WindowsXPCommandButton = 5
        VisualStudio2005 = 6
        Office2007 = 7
    End Enum

    Public Enum GradientStyle
        [Default] = 0
        None = 1
        Vertical = 2
        Horizontal = 3
        BackwardDiagonal = 4
        ForwardDiagonal = 5
        Elliptical = 6
        Rectangular = 7
        Circular = 8
        VerticalBump = 9
        HorizontalBump = 10
        GlassTop20 = 11
        GlassTop37 = 12
        GlassTop50 = 13
    End Enum

    Public Enum GradientAlignment
        [Default] = 0
        Element = 1
        Client = 2
        Form = 3
        Container = 4
    End Enum

    Public Enum AlphaBlendMode
        [Default] = 0
        Disabled = 1
        Optimized = 2
        Standard = 3
    End Enum

    Public Enum Alpha
        [Default] = 0
        Opaque = 1
        Transparent = 2
        UseAlphaLevel = 3
    End Enum

    Public Enum TextTrimming
        [Default] = 0
        None = 1
        Character = 2
        Word = 3
        EllipsisCharacter = 4
        EllipsisWord = 5
        EllipsisPath = 6
    End Enum

    Public Enum HeaderStyle
        [Default] = 0
        Standard = 1
        WindowsXPCommand = 2
        XPThemed = 3
        WindowsVista = 4
    End Enum

    Public Enum AutoCompleteMode
        [Default] = 0
        None = 1
        Append = 2
        Suggest = 3
        SuggestAppend = 4
    End Enum

    ''' <summary>Font settings of an Appearance; Nothing/Default leaves the control's own font.</summary>
    Public Class FontData
        Private mBold As DefaultableBoolean
        Private mItalic As DefaultableBoolean
        Private mUnderline As DefaultableBoolean
        Private mSize As Single
        Private mName As String
        Friend Event Changed As EventHandler

        Public Property Bold() As DefaultableBoolean
            Get
                Return mBold
            End Get
            Set(ByVal value As DefaultableBoolean)
                mBold = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BoldAsString() As String
            Get
                Return mBold.ToString()
            End Get
            Set(ByVal value As String)
                Bold = CType([Enum].Parse(GetType(DefaultableBoolean), value, True), DefaultableBoolean)
            End Set
        End Property

        Public Property Italic() As DefaultableBoolean
            Get
                Return mItalic
            End Get
            Set(ByVal value As DefaultableBoolean)
                mItalic = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Underline() As DefaultableBoolean
            Get
                Return mUnderline
            End Get
            Set(ByVal value As DefaultableBoolean)
                mUnderline = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SizeInPoints() As Single
            Get
                Return mSize
            End Get
            Set(ByVal value As Single)
                mSize = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The font these settings make from the given one (the same font when nothing is set).</summary>
        Public Function ToFont(ByVal baseFont As Font) As Font
            If baseFont Is Nothing Then baseFont = Control.DefaultFont
            If mBold = DefaultableBoolean.Default AndAlso mItalic = DefaultableBoolean.Default AndAlso _
               mUnderline = DefaultableBoolean.Default AndAlso mSize <= 0 AndAlso String.IsNullOrEmpty(mName) Then
                Return baseFont
            End If
            Dim style As FontStyle = baseFont.Style
            style = SetStyle(style, FontStyle.Bold, mBold)
            style = SetStyle(style, FontStyle.Italic, mItalic)
            style = SetStyle(style, FontStyle.Underline, mUnderline)
            Dim size As Single = If(mSize > 0, mSize, baseFont.SizeInPoints)
            Dim family As String = If(String.IsNullOrEmpty(mName), baseFont.FontFamily.Name, mName)
            Return New Font(family, size, style, GraphicsUnit.Point)
        End Function

        Private Shared Function SetStyle(ByVal style As FontStyle, ByVal flag As FontStyle, ByVal value As DefaultableBoolean) As FontStyle
            If value = DefaultableBoolean.True Then Return style Or flag
            If value = DefaultableBoolean.False Then Return style And Not flag
            Return style
        End Function
    End Class

    ''' <summary>A set of look settings; owners listen to Changed and map it onto their control.</summary>
    Public Class Appearance
        Private mBackColor As Color = Color.Empty
        Private mForeColor As Color = Color.Empty
        Private mTextHAlign As HAlign
        Private mTextVAlign As VAlign
        Private mImage As Object
        Private WithEvents mFontData As New FontData()

        Public Event Changed As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub

        Public Sub New(ByVal hashCode As Integer)
        End Sub

        Public Sub New(ByVal key As String, ByVal hashCode As Integer)
            Me.Key = key
        End Sub

        ''' <summary>
        ''' Key down to Cursor are plain stored values that raise no Changed, so setting one of
        ''' them, ImageHAlign and ImageVAlign included, after the appearance is given to a control
        ''' reaches that control only when the appearance is assigned again; in Infragistics a
        ''' change to an appearance property updates the controls that use it.
        ''' </summary>
        Public Property Key() As String
        Public Property Tag() As Object
        Public Property BackColor2() As Color
        Public Property BackColorDisabled() As Color
        Public Property BackColorDisabled2() As Color
        Public Property BackGradientStyle() As GradientStyle
        Public Property BackGradientAlignment() As GradientAlignment
        Public Property BackColorAlpha() As Alpha
        Public Property AlphaLevel() As Short
        Public Property BorderColor() As Color
        Public Property BorderColor3DBase() As Color
        Public Property ForeColorDisabled() As Color
        Public Property ImageHAlign() As HAlign
        Public Property ImageVAlign() As VAlign
        Public Property ImageBackground() As Image
        Public Property TextTrimming() As TextTrimming
        Public Property Cursor() As Cursor

        Public Property BackColor() As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                mBackColor = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return mForeColor
            End Get
            Set(ByVal value As Color)
                mForeColor = value
                OnChanged()
            End Set
        End Property

        Public Property TextHAlign() As HAlign
            Get
                Return mTextHAlign
            End Get
            Set(ByVal value As HAlign)
                mTextHAlign = value
                OnChanged()
            End Set
        End Property

        Public Property TextVAlign() As VAlign
            Get
                Return mTextVAlign
            End Get
            Set(ByVal value As VAlign)
                mTextVAlign = value
                OnChanged()
            End Set
        End Property

        Public Property TextHAlignAsString() As String
            Get
                Return mTextHAlign.ToString()
            End Get
            Set(ByVal value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property

        Public Property TextVAlignAsString() As String
            Get
                Return mTextVAlign.ToString()
            End Get
            Set(ByVal value As String)
                TextVAlign = CType([Enum].Parse(GetType(VAlign), value, True), VAlign)
            End Set
        End Property

        Public Property Image() As Object
            Get
                Return mImage
            End Get
            Set(ByVal value As Object)
                mImage = value
                OnChanged()
            End Set
        End Property

        Public ReadOnly Property FontData() As FontData
            Get
                Return mFontData
            End Get
        End Property

        Private Sub mFontData_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mFontData.Changed
            OnChanged()
        End Sub

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Puts the settings Windows Forms has onto a control: colours and font.</summary>
        Public Sub ApplyTo(ByVal target As Control)
            If target Is Nothing Then Return
            If Not mBackColor.IsEmpty Then target.BackColor = mBackColor
            If Not mForeColor.IsEmpty Then target.ForeColor = mForeColor
            Dim f As Font = mFontData.ToFont(target.Font)
            If f IsNot target.Font Then target.Font = f
        End Sub

        ''' <summary>Puts the colours, font and alignment onto a grid cell style.</summary>
        Public Sub ApplyTo(ByVal style As DataGridViewCellStyle, ByVal baseFont As Font)
            If style Is Nothing Then Return
            If Not mBackColor.IsEmpty Then style.BackColor = mBackColor
            If Not mForeColor.IsEmpty Then style.ForeColor = mForeColor
            Dim f As Font = mFontData.ToFont(baseFont)
            If f IsNot baseFont Then style.Font = f
            If mTextHAlign <> HAlign.Default Then style.Alignment = CType(ToContentAlignment(mTextHAlign, VAlign.Middle), DataGridViewContentAlignment)
        End Sub

        ''' <summary>The ContentAlignment of the text alignment, or the given default where unset.</summary>
        Public Function ToContentAlignment(ByVal fallback As ContentAlignment) As ContentAlignment
            Dim h As HAlign = mTextHAlign
            Dim v As VAlign = mTextVAlign
            If h = HAlign.Default Then
                h = If((fallback And (ContentAlignment.TopCenter Or ContentAlignment.MiddleCenter Or ContentAlignment.BottomCenter)) <> 0, HAlign.Center, _
                    If((fallback And (ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)) <> 0, HAlign.Right, HAlign.Left))
            End If
            If v = VAlign.Default Then
                v = If((fallback And (ContentAlignment.MiddleLeft Or ContentAlignment.MiddleCenter Or ContentAlignment.MiddleRight)) <> 0, VAlign.Middle, _
                    If((fallback And (ContentAlignment.BottomLeft Or ContentAlignment.BottomCenter Or ContentAlignment.BottomRight)) <> 0, VAlign.Bottom, VAlign.Top))
            End If
            Return ToContentAlignment(h, v)
        End Function

        Friend Shared Function ToContentAlignment(ByVal h As HAlign, ByVal v As VAlign) As ContentAlignment
            Dim col As Integer = If(h = HAlign.Center, 1, If(h = HAlign.Right, 2, 0))
            Dim row As Integer = If(v = VAlign.Middle, 1, If(v = VAlign.Bottom, 2, 0))
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function

        Friend Shared Function ToHorizontal(ByVal h As HAlign) As HorizontalAlignment
            If h = HAlign.Center Then Return HorizontalAlignment.Center
            If h = HAlign.Right Then Return HorizontalAlignment.Right
            Return HorizontalAlignment.Left
        End Function
    End Class

    ''' <summary>Appearances kept by key, as components keep them for their parts.</summary>
    Public Class AppearancesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Appearance)

        Public Overloads Function Add(ByVal key As String) As Appearance
            Dim a As New Appearance(key)
            MyBase.Add(a)
            Return a
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As Appearance
            Get
                For Each a As Appearance In Me
                    If String.Equals(a.Key, key, StringComparison.OrdinalIgnoreCase) Then Return a
                Next
                Return Nothing
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me(key) IsNot Nothing
        End Function
    End Class

    ''' <summary>
    ''' Keeps one Appearance for an owner: replacing it or changing it calls the owner's apply
    ''' routine, so the settings land on the Windows Forms control.
    ''' </summary>
    Friend Class AppearanceHolder
        Private WithEvents mAppearance As Appearance
        Private ReadOnly mApply As Action(Of Appearance)

        Public Sub New(ByVal apply As Action(Of Appearance))
            mApply = apply
        End Sub

        Public Property Value() As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(ByVal v As Appearance)
                mAppearance = v
                If v IsNot Nothing AndAlso mApply IsNot Nothing Then mApply(v)
            End Set
        End Property

        Public ReadOnly Property HasValue() As Boolean
            Get
                Return mAppearance IsNot Nothing
            End Get
        End Property

        Private Sub mAppearance_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles mAppearance.Changed
            If mApply IsNot Nothing Then mApply(mAppearance)
        End Sub
    End Class

    ''' <summary>An element of a control's drawn surface, as handed to mouse-element events.</summary>
    Public Class UIElement
        Private ReadOnly mContext As Object
        Private ReadOnly mParent As UIElement
        Private ReadOnly mControl As Control

        Public Sub New(ByVal control As Control, ByVal context As Object, ByVal parent As UIElement)
            mControl = control
            mContext = context
            mParent = parent
        End Sub

        Public ReadOnly Property Control() As Control
            Get
                Return mControl
            End Get
        End Property

        Public ReadOnly Property Parent() As UIElement
            Get
                Return mParent
            End Get
        End Property

        Public Overridable Function GetContext(ByVal type As Type) As Object
            Dim el As UIElement = Me
            While el IsNot Nothing
                If el.mContext IsNot Nothing AndAlso type.IsInstanceOfType(el.mContext) Then Return el.mContext
                el = el.mParent
            End While
            Return Nothing
        End Function

        Public Function GetContext() As Object
            Return mContext
        End Function

        Public Function GetAncestor(ByVal type As Type) As UIElement
            Dim el As UIElement = mParent
            While el IsNot Nothing
                If type.IsInstanceOfType(el) Then Return el
                el = el.mParent
            End While
            Return Nothing
        End Function
    End Class

    Public Class UIElementEventArgs
        Inherits EventArgs
        Private ReadOnly mElement As UIElement

        Public Sub New(ByVal element As UIElement)
            mElement = element
        End Sub

        Public ReadOnly Property Element() As UIElement
            Get
                Return mElement
            End Get
        End Property
    End Class

    Public Delegate Sub UIElementEventHandler(ByVal sender As Object, ByVal e As UIElementEventArgs)

End Namespace
