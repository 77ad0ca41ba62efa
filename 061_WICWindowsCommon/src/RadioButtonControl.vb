''' <summary>
''' A radio button with a fixed look: the constructor sets a transparent background, standard flat
''' style, window-text colour, left-to-right layout and no visual-style background, and the shadowed
''' properties keep those values. The BackColor and ForeColor setters ignore their input, while the
''' FlatStyle, RightToLeft and UseVisualStyleBackColor setters reassign the fixed value. Enabled is
''' the one property that passes its value through, and it also switches the text colour between
''' WindowText and GrayText. These are Shadows rather than Overrides, so the lock holds only when
''' the control is used through this type; a plain RadioButton or Control reference reaches the base
''' setters.
''' </summary>
Public Class RadioButtonControl
    Inherits System.Windows.Forms.RadioButton
    Public Sub New()
        MyBase.New()

        ' Writes go to MyBase because the shadowed BackColor and ForeColor setters below discard
        ' whatever they are given.
        MyBase.BackColor = Color.Transparent
        MyBase.Enabled = True
        MyBase.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        MyBase.ForeColor = SystemColors.WindowText
        MyBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        MyBase.UseVisualStyleBackColor = False
    End Sub

    ''' <summary>
    ''' The DefaultValue attributes match the constructor's values, so the designer treats them as
    ''' defaults and does not write them out.
    ''' </summary>
    <System.ComponentModel.Description("Gets or sets the background color of the control."), System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "System.Drawing.Color.Transparent")> _
    Public Shadows Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' make BackColor fixed and not changeable.
        End Set
    End Property

    ''' <summary>
    ''' Besides enabling, this recolours the text: setting False keeps the background transparent
    ''' and turns ForeColor to GrayText, and setting True restores WindowText.
    ''' </summary>
    <System.ComponentModel.Description("Gets or sets a value indicating whether the control can respond to user interaction."), System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property Enabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            MyBase.Enabled = Value
            If (Value) Then
                MyBase.BackColor = Color.Transparent
                MyBase.ForeColor = SystemColors.WindowText
            Else
                MyBase.BackColor = Color.Transparent
                MyBase.ForeColor = SystemColors.GrayText
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any requested style is replaced, so setting Flat or Popup still leaves Standard.
    ''' </summary>
    <System.ComponentModel.Description("Gets or sets the flat style appearance of the control."), System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.FlatStyle), "System.Windows.Forms.FlatStyle.Standard")> _
    Public Shadows Property FlatStyle() As System.Windows.Forms.FlatStyle
        Get
            Return MyBase.FlatStyle
        End Get
        Set(ByVal Value As System.Windows.Forms.FlatStyle)
            ' make FlatStyle fixed and not changeable.
            MyBase.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        End Set
    End Property

    ''' <summary>
    ''' Only the Enabled setter changes the text colour, and it does so through MyBase.
    ''' </summary>
    <System.ComponentModel.Description("Gets or sets the foreground color of the control."), _
     System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "System.Drawing.SystemColors.WindowText")> _
    Public Shadows Property ForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' make foreground color fixed and not changeable.
        End Set
    End Property

    <System.ComponentModel.Description("Gets or sets a value indicating whether control's elements are aligned to support locales using right-to-left fonts."), _
         System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.RightToLeft), "System.Windows.Forms.RightToLeft.No")> _
    Public Shadows Property RightToLeft() As System.Windows.Forms.RightToLeft
        Get
            Return MyBase.RightToLeft
        End Get
        Set(ByVal Value As System.Windows.Forms.RightToLeft)
            ' make RightToLeft Fixed and not changeable.
            MyBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        End Set
    End Property

    <System.ComponentModel.Description("Gets or sets a value that determines if the background is drawn using visual styles, if supported."), System.ComponentModel.DefaultValue(False)> _
    Public Shadows Property UseVisualStyleBackColor() As Boolean
        Get
            Return MyBase.UseVisualStyleBackColor
        End Get
        Set(ByVal Value As Boolean)
            ' make UseVisualStyleBackColor fixed and not changeable.
            MyBase.UseVisualStyleBackColor = False
        End Set
    End Property

End Class
