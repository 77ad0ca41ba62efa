Imports System.ComponentModel
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

''' <summary>
''' Provides a Windows button control.
''' </summary>
Public Class ButtonControl
Inherits Button

''' <summary>
''' Initializes a new instance of the <see cref="ButtonControl"/> class.
''' </summary>
Public Sub New()
        ' Setters below that call a Reset method throw away the assigned value, so the resets here
        ' fix how every button looks. Only Enabled, Image, ImageAlign and TextAlign keep what
        ' callers set.
        MyBase.New()

        'reset the appropriate properties
        ResetAutoSize()
        ' The flat style picked here depends on whether an image is present; a new button has
        ' none, so this yields System.
        ResetFlatStyle()
        ResetEnabled()
        ResetFlatStyle()
        ResetForeColor()
        ResetImage()
        ResetImageAlign()
        ResetResizeRedraw()
        ResetRightToLeft()
        ResetTextAlign()
        ResetUseVisualStyleBackColor()

    End Sub

#Region "Properties and Methods"
    ''' <summary>
    ''' Overridable method to indicate flat style when no image is present
    ''' </summary>
    Protected Overridable ReadOnly Property DefaultFlatStyle() As FlatStyle
        'value determined by class/application
        Get
            ' FlatStyle.System lets Windows draw the button and does not show the Image property,
            ' so a button with an image needs Standard for the image to appear.
            If MyBase.Image Is Nothing Then
                Return FlatStyle.System
            Else
                Return FlatStyle.Standard
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether the control is automatically resized to display its entire contents.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control is automatically resized to display its entire contents.")> _
    Public Overridable Overloads Property AutoSize() As Boolean
        Get
            ' The setter ignores its value and forces AutoSize back to False, so assignments from
            ' the designer or from code have no effect.
            Return MyBase.AutoSize
        End Get
        Set(ByVal Value As Boolean)
            'reset to our standard value
            Me.ResetAutoSize()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether the control can respond to user interaction.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control can respond to user interaction."), _
    DefaultValue(True)> _
      Public Overridable Overloads Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            'set to our standard value
            MyBase.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the flat style appearance of the control.
    ''' </summary>
    <Description("Gets or sets the flat style appearance of the control."), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
      Public Overridable Overloads Property FlatStyle() As FlatStyle
        Get
            ' Assignments are ignored and the style always follows DefaultFlatStyle, which derived
            ' classes may override. The property is hidden from designer serialization, so no
            ' fixed style is written into form code.
            Return MyBase.FlatStyle
        End Get
        Set(ByVal Value As FlatStyle)
            'reset to application-dependent value
            Me.ResetFlatStyle()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the foreground color of the control.
    ''' </summary>
    <Description("Gets or sets the foreground color of the control.")> _
    Public Overridable Overloads Property ForeColor() As Color
        Get
            ' Any assigned colour is replaced with the system window text colour.
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            'reset to application-dependent value
            Me.ResetForeColor()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the image that is displayed on a button control.
    ''' </summary>
    <Description("Gets or sets the image that is displayed on a button control.")> _
    Public Overridable Overloads Property Image() As Image
        Get
            Return MyBase.Image
        End Get
        Set(ByVal Value As Image)
            'set to our standard value
            MyBase.Image = Value
            'reset current FlatStyle value to system default based on existing image
            Me.ResetFlatStyle()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the alignment of the image on the button control.
    ''' </summary>
    <Description("Gets or sets the alignment of the image on the button control.")> _
      Public Overridable Overloads Property ImageAlign() As ContentAlignment
        Get
            Return MyBase.ImageAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            'set to our standard value
            MyBase.ImageAlign = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether the control redraws itself when resized.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control redraws itself when resized.")> _
      Public Overridable Overloads Property ResizeRedraw() As Boolean
        Get
            ' ResizeRedraw is protected on Control. This public version reports the base value,
            ' but every assignment restores True.
            Return MyBase.ResizeRedraw
        End Get
        'reset to our standard value
        Set(ByVal Value As Boolean)
            Me.ResetResizeRedraw()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether control's elements are aligned to support locales using right-to-left fonts.
    ''' </summary>
    <Description("Gets or sets a value indicating whether control's elements are aligned to support locales using right-to-left fonts.")> _
      Public Overridable Overloads Property RightToLeft() As RightToLeft
        Get
            ' Assignments are ignored and RightToLeft stays No.
            Return MyBase.RightToLeft
        End Get
        Set(ByVal Value As RightToLeft)
            'reset to our standard value
            Me.ResetRightToLeft()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the alignment of the text on the button control.
    ''' </summary>
    <Description("Gets or sets the alignment of the text on the button control.")> _
    Public Overrides Property TextAlign() As ContentAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            'set to our standard value
            MyBase.TextAlign = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value that determines if the background is drawn using visual styles, if supported.
    ''' </summary>
    <Description("Gets or sets a value that determines if the background is drawn using visual styles, if supported.")> _
      Public Overridable Overloads Property UseVisualStyleBackColor() As Boolean
        Get
            ' Assignments are ignored and the value goes back to False, so the background is never
            ' drawn with visual styles.
            Return MyBase.UseVisualStyleBackColor
        End Get
        Set(ByVal Value As Boolean)
            'reset to our standard value
            Me.ResetUseVisualStyleBackColor()
        End Set
    End Property

    ''' <summary>
    ''' Returns the <see cref="AutoSize">AutoSize</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetAutoSize()
        ' The designer pairs Reset and ShouldSerialize methods with a property by name and uses
        ' them for its reset command.
        MyBase.AutoSize = False
    End Sub

    ''' <summary>
    ''' Returns the <see cref="Enabled">Enabled</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetEnabled()
        MyBase.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns the <see cref="FlatStyle">FlatStyle</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetFlatStyle()
        ' DefaultFlatStyle reads MyBase.Image, so the image must be assigned before this runs, as
        ' the Image setter does.
        MyBase.FlatStyle = DefaultFlatStyle
    End Sub

    ''' <summary>
    ''' Returns the <see cref="ForeColor">ForeColor</see> property to it's default appearance for this class
    ''' </summary>
    Public Overrides Sub ResetForeColor()
        ' This is the same colour the ForeColor setter restores, so ShouldSerializeForeColor can
        ' return False without losing state.
        MyBase.ForeColor = SystemColors.WindowText
    End Sub

    ''' <summary>
    ''' Returns the <see cref="Image">Image</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetImage()
        MyBase.Image = Nothing
    End Sub

    ''' <summary>
    ''' Returns the <see cref="ImageAlign">ImageAlign</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetImageAlign()
        ' ShouldSerializeImageAlign compares against this same value, so the two must change
        ' together.
        MyBase.ImageAlign = ContentAlignment.MiddleCenter
    End Sub

    ''' <summary>
    ''' Returns the <see cref="ResizeRedraw">ResizeRedraw</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetResizeRedraw()
        MyBase.ResizeRedraw = True
    End Sub

    ''' <summary>
    ''' Returns the <see cref="RightToLeft">RightToLeft</see> property to it's default appearance for this class
    ''' </summary>
    Public Overrides Sub ResetRightToLeft()
        MyBase.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

    ''' <summary>
    ''' Returns the <see cref="TextAlign">TextAlign</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetTextAlign()
        ' ShouldSerializeTextAlign compares against MiddleCenter; keep the two in step.
        MyBase.TextAlign = ContentAlignment.MiddleCenter
    End Sub

    ''' <summary>
    ''' Returns the <see cref="UseVisualStyleBackColor">UseVisualStyleBackColor</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetUseVisualStyleBackColor()
        MyBase.UseVisualStyleBackColor = False
    End Sub

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="AutoSize">AutoSize</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="AutoSize">AutoSize</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeAutoSize() As Boolean
        ' Always False because the setter ignores assignments, so a value written into designer
        ' code would do nothing.
        Return False
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="FlatStyle">FlatStyle</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="FlatStyle">FlatStyle</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeFlatStyle() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="ForeColor">ForeColor</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="ForeColor">ForeColor</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeForeColor() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="Image">Image</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="Image">Image</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeImage() As Boolean
        ' An image is written into designer code only when one is set; Nothing is the reset state.
        Return (Not (MyBase.Image Is Nothing))
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="ImageAlign">ImageAlign</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="ImageAlign">ImageAlign</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeImageAlign() As Boolean
        ' Written only when it differs from the value ResetImageAlign sets.
        Return (Not (MyBase.ImageAlign = ContentAlignment.MiddleCenter))
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="ResizeRedraw">ResizeRedraw</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="ResizeRedraw">ResizeRedraw</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeResizeRedraw() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="RightToLeft">RightToLeft</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="RightToLeft">RightToLeft</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeRightToLeft() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="TextAlign">TextAlign</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="TextAlign">TextAlign</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeTextAlign() As Boolean
        Return (Not (MyBase.TextAlign = ContentAlignment.MiddleCenter))
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="UseVisualStyleBackColor">UseVisualStyleBackColor</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="UseVisualStyleBackColor">UseVisualStyleBackColor</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeUseVisualStyleBackColor() As Boolean
        Return False
    End Function
#End Region

End Class
