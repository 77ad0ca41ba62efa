Imports System.ComponentModel
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

''' <summary>
''' Provides a Windows checkbox control.
''' </summary>
Public Class CheckBoxControl
Inherits CheckBox

''' <summary>
''' Initializes a new instance of the <see cref="CheckBoxControl"/> class.
''' </summary>
Public Sub New()
        ' Setters that call a Reset method throw away the assigned value, so these resets fix the
        ' look. Only Enabled and TextAlign keep what callers set.
        MyBase.New()

        'intialize the appropriate properties
        ResetAutoSize()
        ResetEnabled()
        ResetFlatStyle()
        ResetForeColor()
        ResetResizeRedraw()
        ResetRightToLeft()
        ResetTextAlign()
        ResetUseVisualStyleBackColor()

    End Sub

#Region "Properties and Methods"

    ''' <summary>
    ''' Gets or sets a value indicating whether the control is automatically resized to display its entire contents.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control is automatically resized to display its entire contents.")> _
    Public Overridable Overloads Property AutoSize() As Boolean
        Get
            ' Assignments are ignored and AutoSize stays False.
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
    <Description("Gets or sets a value indicating whether the control can respond to user interaction.")> _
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
    <Description("Gets or sets the flat style appearance of the control.")> _
      Public Overridable Overloads Property FlatStyle() As FlatStyle
        Get
            ' Any assigned style is replaced with Standard.
            Return MyBase.FlatStyle
        End Get
        Set(ByVal Value As FlatStyle)
            'reset to our standard value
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
    ''' Gets or sets a value indicating whether the control redraws itself when resized.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control redraws itself when resized.")> _
    Public Overridable Overloads Property ResizeRedraw() As Boolean
        Get
            ' ResizeRedraw is protected on Control. This public version restores True on every
            ' assignment.
            Return MyBase.ResizeRedraw
        End Get
        Set(ByVal Value As Boolean)
            'reset to our standard value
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
      Public Overridable Overloads Property TextAlign() As ContentAlignment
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
            ' Assignments are ignored and the value goes back to False.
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
    Public Overloads Sub ResetAutoSize()
        ' These Reset methods pair by name with the ShouldSerialize methods below, which the
        ' designer uses for its reset command.
        MyBase.AutoSize = False
    End Sub

    ''' <summary>
    ''' Returns the <see cref="Enabled">Enabled</see> property to it's default appearance for this class
    ''' </summary>
   Public Overloads Sub ResetEnabled()
        MyBase.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns the <see cref="FlatStyle">FlatStyle</see> property to it's default appearance for this class
    ''' </summary>
    Public Overloads Sub ResetFlatStyle()
        MyBase.FlatStyle = FlatStyle.Standard
    End Sub
    ''' <summary>
    ''' Returns the <see cref="ForeColor">ForeColor</see> property to it's default appearance for this class
    ''' </summary>
   Public Overrides Sub ResetForeColor()
        MyBase.ForeColor = SystemColors.WindowText
    End Sub

    ''' <summary>
    ''' Returns the <see cref="ResizeRedraw">ResizeRedraw</see> property to it's default appearance for this class
    ''' </summary>
   Public Overloads Sub ResetResizeRedraw()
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
    Public Overloads Sub ResetTextAlign()
        ' Check boxes default to MiddleLeft, unlike the centred button. ShouldSerializeTextAlign
        ' compares against this same value.
        MyBase.TextAlign = ContentAlignment.MiddleLeft
    End Sub

    ''' <summary>
    ''' Returns the <see cref="UseVisualStyleBackColor">UseVisualStyleBackColor</see> property to it's default appearance for this class
    ''' </summary>
   Public Overloads Sub ResetUseVisualStyleBackColor()
        MyBase.UseVisualStyleBackColor = False
    End Sub

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="AutoSize">AutoSize</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="AutoSize">AutoSize</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeAutoSize() As Boolean
        ' False because the setter throws away assignments, so no value needs writing into
        ' designer code.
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
        ' Written only when it differs from MiddleLeft, the value ResetTextAlign sets.
        Return (Not (MyBase.TextAlign = ContentAlignment.MiddleLeft))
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
