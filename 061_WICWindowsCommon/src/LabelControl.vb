' Label that keeps most of its appearance at fixed defaults. Its shadowed setters ignore the value
' given and apply the default again. Its change handlers undo ForeColor and TextAlign changes made
' through the base Label, and its ShouldSerialize functions stop the designer from saving those
' properties. Text is right-aligned, placed in the middle for short labels and at the top for
' taller ones, and the alignment is recomputed whenever the size changes.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.Design

Public Class LabelControl
    Inherits Label

    Public Sub New()
        MyBase.New()
        ResetAutoSize()
        ResetEnabled()
        ResetFlatStyle()
        ResetForeColor()
        ResetSize()
        ResetResizeRedraw()
        ResetRightToLeft()
        ' ResetTextAlign runs after ResetSize because the alignment it picks depends on the height
        ' that ResetSize sets.
        ResetTextAlign()
    End Sub
    ''' <summary>
    ''' Overridable so a subclass can change the color that ResetForeColor and OnForeColorChanged
    ''' enforce.
    ''' </summary>
    Protected Overridable ReadOnly Property DefaultForeColor() As Color
        Get
            Return SystemColors.WindowText
        End Get
    End Property
    Protected Overridable ReadOnly Property DefaultTextAlign() As ContentAlignment
        Get
            ' Heights up to DefaultHeight + 4 count as short. With the default of 19, a height of
            ' 23 gives MiddleRight and 24 gives TopRight.
            If MyBase.Height <= DefaultHeight + 4 Then
                Return ContentAlignment.MiddleRight
            Else
                Return ContentAlignment.TopRight
            End If
        End Get
    End Property
    ''' <summary>
    ''' DefaultSize, ResetHeight and the alignment threshold all use this value.
    ''' </summary>
    Protected Overridable ReadOnly Property DefaultHeight() As Integer
        Get
            Return 19
        End Get
    End Property
    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            ' Keeps the base Label's default width and replaces only the height.
            Dim newSize As Size = MyBase.DefaultSize
            newSize.Height = Me.DefaultHeight
            Return newSize
        End Get
    End Property
    ''' <summary>
    ''' Shadows only takes effect for calls made through a LabelControl reference; setting through a
    ''' Label or Control reference reaches the base setter. Any assignment here leaves AutoSize
    ''' False.
    ''' </summary>
    <Description( _
       "Gets or sets a value indicating whether the control is automatically resized to display its entire contents.")> _
    Public Overridable Shadows Property AutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal Value As Boolean)
            MyBase.AutoSize = False
        End Set
    End Property
    <Description( _
       "Gets or sets a value indicating whether the control can respond to user interaction.")> _
    Public Overridable Shadows Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' Any assignment, True or False, ends with Enabled set to True.
            ResetEnabled()
        End Set
    End Property
    <Description( _
       "Gets or sets the flat style appearance of the control.")> _
    Public Overridable Shadows Property FlatStyle() As FlatStyle
        Get
            Return MyBase.FlatStyle
        End Get
        Set(ByVal Value As FlatStyle)
            ResetFlatStyle()
        End Set
    End Property
    <Description( _
       "Gets or sets the foreground color of the control.")> _
    Public Overridable Shadows Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            ResetForeColor()
        End Set
    End Property
    <Description( _
       "Gets or sets the height of the control.")> _
    Public Overridable Shadows Property Height() As Integer
        Get
            Return MyBase.Height
        End Get
        Set(ByVal Value As Integer)
            ' Height is the one setter that applies its value, and the alignment is then
            ' recomputed for the new height.
            MyBase.Height = Value
            ResetTextAlign()
        End Set
    End Property
    <Description( _
       "Gets or sets a value indicating whether the control redraws itself when resized.")> _
    Public Overridable Shadows Property ResizeRedraw() As Boolean
        Get
            Return MyBase.ResizeRedraw
        End Get
        Set(ByVal Value As Boolean)
            ResetResizeRedraw()
        End Set
    End Property
    <Description( _
       "Gets or sets a value indicating whether control's elements are aligned to support locales using right-to-left fonts.")> _
    Public Overridable Shadows Property RightToLeft() As RightToLeft
        Get
            Return MyBase.RightToLeft
        End Get
        Set(ByVal Value As RightToLeft)
            ResetRightToLeft()
        End Set
    End Property
    Public Overrides Property TextAlign() As ContentAlignment
        Get
            Return MyBase.TextAlign()
        End Get
        Set(ByVal value As ContentAlignment)
            ' The assigned alignment is discarded; TextAlign always comes from DefaultTextAlign.
            ResetTextAlign()
        End Set
    End Property
    Protected Overrides Sub OnForeColorChanged(ByVal e As EventArgs)
        ' Catches ForeColor changes that bypass the shadowed setter. ResetForeColor raises this
        ' event again, and on that pass the colors match, so it stops.
        If MyBase.ForeColor <> Me.DefaultForeColor Then
            ResetForeColor()
        End If
        MyBase.OnForeColorChanged(e)
    End Sub
    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        ' Runs for size changes from any source, including Size and Bounds, so the alignment keeps
        ' following the height.
        If MyBase.TextAlign <> Me.DefaultTextAlign Then
            ResetTextAlign()
        End If
        MyBase.OnSizeChanged(e)
    End Sub
    Public Shadows Sub ResetAutoSize()
        MyBase.AutoSize = False
    End Sub
    Public Shadows Sub ResetEnabled()
        MyBase.Enabled = True
    End Sub
    Public Shadows Sub ResetFlatStyle()
        MyBase.FlatStyle = System.Windows.Forms.FlatStyle.Standard
    End Sub
    Public Overrides Sub ResetForeColor()
        MyBase.ForeColor = Me.DefaultForeColor
    End Sub
    Public Shadows Sub ResetHeight()
        ' Me.Height goes through the shadowed setter, which already recomputes the alignment.
        Me.Height = Me.DefaultHeight
        ResetTextAlign()
    End Sub
    Public Shadows Sub ResetResizeRedraw()
        MyBase.ResizeRedraw = True
    End Sub
    Public Overrides Sub ResetRightToLeft()
        MyBase.RightToLeft = RightToLeft.No
    End Sub
    Public Shadows Sub ResetSize()
        Me.Size = Me.DefaultSize
    End Sub
    Public Shadows Sub ResetTextAlign()
        MyBase.TextAlign = Me.DefaultTextAlign
    End Sub
    Public Function ShouldSerializeAutoSize() As Boolean
        Return False
    End Function
    Public Function ShouldSerializeEnabled() As Boolean
        Return False
    End Function
    Public Function ShouldSerializeFlatStyle() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' ForeColor is saved only when it differs from DefaultForeColor, and Size only when either
    ''' dimension differs from DefaultSize. The other ShouldSerialize functions always return False,
    ''' so the designer never writes those properties.
    ''' </summary>
    Public Shadows Function ShouldSerializeForeColor() As Boolean
        Return (MyBase.ForeColor <> Me.DefaultForeColor)
    End Function
    Public Function ShouldSerializeResizeRedraw() As Boolean
        Return False
    End Function
    Public Function ShouldSerializeRightToLeft() As Boolean
        Return False
    End Function
    Public Shadows Function ShouldSerializeSize() As Boolean
        Dim sizeDefault As Size = Me.DefaultSize
        Return ((Me.Size.Width <> sizeDefault.Width) OrElse (Me.Size.Height <> sizeDefault.Height))
    End Function
    ''' <summary>
    ''' TextAlign is never saved because it is worked out from the height each time.
    ''' </summary>
    Public Function ShouldSerializeTextAlign() As Boolean
        Return False
    End Function
End Class
