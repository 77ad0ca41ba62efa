Imports System.Windows.Forms

''' <summary>
''' Text box holding a decimal shown with a trailing literal percent sign. Typed and pasted input is
''' filtered so the text stays within MinValue..MaxValue. Text set from code is not checked.
''' </summary>
Public Class PercentControl
    Inherits TextBox

    ''' <summary>
    ''' The backslash makes % a literal, where an unescaped % would multiply by 100. So 12.5 is
    ''' shown as "12.5%" and 0 as "0%".
    ''' </summary>
    Private Const FORMSTRING As String = "####0.##\%"
    Private mFormatString As String = FORMSTRING
    ''' <summary>
    ''' The range is read on every typed or pasted character. Changing it does not re-check text
    ''' already in the box.
    ''' </summary>
    Private mMaxValue As Decimal = MAX
    Private mMinValue As Decimal = MIN

    Private Const MAX As Decimal = 1000
    Private Const MIN As Decimal = 0
    Private Const WM_PASTE As Integer = &H302

    <System.ComponentModel.DefaultValue(0.0F)> _
    <System.ComponentModel.Browsable(True)> _
    Public Property MinValue() As Decimal
        Get
            Return mMinValue
        End Get
        Set(ByVal Value As Decimal)
            mMinValue = Value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue(1000.0F)> _
    Public Property MaxValue() As Decimal
        Get
            Return mMaxValue
        End Get
        Set(ByVal Value As Decimal)
            mMaxValue = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(FORMSTRING)> _
    <System.ComponentModel.Browsable(True)> Public Property FormatString() As String
        Get
            Return mFormatString
        End Get
        Set(ByVal Value As String)
            mFormatString = Value
            ' Reparses the current text and rewrites it in the new format.
            MyBase.Text = Me.Value.ToString(mFormatString)
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property Value() As Decimal
        Get
            'Try to parse Decimal value from Value string of control,
            'casting to String just in case the Value is just numbers
            Dim valueStr As String = MyBase.Text
            ' A trailing % is stripped so the number parses. Any text that still fails to parse,
            ' including empty text, reads as 0.
            If valueStr.EndsWith("%") Then valueStr = valueStr.Substring(0, valueStr.Length - 1)
            Dim d As Decimal
            If Decimal.TryParse(valueStr, d) Then
                Return d
            Else
                Return 0.0
            End If
        End Get
        Set(ByVal Value As Decimal)
            ' There is no range check here, so code can set a value outside MinValue..MaxValue.
            MyBase.Text = Value.ToString(mFormatString)
        End Set
    End Property
    ''' <summary>
    ''' Assigning Text bypasses the character and range filter.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue(1)> _
    Public Shadows Property TextAlign() As HorizontalAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal Value As HorizontalAlignment)
            MyBase.TextAlign = Value
        End Set
    End Property

    Public Sub New()
        TextAlign = HorizontalAlignment.Right
        Me.MinValue = MIN
        Me.MaxValue = MAX
        ' The box starts out showing "0%".
        Me.Value = 0
    End Sub

    'The public interface on an instance of System.Windows.Forms.TextBox 
    'allows only a subset of the characters allowed to be typed into
    'the control directly by the user. Characters other than the set
    'allowed in the current SelectedMode will always throw an undocumented 
    'exception of type COMException if an attempt is made to insert them 
    'within the textbox if KeyPress() characters are canceled without other intervention. 
    'To intervene we override the WndProc() to intercept clipboard paste events.
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_PASTE is handled here instead of by the base class, so a paste goes through the same
        ' filter as typing. If the clipboard holds no text, the paste does nothing.
        Select Case m.Msg
            Case WM_PASTE
                If Clipboard.ContainsText Then
                    'Paste all clipboard text, client code decides how much is accepted
                    Dim s As String = Clipboard.GetText
                    InsertClipboard(s)
                End If
                Exit Select
            Case Else
                MyBase.WndProc(m)
                Exit Select
        End Select
    End Sub

    'Enforce allowable character set while the control is being edited by
    'overriding KeyPress()
    Private Sub PercentControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'Check to see if the character is allowed with SelectedMode being irrelevant
        'If its not then bail out, we handle it here...
        If Not (IsCharAllowed(e.KeyChar)) Then e.Handled = True

        'now we're just dealing with a bunch of allowables, eg. Backspace, CTRL+A, 
        'CTRL+C, CTRL_V, etc.              
        Select Case e.KeyChar
            ' Control keys fall through unhandled so the TextBox still processes them.
            Case Chr(1)
                '&H1 - CTRL+A

            Case Chr(3), Chr(22), Chr(24)
                'copy/insert clipboard functionality
                '&H3 - CTRL+C
                '&H16 - CTRL+V
                '&H18 - CTRL+X

            Case Chr(8)
                'let backspace through

            Case Else
                ' Every other key, including one already rejected above, is applied through
                ' InsertClipboard so the range check decides. Handled stops the TextBox from
                ' adding it a second time.
                InsertClipboard(e.KeyChar)
                e.Handled = True

        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the text as prefix, accepted characters, suffix and an optional %. With "12%" and
    ''' the caret before the %, typing 5 gives "125%" with the caret at 3, still before the %.
    ''' Typing another 5 would give 1255, above the default 1000, so it is dropped.
    ''' </summary>
    Private Sub InsertClipboard(ByVal sNew As String)
        'a little debugging code to will help you debug
        Dim sOrig As String = MyBase.Text

        'work out what the effect on the local string (what the underlying 
        'text property will look like after the insert) would have, how many 
        'characters being added
        Dim sNewChars As Integer = sNew.Length

        'The point in the local string where thee insertion point will be after 
        'the modification, and it's progenitor    
        Dim iInsertionPointRow As Integer = Me.SelectionStart
        Dim iInsertionPoint As Integer = iInsertionPointRow

        'the length of the selection (0 means you have just an insertion point),
        'if the selection is greater than 0 here it will be removed) so the insertion
        'point will point to the character that just follows it in the underlying string
        Dim iSLength As Integer = MyBase.SelectionLength
        'extract characters up-to-but-not-including the Selection point
        Dim s1 As String = MyBase.Text
        Dim sBeforeInsert As String = s1.Substring(0, iInsertionPointRow)

        Dim iBIC As Integer = sBeforeInsert.Length

        'extract characters just following the selection, and join with before
        Dim sAfterInsert As String = s1.Substring(iInsertionPointRow + iSLength)
        Dim iAIC As Integer = sAfterInsert.Length

        'Now we need to establish the number of characters following the
        'unrealised iInsertion point (in sAfterInsert ftm ) as we will want the 
        'selection point to be just before that when we are done
        Dim iAfterInsertPoint As Integer = s1.Length - iInsertionPointRow - iSLength

        Dim bWasAfterNumber As Boolean = False
        ' Pasting "50%" at the end keeps only "50". The % is added back once at the end.
        If sAfterInsert = "" And sNew.EndsWith("%") Then
            'NB: on entry sNew is not what you need to put in the final string,
            ' if you're inserting at EOS then you want all but the last character
            ' of sNew, so get rid. We'll put a % back in later
            sNew = sNew.Substring(0, sNew.Length - 1)
            'flag to system that a % char has existed after the number and 
            'we want to put it back
            bWasAfterNumber = True
        End If

        'sAfterInsert is now going to be a number so if it ends with % lop 
        'it off, it's just a plain number from now on.
        If sAfterInsert.EndsWith("%") Then
            sAfterInsert = sAfterInsert.Substring(0, sAfterInsert.Length - 1)
            'flag to system that a % char has existed after the number and 
            'we want to put it back
            bWasAfterNumber = True
        End If

        ' When the caret is after the % with nothing following, the % is taken out of the prefix
        ' so new digits go before it. For example, typing 5 at the end of "12%" gives "125%".
        If (sBeforeInsert.EndsWith("%") And sAfterInsert = "") Then
            'clipboard insert appears to be Before the % and there is no 
            ' number following, if the character just BEFORE this point (in 
            'sBeforeInsert) is the % then get rid of it as it will disappear 
            'when insertion takes place
            sBeforeInsert = sBeforeInsert.Substring(0, sBeforeInsert.Length - 1)
            'flag to system that a % char has existed after the number and 
            'we want to put it back
            bWasAfterNumber = True
        End If

        Dim d As Decimal

        'For IsCharAllowedAndInRange to work we need to filter out all
        'the % characters from the text to be inserted (sNew)
        For i As Integer = 0 To sNew.Length - 1
            ' Each character is tried against the text built so far, so one bad character is
            ' skipped and the rest still go in. Pasting "9999" into an empty box keeps "999". A %
            ' left inside sNew passes this check but fails the parse below.
            If IsCharAllowed(sNew(i)) Then
                'should we insert the character ? During the individual character test
                'we want don't want to have an unwanted % char in the string.
                Dim stest As String = sBeforeInsert & sNew(i) & sAfterInsert

                'and the unwanted decimal point
                If IsStringDecimalAndInRange(stest, d) Then
                    sBeforeInsert &= sNew(i)
                    iInsertionPointRow += 1
                End If
            End If
        Next

        'nothing was accepted, so leave the text and selection as they were
        If iInsertionPointRow = iInsertionPoint Then Return

        'OK, make the insertion by joining the bits up
        'from left to right
        MyBase.Text = sBeforeInsert & sAfterInsert & If(bWasAfterNumber, "%", "")

        'set the new insertion point in the new stringing, one before the %
        Me.SelectionStart = Text.Length - iAfterInsertPoint
    End Sub
    Private Function IsStringDecimalAndInRange(ByVal sIn As String, ByRef d As Decimal) As Boolean
        'if sIn ends with a . then add a 0 so it will parse properly to a decimal
        If sIn.EndsWith(".") Then
            ' Lets a trailing point be typed: "12." is tested as "12.0".
            sIn &= "0"
        End If
        If Decimal.TryParse(sIn, d) Then
            'its a proper decimal string, are we in Range ?
            If d > MaxValue Then
                Return False
            ElseIf d < MinValue Then
                Return False
            End If
        Else
            'no, cant make a decimal out of this
            Return False
        End If
        Return True
    End Function
    Private Function IsCharAllowed(ByVal c As Char, Optional ByVal PercentOK As Boolean = True) As Boolean
        'Check validity of key char within the context of SelectedMode.
        'PercentOK is used as we cant have two % signs (a phenomenal idea). If we 
        'are inserting some text that contains one as it is thrown on the clipboard
        'we need to extract it at an programatic level. PercentOK must be overidden (passed
        'as false) when we are doing this.
        Select Case c
            Case "%"
                'Percent sign (only one allowed)
                If Not PercentOK Then Return False
            Case Chr(1)
                '&H1 - CTRL+A
            Case Chr(3), Chr(22), Chr(24)
                'copy/insert clipboard functionality
                '&H3 - CTRL+C
                '&H16 - CTRL+V
                '&H18 - CTRL+X
            Case "0" To "9"
                'Numerals
            Case Chr(8)
                'useful stuff thats only available via KeyPress event args
                '&H8 Backspace
            Case "-"
                'minus - only permitted if MinValue is -ve
                If Me.MinValue >= 0 Then Return False
            Case "+"
                'Really OTT but the plus sign is acceptable in a decimal
            Case "."
                'Decimal point
            Case Else
                Return False
        End Select

        'Return True if none of the above occurred, as this should
        'allow all characters by default
        Return True
    End Function
    Private Sub PercentControl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Normalises the text on leaving. "12.3456" becomes "12.35%", and unparsable or empty text
        ' becomes "0%".
        Text = Format(Value, mFormatString)
    End Sub
End Class
