' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.Misc: UltraLabel is a Label and UltraButton a Button underneath; their
' Appearance gives colours, font, text alignment and (for the button) the image.

Namespace Infragistics.Win.Misc

    Public Class UltraLabel
        Inherits Label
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
            ' Only an Image object reaches the label here; a value such as an index or key into an
            ' image list, which Infragistics resolves through the control's image list, is
            ' ignored.
            If TypeOf a.Image Is Image Then Image = DirectCast(a.Image, Image)
        End Sub

        ''' <summary>The background colour the designer stores for the label.</summary>
        Public Property BackColorInternal() As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Public Property WrapText() As Boolean
            Get
                Return Not AutoEllipsis
            End Get
            Set(ByVal value As Boolean)
                AutoEllipsis = Not value
            End Set
        End Property

        Public Property HotTrackAppearance() As Appearance = New Appearance()
        Public Property BorderStyleOuter() As UIElementBorderStyle
        Public Property BorderStyleInner() As UIElementBorderStyle
        Public Property UseHotTracking() As DefaultableBoolean
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property ImageTransparentColor() As Color
    End Class

    Public Enum UIElementButtonStyle
        [Default] = 0
        Flat = 1
        Button = 2
        Button3D = 3
        PopupBorderless = 4
        Borderless = 5
        WindowsXPCommandButton = 6
        Office2007RibbonButton = 7
    End Enum

    Public Class UltraButton
        Inherits Button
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
            If TypeOf a.Image Is Image Then
                Image = DirectCast(a.Image, Image)
                If a.ImageHAlign <> HAlign.Default OrElse a.ImageVAlign <> VAlign.Default Then
                    ImageAlign = Appearance.ToContentAlignment(If(a.ImageHAlign = HAlign.Default, HAlign.Center, a.ImageHAlign), If(a.ImageVAlign = VAlign.Default, VAlign.Middle, a.ImageVAlign))
                End If
            End If
        End Sub

        ''' <summary>
        ''' ButtonStyle down to WrapText are only stored in this stub and nothing reads them, so the
        ''' Windows Forms Button looks the same whatever they hold, unlike Infragistics, where they
        ''' change the drawing and the hot-tracked and pressed appearances.
        ''' </summary>
        Public Property ButtonStyle() As UIElementButtonStyle
        Public Property ShowFocusRect() As Boolean = True
        Public Property ShowOutline() As Boolean = True
        Public Property UseOsThemes() As DefaultableBoolean
        Public Property UseHotTracking() As DefaultableBoolean
        Public Property HotTrackAppearance() As Appearance = New Appearance()
        Public Property PressedAppearance() As Appearance = New Appearance()
        Public Property ImageSize() As Size
        Public Property WrapText() As Boolean = True
    End Class

End Namespace
