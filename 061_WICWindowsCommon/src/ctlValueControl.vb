' Text box for numbers whose allowed characters depend on FormatString: digits always, plus one
' '.' or '%' if the format contains one. Typed keys and pasted text go through the same KeyOK
' check. Validating parses the text, checks it against the limits and rewrites it in the format,
' raising DataError on failure. FormatString must be set before a '.' or '%' is typed or before
' non-blank text is validated.
Imports Wic.Common
Imports Wic.Security

Public Class ctlValueControl
    Inherits TextBox

    Private mFormatString As String
    Public MaxValue As Decimal = 9999999
    Public MinValue As Decimal = -9999999
    Public BlankOK As Boolean = True

    Public Event DataError()

    Public Sub New()
        MyBase.new()
    End Sub

    Public Property FormatString() As String
        Get
            Return mFormatString
        End Get
        Set(ByVal Value As String)
            mFormatString = Value
            Value = ""
        End Set
    End Property

    Private Const _
        WM_PASTE As Integer = &H302

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim ClipText As String

        Select Case m.Msg
            ' Paste is handled here rather than by the base text box, so clipboard text cannot
            ' bypass the key filter. With no text on the clipboard, a paste does nothing.
            Case WM_PASTE

                If Clipboard.ContainsText Then
                    'Get the contents.
                    ClipText = Clipboard.GetText()
                    'Insert these characters at the current cursor position.
                    InsertClipboard(ClipText)
                End If
            Case Else
                ' Pass this message on to the original TextBox WndProc to 
                ' handle everything else.
                MyBase.WndProc(m)
        End Select
    End Sub

    Private Function KeyOK(ByVal C As Char) As Boolean
        Select Case C
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                'The normal allowed keys

            Case "."
                If Me.Text.Contains(".") Then Return False
                If mFormatString.Contains(".") = False Then Return False

            Case "%"
                If Me.Text.Contains("%") Then Return False
                If mFormatString.Contains("%") = False Then Return False

            ' Backspace and three control characters pass through. Any other character, including
            ' '-' and ',', is rejected.
            Case ChrW(3), ControlChars.Back, ChrW(22), ChrW(24)

            Case Else
                Return False
        End Select
        Return True

    End Function

    Private Sub ctlValueControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If KeyOK(e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub InsertClipboard(ByVal sNew As String)
        Dim i As Integer
        Dim sKey As String
        Dim iLen As Integer = Me.SelectionLength
        Dim iStart As Integer = Me.SelectionStart
        Dim sStart As String
        Dim sEnd As String
        Dim s As String

        s = Me.Text
        sStart = Me.Text.Substring(0, Me.SelectionStart)
        ' The selection is removed first. Accepted characters are then added one at a time at the
        ' caret, each checked against the growing Text. Example: with "12", the caret at the end
        ' and format "0.00", pasting "3.4.5" gives "123.45", because the second '.' is dropped.
        sEnd = Me.Text.Substring(iStart + iLen)
        Me.SelectionLength = 0
        Me.Text = sStart + sEnd
        For i = 0 To sNew.Length - 1
            sKey = sNew.Substring(i, 1)
            If KeyOK(CChar(sKey)) Then
                sStart = sStart + sKey
                Me.Text = sStart + sEnd
                Me.SelectionStart = sStart.Length
            End If

        Next
    End Sub


    Public Sub ctlValueControl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
        ' e.Cancel is never set, so focus leaves even when the value fails; DataError handlers
        ' decide what happens next.
        If Me.FormatIfValidValue = False Then RaiseEvent DataError()
    End Sub


    ''' <summary>
    ''' Returns BlankOK for blank text and False for unparsable text or an out-of-range value; otherwise Text is
    ''' rewritten in mFormatString. The limits are exclusive, so with MaxValue 9999999 the value
    ''' 9999999 itself fails.
    ''' </summary>
    Public Function FormatIfValidValue() As Boolean
        Dim sKey As String
        Dim val As Integer
        Dim blah As Decimal

        sKey = Me.Text
        If sKey.Trim = "" Then Return Me.BlankOK
        If sKey = "" Then
            Return Me.BlankOK
        End If

        ' A '%' in the format takes precedence over '.'. The trailing '%' is dropped and the
        ' number divided by 100 for a format that multiplies it back, so "12.5%" with "0.0%" stays
        ' "12.5%". The limits are tested against the typed 12.5.
        If Me.mFormatString.Contains("%") Then
            sKey = sKey.TrimEnd()
            If sKey.EndsWith("%") Then sKey = sKey.Substring(0, sKey.Length - 1)

            If Decimal.TryParse(sKey, blah) AndAlso blah < MaxValue AndAlso blah > MinValue Then
                Me.Text = Format(blah / 100D, mFormatString)
            Else
                Return False
            End If

        ElseIf mFormatString.Contains(".") Then
            If Decimal.TryParse(sKey, blah) AndAlso blah < MaxValue AndAlso blah > MinValue Then
                Me.Text = Format(blah, mFormatString)
            Else
                Return False
            End If
        Else
            ' With neither '.' nor '%' in the format, the text must parse as an Integer, so
            ' numbers beyond the Int32 range fail here.
            If Integer.TryParse(sKey, val) AndAlso val < MaxValue AndAlso val > MinValue Then
                Me.Text = Format(val, mFormatString)
            Else
                Return False
            End If
        End If

        Return True
    End Function

End Class
