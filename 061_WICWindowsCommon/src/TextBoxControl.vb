' A text box that fixes several TextBox properties to set or linked values, and sends typed keys
' and pasted text through one filtering path. The constructor and the shadowed setters write
' straight to MyBase. Enabled, ReadOnly and both color setters go through SetEnabled, which maps
' one enabled flag onto either the base Enabled or the base ReadOnly, depending on Multiline.
' Typed keys reach ProcessInput only when a derived class turns on SupportsCustomValidation.
' Ctrl+V, Shift+Insert and WM_PASTE always go through ProcessClipboard and ProcessInput.
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Windows.Forms

Public Class TextBoxControl
    Inherits System.Windows.Forms.TextBox

    Public Sub New()
        ' Setting the base members directly skips the shadowed setters below, most of which ignore
        ' their argument; the colors match what SetEnabled(True) would set.
        MyBase.New()

        ' Replace standard TextBox defaults with MaskEdit defaults
        MyBase.AcceptsReturn = False
        MyBase.Enabled = True
        MyBase.BackColor = SystemColors.Window
        MyBase.ForeColor = SystemColors.WindowText
        MyBase.Multiline = False
        MyBase.ReadOnly = False
        MyBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        MyBase.ScrollBars = System.Windows.Forms.ScrollBars.None
        MyBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        MyBase.WordWrap = False
    End Sub


#Region " Disabled MaskEdit Properties "

    ''' <summary>
    ''' Shadows rather than Overrides, so code holding this control as a plain TextBox reaches the
    ''' base property; through this type the setter ignores Value and makes AcceptsReturn equal
    ''' Multiline.
    ''' </summary>
    <DefaultValue(False), _
     Description("Gets or sets a value indicating whether pressing ENTER in a multiline TextBox control creates a new line of text in the control or activates the default button for the form.")> _
    Public Overridable Shadows Property AcceptsReturn() As Boolean
        ' Disabled this MaskEdit property
        Get
            Return MyBase.AcceptsReturn
        End Get
        Set(ByVal Value As Boolean)
            If (MyBase.Multiline) Then
                MyBase.AcceptsReturn = True
            Else
                MyBase.AcceptsReturn = False
            End If
        End Set
    End Property


    ''' <summary>
    ''' The setter discards Value and reapplies the colors SetEnabled derives from the current
    ''' state, so an enabled box always stays SystemColors.Window.
    ''' </summary>
    <DefaultValue(GetType(Color), "System.Drawing.SystemColors.Window"), _
     Description("Gets or sets the background color of the control.")> _
    Overridable Shadows Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            SetEnabled(GetEnabled())
        End Set
    End Property
    

    ''' <summary>
    ''' Reads as true only when the base control is enabled and not read-only, so a read-only
    ''' multiline box reports itself as disabled.
    ''' </summary>
    <DefaultValue(True), _
     Description("Gets or sets a value indicating whether the control can respond to user interaction.")> _
    Overridable Shadows Property Enabled() As Boolean
        ' Disabled this MaskEdit property
        Get
            Return GetEnabled()
        End Get
        Set(ByVal Value As Boolean)
            SetEnabled(Value)
        End Set
    End Property


    ''' <summary>
    ''' As with BackColor, the assigned color is dropped and WindowText or GrayText is restored from
    ''' the enabled state.
    ''' </summary>
    <DefaultValue(GetType(Color), "System.Drawing.SystemColors.WindowText"), _
     Description("Gets or sets the foreground color of the control.")> _
    Overridable Shadows Property ForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            SetEnabled(GetEnabled())
        End Set
    End Property

    ''' <summary>
    ''' Switching modes changes the linked base properties together: multiline gets AcceptsReturn,
    ''' vertical scroll bars and word wrap, and single-line gets none of them.
    ''' </summary>
    <DefaultValue(False), _
     Description("Gets or sets a value indicating whether this is a multiline TextBox control.")> _
    Overridable Shadows Property Multiline() As Boolean
        ' Disabled this MaskEdit property
        Get
            Return MyBase.Multiline
        End Get
        Set(ByVal Value As Boolean)
            MyBase.AcceptsReturn = Value
            MyBase.Multiline = Value
            MyBase.ScrollBars = If(Value, System.Windows.Forms.ScrollBars.Vertical, System.Windows.Forms.ScrollBars.None)
            MyBase.WordWrap = Value
            ' Reapplying the state moves a disabled state onto the right base flag for the new
            ' mode: a disabled single-line box (Enabled False, ReadOnly False) that becomes
            ' multiline ends up Enabled True, ReadOnly True.
            SetEnabled(GetEnabled())
        End Set
    End Property

    ''' <summary>
    ''' The inverse of the shadowed Enabled, so setting ReadOnly True is the same as setting Enabled
    ''' False, grey colors included.
    ''' </summary>
    <DefaultValue(False), _
     Description("Gets or sets a value indicating whether text in the text box is read-only.")> _
    Overridable Shadows Property [ReadOnly]() As Boolean
        ' Disabled this MaskEdit property
        Get
            Return Not GetEnabled()
        End Get
        Set(ByVal Value As Boolean)
            SetEnabled(Not Value)
        End Set
    End Property

    ''' <summary>
    ''' Right-to-left layout cannot be turned on through this type; any assigned value becomes No.
    ''' </summary>
    <DefaultValue(GetType(RightToLeft), "System.Windows.Forms.RightToLeft.No"), _
     Description("Gets or sets a value indicating whether control's elements are aligned to support locales using right-to-left fonts.")> _
    Overridable Shadows Property RightToLeft() As System.Windows.Forms.RightToLeft
        ' Disabled this MaskEdit property
        Get
            Return MyBase.RightToLeft
        End Get
        Set(ByVal Value As System.Windows.Forms.RightToLeft)
            MyBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        End Set
    End Property

    ''' <summary>
    ''' Scroll bars follow Multiline, not Value: vertical for multiline, none otherwise.
    ''' </summary>
    <DefaultValue(GetType(ScrollBars), "System.Windows.Forms.ScrollBars.None"), _
     Description("Gets or sets which scroll bars should appear in a multiline TextBox control.")> _
    Overridable Shadows Property ScrollBars() As ScrollBars
        ' Disabled this MaskEdit property
        Get
            Return MyBase.ScrollBars
        End Get
        Set(ByVal Value As ScrollBars)
            If (MyBase.Multiline) Then
                MyBase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Else
                MyBase.ScrollBars = System.Windows.Forms.ScrollBars.None
            End If
        End Set
    End Property

    ''' <summary>
    ''' Alignment stays Left whatever is assigned.
    ''' </summary>
    <DefaultValue(GetType(HorizontalAlignment), "System.Windows.Forms.HorizontalAlignment.Left"), _
     Description("Gets or sets how text is aligned in a TextBox control.")> _
    Overridable Shadows Property TextAlign() As HorizontalAlignment
        ' Disabled this MaskEdit property
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal Value As HorizontalAlignment)
            MyBase.TextAlign = HorizontalAlignment.Left
        End Set
    End Property

    ''' <summary>
    ''' Word wrap follows Multiline, not the assigned value.
    ''' </summary>
    <DefaultValue(False), _
     Description("Gets or sets a value indicating whether a multi-line TextBox control automatically wraps words to the next line when necessary.")> _
    Overridable Shadows Property WordWrap() As Boolean
        ' Disabled this MaskEdit property
        Get
            Return MyBase.WordWrap
        End Get
        Set(ByVal Value As Boolean)
            If (MyBase.Multiline) Then
                MyBase.WordWrap = True
            Else
                MyBase.WordWrap = False
            End If
        End Set
    End Property

#End Region

#Region " Input Validation "

    ' Derived classes can override the default implementation of SupportsCustomValidation to display an extended property editor for custom validation.
    Public Overridable Function SupportsCustomValidation() As Boolean
        ' Returning False keeps OnKeyPress on the base path and lets ProcessInput accept any
        ' character that fits MaxLength without calling IsInputValid.
        Return False
    End Function


    ' Derived classes can override the default implementation of IsInputValid to perform custom validation of user input.
    Public Overridable Function IsInputValid(ByVal NextValue As String) As Boolean
        ' Receives the whole text as it would read after insertion (prefix, characters accepted so
        ' far, new character, suffix), not just the key.
        Return True
    End Function


    ''' <summary>
    ''' Applies CharacterCasing to one character, so IsInputValid and pasted text see the case that
    ''' will be stored.
    ''' </summary>
    Protected Function ConvertCase(ByVal Input As Char) As Char
        Select Case Me.CharacterCasing
            Case CharacterCasing.Lower : Return Char.ToLower(Input)
            Case CharacterCasing.Upper : Return Char.ToUpper(Input)
            Case Else : Return Input
        End Select
    End Function


    ''' <summary>
    ''' SelectionLength is unused here; for text "abcdef" with SelectionStart 2 the prefix is "ab".
    ''' </summary>
    Protected Function GetPrefix(ByVal Input As String, ByVal SelectionStart As Integer, ByVal SelectionLength As Integer) As String
        If String.IsNullOrEmpty(Input) Then Return String.Empty
        Return Input.Substring(0, SelectionStart)
    End Function


    ''' <summary>
    ''' Skips the selected characters, so they are left out of the candidate; "abcdef" with start 2
    ''' and length 2 gives "ef".
    ''' </summary>
    Protected Function GetSuffix(ByVal Input As String, ByVal SelectionStart As Integer, ByVal SelectionLength As Integer) As String
        If String.IsNullOrEmpty(Input) Then Return String.Empty
        Return Input.Substring(SelectionStart + SelectionLength)
    End Function


    ' Implements a low-level processing and update of input to this control; implements Copy and Paste actions.
    Private Function ProcessInput(ByVal Input As String, ByVal bUpdateControl As Boolean) As Boolean
        ' Feeds each character to the per-character overload, which edits Prefix, Accumulator and
        ' the selection in place. The result is True if any character was accepted. With
        ' bUpdateControl set, the accepted text replaces the selection, which Backspace may have
        ' widened. Empty input reports False.
        If String.IsNullOrEmpty(Input) Then Return False
        Dim Accumulator As String
        Dim SelectionStart As Integer
        Dim SelectionLength As Integer
        SelectionStart = Me.SelectionStart
        SelectionLength = MyBase.SelectionLength
        Dim Prefix As String
        Dim Suffix As String
        Prefix = GetPrefix(MyBase.Text, SelectionStart, SelectionLength)
        Accumulator = String.Empty
        Suffix = GetSuffix(MyBase.Text, SelectionStart, SelectionLength)


        For iIndex As Integer = 0 To Input.Length - 1
            ' The call sits left of OrElse, so every character is processed even after one was
            ' accepted; ProcessInput, the function's own return variable, holds the running
            ' result.
            ProcessInput = ProcessInput(Input(iIndex), Prefix, Accumulator, Suffix, SelectionStart, SelectionLength) OrElse ProcessInput
        Next

        ' For "abcdef", selection 2..4 and input "X", Backspace, "Y", the accumulator ends as "Y".
        ' Paste replaces "cd", giving "abYef", and the caret lands at 3.
        If ProcessInput AndAlso bUpdateControl Then
            ' The selection is restored before Paste because Backspace may have moved its start
            ' left over deleted prefix characters.
            Me.SelectionStart = SelectionStart
            MyBase.SelectionLength = SelectionLength
            Paste(Accumulator)
            Me.SelectionStart = SelectionStart + Accumulator.Length
            MyBase.SelectionLength = 0
        End If
    End Function


    ' Implements a low-level processing and update of input to this control; updates mask, prefix, accumulator, and suffix.
    Private Function ProcessInput(ByVal KeyChar As Char, ByRef Prefix As String, ByRef Accumulator As String, ByRef Suffix As String, ByRef SelectionStart As Integer, ByRef SelectionLength As Integer) As Boolean
        ' Backspace removes the last accepted character; otherwise it takes one prefix character
        ' by moving the selection start left and lengthening it. It reports success even at the
        ' start of the text, so OnKeyPress still passes it to the base.
        Select Case KeyChar
            Case Chr(Keys.Back)
                If (Accumulator.Length > 0) Then
                    Accumulator = Accumulator.Substring(0, Accumulator.Length - 1)
                    Return True
                ElseIf (Prefix.Length > 0) Then
                    SelectionStart -= 1
                    SelectionLength += 1
                    Prefix = Prefix.Substring(0, Prefix.Length - 1)
                    Return True
                Else
                    Return True
                End If
            ' Line breaks pass only when the box is multiline and accepts Return, and Tab only
            ' with AcceptsTab; those that pass still face the length and validation checks.
            Case Chr(Keys.LineFeed), Chr(Keys.Return)
                If Not ((MyBase.Multiline) AndAlso (MyBase.AcceptsReturn)) Then
                    Return False
                End If
            Case Chr(Keys.Tab)
                If Not (Me.AcceptsTab) Then
                    Return False
                End If
            Case Else
        End Select
        ' The new character is counted: with MaxLength 5, no selection and five characters
        ' present, 5+0+1+0 = 6 is refused. A MaxLength of zero turns the check off.
        If MyBase.MaxLength > 0 AndAlso Prefix.Length + Accumulator.Length + 1 + Suffix.Length > MyBase.MaxLength Then
            Return False
        End If

        KeyChar = Me.ConvertCase(KeyChar)

        '18771: If validation is not supported, accumulate the user-entry of this key-stroke
        If Not (Me.SupportsCustomValidation) Then
            Accumulator = Accumulator & KeyChar
            Return True
        End If

        '18771: If key-stroke is invalid, do not accumulate
        If Me.IsInputValid(Prefix & Accumulator & KeyChar & Suffix) Then
            Accumulator &= KeyChar
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region " Clipboard Support "

    Public Sub ProcessClipboard()
        ' Uses the shadowed Enabled, so a read-only or disabled box ignores pastes.
        If (Me.Enabled AndAlso Clipboard.ContainsText) Then
            Dim Input As String
            Input = Clipboard.GetText
            If Not (String.IsNullOrEmpty(Input)) Then ProcessInput(Input, True)
        End If
    End Sub

#End Region

#Region " Read-only Property Support (Fix: Improves on ReadOnly as much as possible"

    ''' <summary>
    ''' A multiline box stays enabled and uses ReadOnly, which keeps its text scrollable; a
    ''' single-line box uses Enabled. The unused flag is reset so GetEnabled sees a consistent pair.
    ''' </summary>
    Private Sub SetEnabled(ByVal bEnabled As Boolean)
        ' Add support for disabled read-only in a multi-line TextBox
        If (MyBase.Multiline) Then
            MyBase.Enabled = True
            MyBase.ReadOnly = Not bEnabled
        Else
            MyBase.ReadOnly = False
            MyBase.Enabled = bEnabled
        End If

        ' Add support for consistent background and foreground colors when disabled
        MyBase.BackColor = If(bEnabled, SystemColors.Window, SystemColors.Control)
        MyBase.ForeColor = If(bEnabled, SystemColors.WindowText, SystemColors.GrayText)
    End Sub

    Private Function GetEnabled() As Boolean
        ' Make 1.0 emulation consistent by hiding disabled state from hosting container
        Return (Not MyBase.ReadOnly) And (MyBase.Enabled)
    End Function

#End Region

#Region " Public Interface "

    ''' <summary>
    ''' Text that is only whitespace counts as no value.
    ''' </summary>
    Public Overridable Function HasNoValue() As Boolean
        If Text.Trim.Length > 0 Then Return False
        Return True
    End Function

#End Region

#Region " Protected Implementation "

    ''' <summary>
    ''' When the box holds text and is enabled, all of it is selected; in that case the base
    ''' handler, and so the GotFocus event, does not run.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        ' Select all text; if no text present then set focus to base control
        If Me.TextLength = 0 Then
            MyBase.OnGotFocus(e)
        ElseIf (Me.Enabled) Then
            Me.SelectionStart = 0
            Me.SelectionLength = Me.TextLength
        End If
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The Char widens to a one-character String, so the string overload runs with
        ' bUpdateControl False. It only decides; an accepted key is left for the base TextBox to
        ' insert.
        Try
            ' If this control is disabled or does not support validation, pass this key-stroke to the base implementation
            If Not ((Me.Enabled) AndAlso (Me.SupportsCustomValidation)) Then
                MyBase.OnKeyPress(e)
                Exit Sub
            End If

            '20643: If (this) key-stroke does not match the input mask, suppress this key-stroke
            e.Handled = Not ProcessInput(e.KeyChar, False)

        Catch ex As Exception
            ' Suppress errors while validating (this) key-stroke
            e.Handled = True
        End Try
        ' Runs after Handled is set, so KeyPress subscribers see the decision; an exception while
        ' deciding ends up as a suppressed key.
        MyBase.OnKeyPress(e)
    End Sub

    <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode), _
     SecurityPermission(SecurityAction.InheritanceDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Each handled shortcut returns True so the base does not process it again; paste keys go
        ' through ProcessClipboard so pasted text is filtered like typed text.
        Select Case keyData
            '18588 & 18586. Process CTRL+A to select all text 
            Case Keys.Control Or Keys.A
                Me.SelectAll()
                Return True

            Case Keys.Control Or Keys.V, Keys.Shift Or Keys.Insert
                ProcessClipboard()
                Return True
            Case Keys.Control Or Keys.C, Keys.Control Or Keys.Insert
                ' 20051: Process CTRL+C (and CTRL+INS) by copying to the system clipboard
                Me.Copy()
                Return True
            Case Keys.Control Or Keys.X, Keys.Shift Or Keys.Delete
                ' 20013: Process CTRL+X (and SHIFT+DEL) as a Cut.
                Me.Cut()
                Return True
            Case Keys.Control Or Keys.Delete
                ' 20052: Process CTRL+DEL as a Clear.
                ' 20853: Clear the entire contents of the text box.
                If (Me.Enabled) Then Me.Clear()
                ' The key is consumed even when the box is disabled and nothing is cleared.
                Return True
            '18587. Process CTRL+Z to Undo
            Case Keys.Control Or Keys.Z
                Me.Undo()
                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    ' Derived classes can override the default implementation of WndProc to perform custom processing of (system) messages targeting this control.
    Private Enum WindowsMessage As Integer
        ''' <summary>
        ''' 770 is the Windows WM_PASTE message number; trapping it covers pastes that arrive as
        ''' messages rather than as the keys above.
        ''' </summary>
        WM_PASTE = 770
    End Enum


    ''' <summary>
    ''' The message is not passed on, so the standard paste never runs and ProcessClipboard is the
    ''' only paste path.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = TextBoxControl.WindowsMessage.WM_PASTE Then
            ' Use default Paste command (Windows message) to trigger custom Paste handler
            Me.ProcessClipboard()
        Else
            MyBase.WndProc(m)
        End If
    End Sub

#End Region

End Class
