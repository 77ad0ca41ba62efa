Imports System.ComponentModel
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

''' <summary>
''' Provides a Windows comboBox control.
''' </summary>
Public Class ComboBoxControl
    Inherits ComboBox

#Region "Constructors"
    ''' <summary>
    ''' Initializes a new instance of the <see cref="ComboBoxControl"/> class.
    ''' </summary>
    Public Sub New()
        'resest the appropriate properties to their default values
        ResetAutoSize()
        ' DefaultDropDownStyle is Overridable, so a derived class's style applies from
        ' construction onward.
        ResetDropDownStyle()
        ResetFlatStyle()
        ResetFlatStyle()
        ResetForeColor()
        ResetResizeRedraw()
        ResetRightToLeft()
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' base focus implementation to focus when clicking on the control itself
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only a left click focuses the control, and only when it can take focus and does not
        ' already have it.
        If e.Button = System.Windows.Forms.MouseButtons.Left AndAlso Me.CanFocus AndAlso Not Me.Focused Then
            Me.Focus()
        End If
        MyBase.OnMouseClick(e)
    End Sub

    ''' <summary>
    ''' Returns true if no item after the first is selected, unless the first item is selected and shows text.
    ''' </summary>
    Public Overridable Function HasNoValue() As Boolean
        'an item after the first one is selected
        If Me.SelectedIndex > 0 Then
            Return False
        End If

        'the first item is selected and it shows text
        If Me.SelectedIndex = 0 AndAlso Me.Text.Trim.Length > 0 Then
            ' The first item counts as a value only when its trimmed text is not blank, so a blank
            ' placeholder at index 0 reads as empty. Index -1 (nothing selected) also returns
            ' True.
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns the <see cref="AutoSize">AutoSize</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetAutoSize()
        MyBase.AutoSize = False
    End Sub


    ''' <summary>
    ''' Returns the <see cref="DropDownStyle">DropDownStyle</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetDropDownStyle()
        MyBase.DropDownStyle = DefaultDropDownStyle
    End Sub

    ''' <summary>
    ''' Returns the <see cref="FlatStyle">FlatStyle</see> property to it's default appearance for this class
    ''' </summary>
    Public Sub ResetFlatStyle()
        'reset to our standard value
        MyBase.FlatStyle = FlatStyle.Standard
    End Sub

    ''' <summary>
    ''' Returns the <see cref="ForeColor">ForeColor</see> property to it's default appearance for this class
    ''' </summary>
    Public Overrides Sub ResetForeColor()
        ' Uses the overridable DefaultForeColor so a derived class can change the colour the
        ' ForeColor setter restores.
        MyBase.ForeColor = DefaultForeColor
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
    ''' Returns a boolean value indicating whether the <see cref="AutoSize">AutoSize</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="AutoSize">AutoSize</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeAutoSize() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns a boolean value indicating whether the <see cref="DropDownStyle">DropDownStyle</see> property should be serialized at design time.
    ''' </summary>
    ''' <returns>Boolean value indicating whether the <see cref="DropDownStyle">DropDownStyle</see> property should be serialized at design time</returns>
    Public Function ShouldSerializeDropDownStyle() As Boolean
        ' Written only when it differs from DefaultDropDownStyle. The DefaultValue attribute on
        ' DropDownStyle names DropDownList regardless, so a derived class that changes
        ' DefaultDropDownStyle does not change that attribute.
        Return (Not (MyBase.DropDownStyle = DefaultDropDownStyle))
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
#End Region

#Region "Properties"

    ''' <summary>
    ''' Overridable method to set default foreground color based on user preference
    ''' </summary>
    Protected Overridable ReadOnly Property DefaultForeColor() As Color
        Get
            'value determined by class/application
            Return SystemColors.WindowText
        End Get
    End Property

    Protected Overridable ReadOnly Property DefaultDropDownStyle() As ComboBoxStyle
        Get
            ' DropDownList lets the user pick only listed items and type no free text.
            Return ComboBoxStyle.DropDownList
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether the control is automatically resized to display its entire contents.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control is automatically resized to display its entire contents.")> _
      Public Overridable Overloads Property AutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal Value As Boolean)
            'reset to our standard value
            Me.ResetAutoSize()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value specifying the style of the combo box.
    ''' </summary>
    <DefaultValue(GetType(ComboBoxStyle), "DropDownList"), _
        Description("Gets or sets a value specifying the style of the combo box.")> _
    Public Overridable Overloads Property DropDownStyle() As ComboBoxStyle
        Get
            ' Unlike the other styling properties, the assigned style is kept.
            Return MyBase.DropDownStyle
        End Get
        Set(ByVal Value As ComboBoxStyle)
            'set to our standard value
            MyBase.DropDownStyle = Value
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
            ' Assignments are ignored and DefaultForeColor is restored.
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            'reset to our standard value
            Me.ResetForeColor()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether the control redraws itself when resized.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the control redraws itself when resized.")> _
    Public Overridable Overloads Property ResizeRedraw() As Boolean
        Get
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
            Return MyBase.RightToLeft
        End Get
        Set(ByVal Value As RightToLeft)
            'reset to our standard value
            Me.ResetRightToLeft()
        End Set
    End Property

#End Region

    Public Class UnsafeNativeMethods

        Private Declare Auto Function SendMessage Lib "user32.dll" ( _
            ByVal hWnd As HandleRef, _
            ByVal msg As Int32, _
            ByVal wParam As IntPtr, _
            ByVal lParam As IntPtr) _
                As IntPtr
        ''' <summary>
        ''' CB_GETCURSEL asks the native combo box for its selected index and returns -1 when
        ''' nothing is selected.
        ''' </summary>
        Private Const CB_GETCURSEL As Int32 = &H147

        Public Shared Function GetCurrentIndex(ByVal cbo As ComboBox) As Int32

            ' Reading Handle creates the native window if it does not exist yet. HandleRef keeps
            ' the combo box from being collected during the native call.
            Dim hWnd As New HandleRef(cbo, cbo.Handle)
            Return SendMessage(hWnd, CB_GETCURSEL, IntPtr.Zero, IntPtr.Zero)
        End Function

        Public Shared Sub CommitCurrentIndex(ByVal cbo As ComboBox)

            ' A disabled combo box is left unchanged.
            If Not cbo.Enabled Then Exit Sub
            Dim idx As Int32 = GetCurrentIndex(cbo)

            ' An index of -1 means no native selection, so the managed selection is left as it is.
            If idx >= 0 Then

                ' The list is closed before the index is set, so the selection is committed with
                ' the drop-down shut. Update then repaints the control straight away.
                If cbo.DroppedDown Then cbo.DroppedDown = False
                cbo.SelectedIndex = idx
                cbo.Update()

            End If

        End Sub
    End Class

End Class
