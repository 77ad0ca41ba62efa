Namespace Windows.Forms
    ''' <summary>
    ''' See-through overlay form that paints a strip around each listed control, relative to its own
    ''' top-left corner.
    ''' </summary>
    Public Class Halo
        ''' <summary>
        ''' Each item must be a Control, or the For Each in OnPaint fails on the cast.
        ''' </summary>
        Private mControlsToHalo As New ArrayList
        Private mHaloColor As Color
        Private mHideControls As Boolean = False 'The default behavior is for the color to show for all controls
        ''' <summary>
        ''' Setting this only stores the flag; it takes effect on the next paint.
        ''' </summary>
        Public Property HideControls() As Boolean  'Used to suppress the color for all controls
            Get
                Return mHideControls
            End Get
            Set(ByVal Value As Boolean)
                mHideControls = Value
            End Set
        End Property
        ''' <summary>
        ''' Replaces the whole list. It must not be Nothing, because the Visible setter and OnPaint
        ''' read it without a check.
        ''' </summary>
        Public Property ControlsToHalo() As ArrayList
            Get
                Return mControlsToHalo
            End Get
            Set(ByVal Value As ArrayList) 'Change array to multiple selection
                mControlsToHalo = Value
            End Set
        End Property
        'This turns the Halo into a transparency key. Makes the background clear
        'Then a halo is added in any control that is bordered by this form.
        Protected Overrides ReadOnly Property CreateParams() As CreateParams
            Get
                Try
                    Dim cp As CreateParams = MyBase.CreateParams
                    ' The extra style bits are OR-ed in so the flags from the base class stay set.
                    cp.ExStyle = cp.ExStyle Or 8
                    cp.Style = cp.Style Or &H2
                    Return cp
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property
        ''' <summary>
        ''' Only stores the colour; strips already painted keep the old colour until the next paint.
        ''' </summary>
        Public Property HaloColor() As Color
            Get
                Return mHaloColor
            End Get
            Set(ByVal Value As Color)
                mHaloColor = Value
            End Set
        End Property
        ''' <summary>
        ''' Under Mono a form's TransparencyKey is not honoured, so the overlay would cover the form it
        ''' halos and take its clicks and keys: there it is not shown, and the broken-rule message alone tells.
        ''' </summary>
        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            MyBase.SetVisibleCore(value AndAlso Type.GetType("Mono.Runtime") Is Nothing)
        End Sub
        Public Sub New()
            MyBase.New()
            '
            'Required for Windows Form Designer support
            '
            InitializeComponent()
            Me.BringToFront()
        End Sub
        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            'Macro method, this cycles through each control passed
            Dim Control As Control
            Dim ContainerParent As ContainerControl
            ' A hidden halo paints nothing, even if controls are listed.
            If Me.Visible Then
                For Each Control In ControlsToHalo
                    ' Each control is checked on its own, so a hidden tab or panel hides only its
                    ' own controls' strips.
                    ContainerParent = Control.GetContainerControl()
                    'Only the PaintHalo if the Container and Control are Visible
                    If Control.Visible = True AndAlso ContainerParent.Visible = True AndAlso mHideControls = False Then
                        PaintHalo(Control)
                    End If
                    ContainerParent = Nothing
                Next
            End If
        End Sub
        Private Sub PaintHalo(ByVal Ctrl As Control)
            ' Any exception skips the rest of this control's strips, but OnPaint still goes on to
            ' the next control.
            Dim HaloBrush As Drawing2D.LinearGradientBrush = Nothing
            Dim CurrentGraphic As Graphics = Nothing
            Try
            Dim TopBottomRectangle As Rectangle
            Dim LeftRightRectangle As Rectangle
            Dim HaloBorderThickness As Integer
            Dim ControlRectangle As Rectangle
            ' Screen position of the control minus this form's position. For example, a control at
            ' (300, 250) on a halo at (200, 150) gives (100, 100).
            Dim ctrlLocY As Int16
            Dim ctrlLocX As Int16
            ' Get the location of the control.
            ctrlLocY = Ctrl.Parent.PointToScreen(Ctrl.Location).Y - MyBase.Location.Y
            ctrlLocX = Ctrl.Parent.PointToScreen(Ctrl.Location).X - MyBase.Location.X
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ' In pixels. Every strip is this wide, and the corner squares are this size on each
            ' side.
            HaloBorderThickness = 2
            'This section of code draws the gradient vertical lines
            '-------------------------------------------------
            'Left side first
            ControlRectangle = New Rectangle(ctrlLocX - HaloBorderThickness, ctrlLocY, HaloBorderThickness, Ctrl.Height)
            ' Both ends of the gradient use the same colour, so each side strip is solid.
            HaloBrush = New Drawing2D.LinearGradientBrush(ControlRectangle, mHaloColor, mHaloColor, Drawing2D.LinearGradientMode.Horizontal)
            CurrentGraphic.FillRectangle(HaloBrush, ControlRectangle)
            HaloBrush.Dispose()
            ControlRectangle = Nothing
            CurrentGraphic.Dispose()
            'Right side
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            LeftRightRectangle = New Rectangle(ctrlLocX + Ctrl.Width, ctrlLocY, HaloBorderThickness, Ctrl.Height)
            HaloBrush = New Drawing2D.LinearGradientBrush(LeftRightRectangle, mHaloColor, mHaloColor, Drawing2D.LinearGradientMode.Horizontal)
            CurrentGraphic.FillRectangle(HaloBrush, LeftRightRectangle)
            HaloBrush.Dispose()
            LeftRightRectangle = Nothing
            CurrentGraphic.Dispose()
            '-------------------------------------------------
            'This section of code draws the horizontal gradient
            '-------------------------------------------------
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ControlRectangle = New Rectangle(ctrlLocX, ctrlLocY + Ctrl.Height, Ctrl.Width, HaloBorderThickness)
            HaloBrush = New Drawing2D.LinearGradientBrush(ControlRectangle, mHaloColor, mHaloColor, Drawing2D.LinearGradientMode.Vertical)
            CurrentGraphic.FillRectangle(HaloBrush, ControlRectangle)
            HaloBrush.Dispose()
            ControlRectangle = Nothing
            CurrentGraphic.Dispose()
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            TopBottomRectangle = New Rectangle(ctrlLocX, ctrlLocY - HaloBorderThickness, Ctrl.Width, HaloBorderThickness)
            HaloBrush = New Drawing2D.LinearGradientBrush(TopBottomRectangle, mHaloColor, mHaloColor, Drawing2D.LinearGradientMode.Vertical)
            CurrentGraphic.FillRectangle(HaloBrush, TopBottomRectangle)
            HaloBrush.Dispose()
            TopBottomRectangle = Nothing
            CurrentGraphic.Dispose()
            '-------------------------------------------------
            'This section of code fills in the four corners
            '-------------------------------------------------
            'Upper Left
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ControlRectangle = New Rectangle(ctrlLocX - HaloBorderThickness, ctrlLocY - HaloBorderThickness, HaloBorderThickness, HaloBorderThickness)
            ' Each corner fades from fully transparent at the outer corner to the halo colour at
            ' the inner corner, which rounds the frame.
            HaloBrush = New Drawing2D.LinearGradientBrush(ControlRectangle, Color.FromArgb(0, 0, 0, 0), mHaloColor, Drawing2D.LinearGradientMode.ForwardDiagonal)
            CurrentGraphic.FillRectangle(HaloBrush, ControlRectangle)
            HaloBrush.Dispose()
            ControlRectangle = Nothing
            CurrentGraphic.Dispose()
            'Upper Right
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ControlRectangle = New Rectangle(ctrlLocX + Ctrl.Width, ctrlLocY - HaloBorderThickness, HaloBorderThickness, HaloBorderThickness)
            HaloBrush = New Drawing2D.LinearGradientBrush(ControlRectangle, Color.FromArgb(0, 0, 0, 0), mHaloColor, Drawing2D.LinearGradientMode.BackwardDiagonal)
            CurrentGraphic.FillRectangle(HaloBrush, ControlRectangle)
            HaloBrush.Dispose()
            ControlRectangle = Nothing
            CurrentGraphic.Dispose()
            ' Lower Left
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ControlRectangle = New Rectangle(ctrlLocX - HaloBorderThickness, ctrlLocY + Ctrl.Height, HaloBorderThickness, HaloBorderThickness)
            HaloBrush = New Drawing2D.LinearGradientBrush(ControlRectangle, mHaloColor, Color.FromArgb(0, 0, 0, 0), Drawing2D.LinearGradientMode.BackwardDiagonal)
            CurrentGraphic.FillRectangle(HaloBrush, ControlRectangle)
            HaloBrush.Dispose()
            ControlRectangle = Nothing
            CurrentGraphic.Dispose()
            'Lower Right
            CurrentGraphic = Me.CreateGraphics
            CurrentGraphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ControlRectangle = New Rectangle(ctrlLocX + Ctrl.Width, ctrlLocY + Ctrl.Height, HaloBorderThickness, HaloBorderThickness)
            HaloBrush = New Drawing2D.LinearGradientBrush(ControlRectangle, mHaloColor, Color.FromArgb(0, 0, 0, 0), Drawing2D.LinearGradientMode.ForwardDiagonal)
            CurrentGraphic.FillRectangle(HaloBrush, ControlRectangle)
            HaloBrush.Dispose()
            ControlRectangle = Nothing
            CurrentGraphic.Dispose()
            Catch ex As Exception

            Finally
                If HaloBrush IsNot Nothing Then HaloBrush.Dispose()
                If CurrentGraphic IsNot Nothing Then CurrentGraphic.Dispose()
            End Try
            '-------------------------------------------------
        End Sub
        ''' <summary>
        ''' This Sub has the same name as the inherited property, so the form's own position is
        ''' reached through MyBase.Location.
        ''' </summary>
        Sub Location(ByVal ParentForm As Form)
            'Add Control Box size and Form Border size to Location to show the Halo
            Dim Loc As Point
            Loc = MyBase.Location
            ' Offsets by the parent's non-client size. For example, a parent at (100, 50) with
            ' Size 816x639 and ClientSize 800x600 gives X = 100 + 16 - 4 = 112 and Y = 50 + 39 - 4
            ' = 85.
            Loc.X = ParentForm.Location.X + (ParentForm.Size.Width - ParentForm.ClientSize.Width) - 4
            Loc.Y = ParentForm.Location.Y + (ParentForm.Size.Height - ParentForm.ClientSize.Height) - 4
            MyBase.Location = Loc
        End Sub
        ''' <summary>
        ''' Shadows only applies through a Halo reference. Setting Visible through a Form or Control
        ''' reference skips the empty-list check.
        ''' </summary>
        Public Shadows Property Visible() As Boolean
            Get
                Return MyBase.Visible
            End Get
            Set(ByVal Value As Boolean)

                If Value = True Then
                    'Don't show the halo if there are no controls to halo
                    If mControlsToHalo.Count > 0 Then
                        ' With an empty list, asking to show the halo is ignored and it stays as
                        ' it was.
                        MyBase.Visible = Value
                    End If
                Else
                    'If we are setting the Visible property to false then always... do it
                    MyBase.Visible = Value
                End If

            End Set
        End Property
    End Class
End Namespace
