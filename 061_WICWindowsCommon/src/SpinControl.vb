''' <summary>
''' A NumericUpDown that filters typed and pasted characters before they reach its inner text box.
''' Each key press goes through the per-character ProcessInput. That method builds the would-be text
''' from three parts: the text before the selection, the characters accepted so far, and the text
''' after the selection. It then asks IsInputValid whether that candidate fits ThousandsSeparator,
''' DecimalPlaces, Minimum and Maximum. Paste shortcuts run clipboard text through the same filter
''' and write only the accepted characters over the selection. OnTextBoxTextChanged undoes text that
''' arrives invalid by another route. The inner TextBoxBase is found among the child controls and
''' cached, and every wrapper property falls back to 0 or an empty string when there is none.
''' </summary>
Public Class SpinControl
  Inherits NumericUpDown

  Private Delegate Sub SetPropertyValueDelegate(ByVal Name As Object, ByVal Value As Object)
  Private Delegate Function GetPropertyValueDelegate(ByVal Name As String) As Object

#Region "WinForms"

  Private Enum WindowsMessage As Integer
    WM_PASTE = &H302
  End Enum

#End Region

  ''' <summary>
  ''' Filled by the TextBoxBase property on its first successful lookup and reused from then on.
  ''' </summary>
  Private mTextBoxBase As TextBoxBase

  Public Sub New()
    MyBase.New()
    If Not (TextBoxBase Is Nothing) Then
      ' MaxLength 0 leaves the inner box unlimited, and the length check in the per-character
      ' ProcessInput is also skipped while MaxLength is 0.
      TextBoxBase.MaxLength = 0 'do not change this!
    End If
  End Sub

#Region "Private / Protected - Textbox"

  Private ReadOnly Property TextBoxBase() As TextBoxBase
    Get
      ' The scan repeats on every call until a box is found. The loop does not stop early, so if
      ' there are several TextBoxBase children the last one is kept.
      If mTextBoxBase Is Nothing Then
        Dim nIndex As Integer
        For nIndex = 0 To Me.Controls.Count - 1
          If TypeOf Controls(nIndex) Is TextBoxBase Then
            mTextBoxBase = CType(Me.Controls(nIndex), TextBoxBase)
          End If
        Next
      End If
      Return mTextBoxBase
    End Get
  End Property

#End Region

#Region "Public - Textbox"

  <System.ComponentModel.Bindable(False)> _
  <System.ComponentModel.Description("Gets the length of text in the control.")> _
  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property TextLength() As Integer
    Get
      If Not (TextBoxBase Is Nothing) Then
        Return TextBoxBase.TextLength
      End If
      Return 0
    End Get
  End Property

  <System.ComponentModel.Bindable(False)> _
  <System.ComponentModel.Description("Gets or sets the starting point of text selected in the text box.")> _
  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property SelectionStart() As Integer
    Get
      If Not (TextBoxBase Is Nothing) Then
        Return TextBoxBase.SelectionStart
      End If
      Return 0
    End Get
    Set(ByVal value As Integer)
      If Not (TextBoxBase Is Nothing) Then
        TextBoxBase.SelectionStart = value
      End If
    End Set
  End Property

  <System.ComponentModel.Bindable(False)> _
  <System.ComponentModel.Description("Gets or sets the number of characters selected in the text box.")> _
  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property SelectionLength() As Integer
    Get
      If Not (TextBoxBase Is Nothing) Then
        Return TextBoxBase.SelectionLength
      End If
      Return 0
    End Get
    Set(ByVal value As Integer)
      If Not (TextBoxBase Is Nothing) Then
        TextBoxBase.SelectionLength = value
      End If
    End Set
  End Property

  <System.ComponentModel.DefaultValue(0)> _
  <System.ComponentModel.Description("Gets or sets the maximum number of characters the user can type or paste into the text box control.")> _
  Public Property MaxLength() As Integer
    Get
      If Not (TextBoxBase Is Nothing) Then
        Return TextBoxBase.MaxLength
      End If
      Return 0
    End Get
    Set(ByVal value As Integer)
      If Not (TextBoxBase Is Nothing) Then
        TextBoxBase.MaxLength = value
      End If
    End Set
  End Property

  <System.ComponentModel.Bindable(False)> _
  <System.ComponentModel.Description("Gets or sets a value indicating the currently selected text in the control.")> _
  <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property SelectedText() As String
    Get
      If Not (TextBoxBase Is Nothing) Then
        Return TextBoxBase.SelectedText
      End If
      Return String.Empty
    End Get
    Set(ByVal value As String)
      If Not (TextBoxBase Is Nothing) Then
        TextBoxBase.SelectedText = value
      End If
    End Set
  End Property

#End Region

#Region "Public - NumericUpDown"

  ''' <summary>
  ''' Decides whether a whole candidate text is acceptable so far. Partial entries that more typing
  ''' could complete are allowed, so checks only reject text that no further digit can repair.
  ''' </summary>
  Public Overridable Function IsInputValid(ByVal NextValue As String) As Boolean
    If String.IsNullOrEmpty(NextValue) Then
      ' Empty text is accepted so the user can clear the box completely.
      Return True
    End If

    ' Only the literal ',' and '.' characters are examined here; CDec below does the actual parse.
    Dim nValueComma As Integer = NextValue.IndexOf(",")
    Dim nValuePeriod As Integer = NextValue.IndexOf(".")
    If Not (ThousandsSeparator) AndAlso 0 <= nValueComma Then
      Return False
    End If
    If DecimalPlaces = 0 AndAlso 0 <= nValuePeriod Then
      Return False
    End If
    ' A lone '.' cannot be parsed, but it is the start of a fraction such as ".5", so it is let
    ' through when decimals are allowed.
    If DecimalPlaces > 0 AndAlso NextValue = "." Then
      Return True
    End If
    ' A lone "-" is accepted for the same reason when negative values are in range.
    If Minimum < 0 AndAlso NextValue = "-" Then
      Return True
    End If
    If DecimalPlaces > 0 AndAlso 0 <= nValuePeriod Then
      ' The characters after the period must not exceed DecimalPlaces. With DecimalPlaces 2,
      ' "1.234" gives 5 - 1 = 4 > 3 and is rejected, while "1.23" gives 4 - 1 = 3 and passes.
      If NextValue.Length - nValuePeriod > DecimalPlaces + 1 Then
        Return False
      End If
    End If
    ' Any text that CDec cannot convert is rejected, as is a value that further digits cannot bring
    ' into range: a positive one above Maximum or a negative one below Minimum.
    Try 'test using NumericUpDown range
      Dim dValue As Decimal = CDec(NextValue)
      ' Positives are checked only against Maximum and negatives only against Minimum. With
      ' Minimum 10, "5" passes on the way to "55"; with Maximum 100, "150" fails.
      If (dValue >= 0 AndAlso Maximum < dValue) OrElse (dValue < 0 AndAlso dValue < Minimum) Then
        Return False
      End If
    Catch ex As Exception
      Return False
    End Try
    Return True
  End Function

#End Region

#Region "Protected - NumericUpDown"

  ''' <summary>
  ''' Feeds every character of Input through the per-character overload, sharing one
  ''' prefix/accumulator/suffix state taken from the current selection. It returns True when any
  ''' character was accepted, including a backspace. With bUpdateControl set, the accepted
  ''' characters replace the selection in one write.
  ''' </summary>
  Private Function ProcessInput(ByVal Input As String, ByVal bUpdateControl As Boolean) As Boolean
    If String.IsNullOrEmpty(Input) Then
      Return False
    End If

    Dim bChanged As Boolean
    Dim nIndex As Integer
    Dim sPrefixNew As String
    Dim sSuffixNew As String
    Dim sAccumulatorNew As String

    Dim nSelectionStart As Integer = Me.SelectionStart
    Dim nSelectionLength As Integer = Me.SelectionLength
    sPrefixNew = Me.GetPrefix(Me.Text, nSelectionStart, nSelectionLength)
    sAccumulatorNew = String.Empty
    sSuffixNew = Me.GetSuffix(Me.Text, nSelectionStart, nSelectionLength)

    For nIndex = 0 To Input.Length - 1
      ' Or rather than OrElse, so later characters are still processed after one has been
      ' accepted.
      bChanged = bChanged Or ProcessInput(Input.Chars(nIndex), sPrefixNew, sAccumulatorNew, sSuffixNew, nSelectionStart, nSelectionLength)
    Next

    If bChanged Then
      If bUpdateControl Then
        ' The selection is re-applied first because backspaces may have widened it to the left, so
        ' SelectedText replaces exactly the range the filter assumed. Example: text "123",
        ' selection at 1 with length 1, pasting "45" gives "1453" with the caret at 3.
        Me.SelectionStart = nSelectionStart
        Me.SelectionLength = nSelectionLength

        If Not (TextBoxBase Is Nothing) Then
          Me.SelectedText = sAccumulatorNew
          Me.SelectionStart = nSelectionStart + sAccumulatorNew.Length
          Me.SelectionLength = 0
        End If
      End If
    End If

    Return bChanged
  End Function

  ''' <summary>
  ''' Returns the text before the selection. Empty input gives an empty string whatever the start,
  ''' and a start beyond the text length makes Substring throw.
  ''' </summary>
  Protected Function GetPrefix(ByVal Input As String, ByVal SelectionStart As Integer, ByVal SelectionLength As Integer) As String
    If String.IsNullOrEmpty(Input) Then
      Return String.Empty
    End If
    Return Input.Substring(0, SelectionStart)
  End Function

  ''' <summary>
  ''' Returns the text after the selected range; an empty input gives an empty string.
  ''' </summary>
  Protected Function GetSuffix(ByVal Input As String, ByVal SelectionStart As Integer, ByVal SelectionLength As Integer) As String
    If String.IsNullOrEmpty(Input) Then
      Return String.Empty
    End If
    Return Input.Substring(SelectionStart + SelectionLength)
  End Function

  ''' <summary>
  ''' Applies one character to the ByRef state and returns whether it counts as accepted. Rejected
  ''' characters leave the state untouched.
  ''' </summary>
  Private Function ProcessInput(ByVal KeyChar As Char, ByRef Prefix As String, ByRef Accumulator As String, ByRef Suffix As String, ByRef SelectionStart As Integer, ByRef SelectionLength As Integer) As Boolean
    Select Case KeyChar
      Case ControlChars.Back
        ' Backspace first removes the last accepted character. Only when none is left does it
        ' reach into the prefix.
        If Accumulator.Length > 0 Then
          Accumulator = Accumulator.Substring(0, Accumulator.Length - 1)
          Return True
        ElseIf Prefix.Length > 0 Then
          ' Widening the selection one character to the left makes the final replacement delete
          ' that character. Example: prefix "12" with start 2 and length 0 becomes start 1, length
          ' 1 and prefix "1", so "2" is overwritten.
          SelectionStart -= 1
          SelectionLength += 1
          Prefix = Prefix.Substring(0, Prefix.Length - 1)
          Return True
        Else
          ' Backspace with nothing to delete still returns True, so it is not marked handled and
          ' reaches the normal key handling.
          Return True
        End If
      Case Else
        ' Only digits, '-' and '.' can be typed or pasted; every other character, comma included,
        ' is refused here.
        If Not ("-0123456789.".Contains(KeyChar)) Then
          Return False
        End If
        If KeyChar = "-" And Minimum >= 0 Then
          Return False
        End If
        If KeyChar = "." And DecimalPlaces = 0 Then
          Return False
        End If
        ' The +1 counts the new character. With MaxLength 3 and prefix "12", a third digit makes 3
        ' and passes, while a fourth makes 4 and is refused.
        If MaxLength > 0 AndAlso Prefix.Length + Accumulator.Length + 1 + Suffix.Length > MaxLength Then
          Return False
        End If
        ' The candidate is the full text as it would read with this character inserted after the
        ' previously accepted ones.
        If IsInputValid(Prefix & Accumulator & KeyChar & Suffix) Then
          Accumulator &= KeyChar
          Return True
        End If
        Return False
    End Select
  End Function

#End Region

#Region "Public - Clipboard"

  ''' <summary>
  ''' Does nothing when the control is disabled or the clipboard holds no text. Otherwise the
  ''' accepted characters are written over the current selection.
  ''' </summary>
  Public Sub ProcessClipboard()
    If Me.Enabled AndAlso Clipboard.ContainsText Then
      Dim sClipboardData As String = Clipboard.GetText
      If Not (String.IsNullOrEmpty(sClipboardData)) Then
        ProcessInput(sClipboardData, True)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The base handler runs only when the box is empty. When the box has text and is enabled, all of
  ''' it is selected instead, and base GotFocus processing is skipped.
  ''' </summary>
  Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
    If Me.TextLength = 0 Then
      MyBase.OnGotFocus(e)
    ElseIf Me.Enabled Then
      Me.SelectionStart = 0
      Me.SelectionLength = Me.TextLength
    End If
  End Sub

#End Region

  Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Try
      If Not (Me.Enabled) Then
        MyBase.OnKeyPress(e)
        Return
      End If
      ' bUpdateControl is False, so nothing is written here. An accepted key stays unhandled and
      ' the normal key handling inserts it; a rejected key is marked handled.
      e.Handled = Not (ProcessInput(e.KeyChar, False))
    Catch ex As Exception
      ' Any exception during filtering rejects the key instead of letting it through.
      e.Handled = True
    End Try
    MyBase.OnKeyPress(e)
  End Sub

  <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode), _
   System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.InheritanceDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
  Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
    ' Editing shortcuts act directly on the inner box, and returning True stops further processing
    ' of the key. Paste is routed through the filter, and without an inner box every key goes to
    ' the base.
    If TextBoxBase IsNot Nothing Then
      Select Case keyData
        Case Keys.Control Or Keys.A
          TextBoxBase.SelectAll()
          Return True
        Case Keys.Control Or Keys.V, Keys.Shift Or Keys.Insert
          ProcessClipboard()
          Return True
        Case Keys.Control Or Keys.C, Keys.Control Or Keys.Insert
          TextBoxBase.Copy()
          Return True
        Case Keys.Control Or Keys.X, Keys.Shift Or Keys.Delete
          TextBoxBase.Cut()
          Return True
        Case Keys.Control Or Keys.Delete
          TextBoxBase.Clear()
          Return True
        Case Keys.Control Or Keys.Z
          TextBoxBase.Undo()
          Return True
      End Select
    End If
    Return MyBase.ProcessCmdKey(msg, keyData)
  End Function

  ''' <summary>
  ''' When text arrives invalid by another route, the change is undone and, if the change added
  ''' text, the clipboard is re-applied through the filter. The base event fires only for valid text.
  ''' </summary>
  Protected Overrides Sub OnTextBoxTextChanged(ByVal source As Object, ByVal e As System.EventArgs)
    Dim bValid As Boolean = True
    If Not (TextBoxBase Is Nothing) Then
      If Not (IsInputValid(TextBoxBase.Text)) Then
        bValid = False
        Dim sRejected As String = TextBoxBase.Text
        Try
          SuspendLayout()
          TextBoxBase.SuspendLayout()
          ' Undo is expected to restore the text from before the invalid change, and the length
          ' comparison below depends on that restored text.
          TextBoxBase.Undo()
          ' Only a change that added text can have come from a paste.
          If TextBoxBase.Text.Length < sRejected.Length Then
            ProcessClipboard()
          End If
        Finally
          TextBoxBase.ResumeLayout()
          ResumeLayout()
        End Try
      End If
    End If
    If bValid Then
      ' Skipping the base call for invalid text keeps the rejected value from being passed on as a
      ' text change.
      MyBase.OnTextBoxTextChanged(source, e)
    End If
  End Sub

End Class
