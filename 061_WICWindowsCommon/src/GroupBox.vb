Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.ComponentModel
Imports System.Security.Permissions

''' --------------------------------------------------------------------------------
''' <summary>
''' GroupBox.
''' The "std" mode is ensured, so there is no 
''' gradient effect at top, and thematic flat border is displayed.
''' BackColor property is solved to stay transparent.
''' </summary>
''' --------------------------------------------------------------------------------
Partial Public Class GroupBox

    ''' <summary>
    ''' Asks the parent to paint the area behind this control into the given DC, which is what
    ''' makes the box look transparent. The HRESULT it returns is ignored.
    ''' </summary>
    Private Declare Unicode Function DrawThemeParentBackground Lib "uxtheme.dll" _
        (ByVal hwnd As IntPtr, _
        ByVal hDC As IntPtr, _
        ByRef prc As Rectangle) _
    As Integer

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Creates the control.
    ''' </summary>
    ''' <remarks>To be compatible with VS designer</remarks>
    ''' --------------------------------------------------------------------------------
    Sub New(ByVal Container As IContainer)
        ' The designer creates the box with the form's component container. Adding it there
        ' lets the form's components.Dispose dispose it too. VB requires Me.New as the first
        ' statement.
        Me.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Sub New()
        InitializeComponent()
    End Sub

    ' Consts
    Const WM_PRINTCLIENT As Integer = 792
    ''' <summary>
    ''' These are Win32 message ids: 792 is &amp;H318, WM_PRINTCLIENT, and &amp;H14 is
    ''' WM_ERASEBKGND. They must match the Win32 values or WndProc never takes its own branch.
    ''' </summary>
    Const WM_ERASEBKGND As Integer = &H14

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Standard drawing is disturbing for this control, so set the transparency.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Public Overrides Property BackColor() As System.Drawing.Color
        <DebuggerStepThrough()> Get
            Return MyBase.BackColor
        End Get
        <DebuggerStepThrough()> Set(ByVal Value As System.Drawing.Color)
            ' When back color is set to transparent, 
            ' Container.Paint event is forwarded as WM_PRINTCLIENT to the control.
            ' So enable Transparent background.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)

            'NOTE to enable transparency:
            SetStyle(ControlStyles.UserPaint, True)

            ' The order matters here. The base setter throws ArgumentException for a
            ' transparent colour unless SupportsTransparentBackColor is already on. Both
            ' styles stay on after this setter returns.
            MyBase.BackColor = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Handles painting of groupbox, needs themed background.
    ''' </summary>
    ''' <param name="m"></param>
    ''' --------------------------------------------------------------------------------
    <DebuggerStepThrough()> Protected Overrides Sub WndProc(ByRef m As Message)
        ' Handles styles
        If (m.Msg = WM_PRINTCLIENT Or m.Msg = WM_ERASEBKGND) And _
           (Me.FlatStyle = System.Windows.Forms.FlatStyle.System) Then
            ' When back color is set to transparent, 
            ' Container.Paint event is forwarded as WM_PRINTCLIENT to the control.
            ' So enable Transparent background.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)

            'NOTE to enable transparency:
            SetStyle(ControlStyles.UserPaint, True)

            ' This branch is reached only when FlatStyle is System, as grpEventLog sets it.
            ' WParam carries the DC to paint into. The message is not passed to the base, so
            ' the default erase never runs.
            Dim g As Graphics = Graphics.FromHdcInternal(m.WParam)
            ' Draw the background the theme way
            Me.DrawBackGround(New PaintEventArgs(g, New Rectangle(0, 0, Me.Width, Me.Height)))
            g.Dispose()

            ' Both styles are switched off again after every such message, so they are on only
            ' while this branch draws. This also clears what the BackColor setter turned on.
            SetStyle(ControlStyles.SupportsTransparentBackColor, False)
            'NOTE to enable transparency:
            Me.SetStyle(ControlStyles.UserPaint, False)
        Else
            ' All other messages, and all messages when FlatStyle is not System, get standard
            ' handling.
            MyBase.WndProc(m)
        End If
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Handles painting of groupbox, needs themed background.
    ''' </summary>
    ''' <param name="pevent"></param>
    ''' --------------------------------------------------------------------------------
    <DebuggerStepThrough()> Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        ' The background is the parent's pixels, never BackColor. No brush is filled here.
        DrawBackGround(pevent)
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Handles painting of groupbox, needs themed background.
    ''' </summary>
    ''' <param name="pevent"></param>
    ''' --------------------------------------------------------------------------------
    <DebuggerStepThrough()> Protected Overrides Sub OnPaint(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        ' A box in the System style has its border and caption drawn by the system: where that
        ' paint comes here (Mono paints every control through OnPaint) the base draws them.
        ' Otherwise the base is not called, so this code paints only the parent background and
        ' no border or caption.
        If Me.FlatStyle = System.Windows.Forms.FlatStyle.System Then
            MyBase.OnPaint(pevent)
        Else
            DrawBackGround(pevent)
        End If
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Handles painting of the Themed back.
    ''' </summary>
    ''' <param name="pevent">The event arguments.</param>
    ''' <remarks>For the themed back color to be visible, 
    ''' also flatstyle must be set to System, not std.</remarks>
    ''' --------------------------------------------------------------------------------
    <DebuggerStepThrough()> Private Sub DrawBackGround(ByVal pevent As PaintEventArgs)
        ' Between GetHdc and ReleaseHdc the Graphics object cannot draw, so keep GDI+ calls
        ' out of this pair. The whole client rectangle is drawn, whatever clip rectangle
        ' pevent carries.
        With pevent.Graphics
            Dim hDC As IntPtr = .GetHdc
            ' The Rectangle is marshalled as a Win32 RECT of left, top, right, bottom, while
            ' its fields are X, Y, Width, Height. They agree only while the origin is 0,0: a
            ' 696 by 464 client area becomes RECT 0,0,696,464.
            DrawThemeParentBackground(Me.Handle, hDC, Me.ClientRectangle)
            .ReleaseHdc(hDC)
        End With
    End Sub
End Class

''' --------------------------------------------------------------------------------
''' <summary>
''' Custom GroupBox control that works great with VS.net
''' designer and the property page.
''' </summary>
''' --------------------------------------------------------------------------------
Public Class GroupBoxControl : Inherits System.Windows.Forms.GroupBox
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Creates a new control.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
        ' Each property is pinned to a fixed value. The setters below ignore the value passed
        ' and reapply it, so setting FlatStyle to System still leaves Standard.
        ResetAutoSize()
        ResetFlatStyle()
        ResetForeColor()
        ResetResizeRedraw()
        ResetRightToLeft()
        ResetTabStop()
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Resets the AutoSize property to the default value.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Public Sub ResetAutoSize()
        MyBase.AutoSize = False
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Resets the FlatStyle property to the default value.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Public Sub ResetFlatStyle()
        MyBase.FlatStyle = FlatStyle.Standard
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Resets the ForeColor property to the default value.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Overrides Public Sub ResetForeColor()
        MyBase.ForeColor = SystemColors.WindowText
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Resets the ResizeRedraw property to the default value.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Public Sub ResetResizeRedraw()
        MyBase.ResizeRedraw = True
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Resets the RightToLeft property to the default value.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Overrides Public Sub ResetRightToLeft()
        MyBase.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Resets the TabStop property to the default value.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Public Sub ResetTabStop()
        MyBase.TabStop = False
    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns true if the AutoSize property has changed and needs
    ''' to be serialized; otherwise, returns false.
    ''' </summary>
    ''' <returns>Always false.</returns>
    ''' --------------------------------------------------------------------------------
    Public Function ShouldSerializeAutoSize() As Boolean
        ' All six ShouldSerialize methods return False, so the designer never writes these
        ' properties into InitializeComponent. The values always come from the constructor.
        Return False
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns true if the FlatStyle property has changed and needs
    ''' to be serialized; otherwise, returns false.
    ''' </summary>
    ''' <returns>Always false.</returns>
    ''' --------------------------------------------------------------------------------
    Public Function ShouldSerializeFlatStyle() As Boolean
        Return False
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns true if the ForeColor property has changed and needs
    ''' to be serialized; otherwise, returns false.
    ''' </summary>
    ''' <returns>Always false.</returns>
    ''' --------------------------------------------------------------------------------
    Public Function ShouldSerializeForeColor() As Boolean
        Return False
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns true if the ResizeRedraw property has changed and needs
    ''' to be serialized; otherwise, returns false.
    ''' </summary>
    ''' <returns>Always false.</returns>
    ''' --------------------------------------------------------------------------------
    Public Function ShouldSerializeResizeRedraw() As Boolean
        Return False
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns true if the RightToLeft property has changed and needs
    ''' to be serialized; otherwise, returns false.
    ''' </summary>
    ''' <returns>Always false.</returns>
    ''' --------------------------------------------------------------------------------
    Public Function ShouldSerializeRightToLeft() As Boolean
        Return False
    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns true if the TabStop property has changed and needs
    ''' to be serialized; otherwise, returns false.
    ''' </summary>
    ''' <returns>Always false.</returns>
    ''' --------------------------------------------------------------------------------
    Public Function ShouldSerializeTabStop() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Overloads with the same signature shadows the base property rather than overriding it.
    ''' Code holding this control as a System.Windows.Forms.GroupBox reaches the base setter,
    ''' which does store the value.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control " & _
                "is automatically resized to display its entire contents.")> _
    Public Overridable Overloads Property AutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal Value As Boolean)
            ' Reset to default value
            ResetAutoSize()
        End Set
    End Property

    <Description("Gets or sets the flat style appearance of the control.")> _
    Public Overridable Overloads Property FlatStyle() As FlatStyle
        Get
            Return MyBase.FlatStyle
        End Get
        Set(ByVal Value As FlatStyle)
            ' Reset to default value
            ResetFlatStyle()
        End Set
    End Property

    <Description("Gets or sets the foreground color of the control.")> _
    Public Overridable Overloads Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            ' Reset to default value
            ResetForeColor()
        End Set
    End Property

    ''' <summary>
    ''' The base ResizeRedraw is Protected, and this redeclaration makes it Public to read. Any
    ''' write restores True.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control " & _
                    "redraws itself when resized.")> _
    Public Overridable Overloads Property ResizeRedraw() As Boolean
        Get
            Return MyBase.ResizeRedraw
        End Get
        Set(ByVal Value As Boolean)
            ' Reset to default value
            ResetResizeRedraw()
        End Set
    End Property

    <Description("Gets or sets a value indicating whether " & _
                    "control's elements are aligned to support " & _
                    "locales using right-to-left fonts.")> _
    Public Overridable Overloads Property RightToLeft() As RightToLeft
        Get
            Return MyBase.RightToLeft
        End Get
        Set(ByVal Value As RightToLeft)
            ' Reset to default value
            ResetRightToLeft()
        End Set
    End Property

    <Description("Gets or sets a value that indicates whether " & _
                    "the user can press the TAB key to give the " & _
                    "focus to the GroupBox. ")> _
    Public Overridable Overloads Property TabStop() As Boolean
        Get
            Return MyBase.TabStop
        End Get
        Set(ByVal Value As Boolean)
            ' Reset to default value
            ResetTabStop()
        End Set
    End Property
End Class
