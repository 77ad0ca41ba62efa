' ListBox that keeps AutoSize off, ResizeRedraw on and right-to-left off, and takes control of its
' own foreground color. It ignores values assigned through its shadowed properties and never lets
' the designer save them. Its colors follow the enabled state, and HasNoValue reports whether
' nothing is selected.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.Windows.Forms
Imports System.Drawing

Public Class ListBoxControl
    Inherits ListBox

    Public Sub New()
        MyBase.New()
        ResetAutoSize()
        ResetForeColor()
        ResetResizeRedraw()
        ResetRightToLeft()
    End Sub
    <Description( _
       "Gets or sets a value indicating whether the control is automatically resized to display its entire contents.")> _
    Public Overridable Shadows Property AutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal Value As Boolean)
            ResetAutoSize()
        End Set
    End Property
    <Description( _
       "Gets or sets the foreground color of the control.")> _
    Public Overridable Shadows Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            ' Assignments through this property are replaced by WindowText. Only OnEnabledChanged
            ' changes the color, by writing MyBase.ForeColor directly.
            ResetForeColor()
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
    Public Shadows Sub ResetAutoSize()
        MyBase.AutoSize = False
    End Sub
    Public Overrides Sub ResetForeColor()
        MyBase.ForeColor = SystemColors.WindowText
    End Sub
    Public Shadows Sub ResetResizeRedraw()
        MyBase.ResizeRedraw = True
    End Sub
    Public Overrides Sub ResetRightToLeft()
        MyBase.RightToLeft = RightToLeft.No
    End Sub
    Public Shadows Function ShouldSerializeAutoSize() As Boolean
        Return False
    End Function
    Public Shadows Function ShouldSerializeForeColor() As Boolean
        Return False
    End Function
    Public Shadows Function ShouldSerializeResizeRedraw() As Boolean
        Return False
    End Function
    Public Shadows Function ShouldSerializeRightToLeft() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' True when no item is selected; in a multi-select list, any selected item makes it False.
    ''' </summary>
    Public Overridable Function HasNoValue() As Boolean
        If Me.SelectedIndices.Count > 0 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' The base handler runs first. The colors are then set through MyBase so the shadowed
    ''' ForeColor setter cannot discard GrayText. Enabling gives WindowText on Window, and disabling
    ''' gives GrayText on Control.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        MyBase.OnEnabledChanged(e)
        If Me.Enabled Then
            MyBase.ForeColor = SystemColors.WindowText
            MyBase.BackColor = SystemColors.Window
        Else
            MyBase.ForeColor = SystemColors.GrayText
            MyBase.BackColor = SystemColors.Control
        End If
    End Sub
End Class
