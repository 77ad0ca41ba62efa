''' <summary>
''' A TextBox that sends every typed or pasted character through InsertClipboard, so the text stays
''' a decimal between MinValue and MaxValue, with at most one trailing percent sign.
''' </summary>
Public Class DecimalControl
    Inherits System.Windows.Forms.TextBox
    Private mFormatString As String = "####0.##"
    Private mMaxValue As Decimal = Int32.MaxValue
    Private mMinValue As Decimal = Int32.MinValue

    Public Sub New()
        TextAlign = HorizontalAlignment.Right
    End Sub

    <System.ComponentModel.Browsable(True)> Public Property MinValue() As Decimal
        Get
            Return mMinValue
        End Get
        Set(ByVal value As Decimal)
            mMinValue = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> Public Property MaxValue() As Decimal
        Get
            Return mMaxValue
        End Get
        Set(ByVal value As Decimal)
            mMaxValue = value
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> Public Property FormatString() As String
        Get
            Return mFormatString
        End Get
        Set(ByVal value As String)
            mFormatString = value
            ' MaxLength follows the format length; "####0.##" gives 8. Once the text outside the
            ' selection is longer than this, InsertClipboard refuses any further input.
            Me.MaxLength = mFormatString.Length
        End Set
    End Property
    Private Function ConvertKeyDataToString(ByVal keydata As Keys) As String
        Select Case keydata
            Case Keys.OemPeriod : Return "."
            Case Keys.Decimal : Return "."
            Case Keys.OemMinus : Return "-"
            Case Keys.Oemplus : Return "+"
        End Select

        Dim kc As New KeysConverter
        Dim s As String = kc.ConvertToString(keydata)
        Return s


    End Function

    Private Function IsStringAllowed(ByVal sIn As String) As Boolean
        Dim d As Decimal
        If Decimal.TryParse(sIn, d) Then
            If d > mMaxValue Then
                Return False
            End If
            If d < mMinValue Then
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function

    Public Overrides Property Text() As String
        Get
            ' convert value to decimal, and return as formatted string.
            ' Note that the text could contain at % sign on the end, which
            ' is removed before converting.  Either way, the format should strip
            ' out the percent sign.
            Dim TempDecimal As Decimal
            ' Text that fails to parse, including an empty box, is read back as 0 formatted, which
            ' is "0".
            Decimal.TryParse(MyBase.Text.TrimEnd("%"c), TempDecimal)
            Dim strOut As String = TempDecimal.ToString(mFormatString)
            Return strOut
        End Get
        Set(ByVal Value As String)
            Dim d As Decimal
            ' Values that do not parse or fall outside the range are ignored without error.
            ' Accepted values are stored formatted, so 3.456 becomes "3.46".
            If IsStringDecimalAndInRange(Value, d) Then
                MyBase.Text = d.ToString(mFormatString)
            End If
        End Set
    End Property

    Const WM_PASTE As Integer = &H302
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)


        ' Paste is taken over completely and the base handler never sees it, so pasted text gets
        ' the same filtering as typed keys. A clipboard without text pastes nothing.
        Select Case (m.Msg)
            Case WM_PASTE
                If Clipboard.ContainsText Then
                    Dim sText As String = Clipboard.GetText()
                    InsertClipboard(sText)
                End If
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    Private Sub DecimalControl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try

            ' Ctrl-A, Ctrl-C, Ctrl-V, Ctrl-X and backspace leave by Exit Sub and get default
            ' handling. Every other character is marked handled, so only InsertClipboard can
            ' change the text.
            If Not IsCharAllowed(e.KeyChar, True) Then
                e.Handled = True
                Exit Sub
            End If
            Select Case e.KeyChar
                Case Chr(1) : Exit Sub      'ctrl-a
                Case Chr(3) : Exit Sub      'ctrl-c
                Case Chr(22) : Exit Sub     'ctrl-v
                Case Chr(24) : Exit Sub     'ctrl-x
                Case Chr(Keys.Back) : Exit Sub
                Case Else
                    InsertClipboard(e.KeyChar)
                    e.Handled = True
            End Select
        Catch ex As System.Exception
            MsgBox("KeyPress Error in Decimal Control" & vbNewLine & vbNewLine & ex.ToString)
        End Try

    End Sub
    Private Sub InsertClipboard(ByVal sNew As String)
        ' 
        ' Request to insert possible multiple characters in the text box.
        ' This could be from the clipboard via ctrl-v, or keypress.

        Dim bPercent As Boolean                 ' True if caller specified a percent (inserted to ensure full voucher nbr)
        Dim d As Decimal                        ' simulated pre-pend or post-concat new string
        Dim nOldLen As Integer
        Dim nNewLen As Integer
        Dim nP0 As Int32                        ' first part of string, converted
        Dim nP1 As Integer                      ' if converting p0, need to be able to add
        Dim nP2 As Int32                        ' second part of string, converted
        Dim nP3 As Integer                      ' remainder of string. If p0 changes, need to know how to add this back
        Dim sPart0 As String
        Dim sPart1 As String                    ' second part of string
        Dim sCalc As String
        Dim sAdd As String                      ' string to add if validates
        Dim iLen As Integer                     ' position in p3 measured from right side of original text

        'cache values from property
        Dim sOld As String = MyBase.Text        ' text prior to insert
        nNewLen = sNew.Length

        'Get caret position
        nP0 = SelectionStart                    ' First part of string start index
        nP1 = SelectionLength                   ' Second part of string start index
        nOldLen = nP0

        ' Get string before and after insertion point. If the user
        ' has selected a range of text to be replaced, this selection
        ' will be reflected in p1 & p3 (length of p1), and p2 will be
        ' empty
        sPart0 = sOld.Substring(0, nP0)
        nP0 = sPart0.Length
        sPart1 = sOld.Substring(nP0 + nP1)
        nP2 = sPart1.Length
        ' This is the number of characters after the selection. The caret is restored at that
        ' distance from the end, so inserting "9" after "1" in "123.45" gives "1923.45" with the
        ' caret at 2.
        iLen = sOld.Length - nP0 - nP1          ' Get end of string in case cursor moves
        bPercent = False

        ' The calling program should never permit two decimal points
        ' but no harm here in ignoring them. The must, however, obey
        ' the max length property which was set to ensure room for a
        ' single decimal point and two decimal positions.
        If MyBase.Text.Length - nP1 > MyBase.MaxLength Then Exit Sub

        ' If no extra characters to append and request has a percent
        If sPart1 = "" And sNew.EndsWith("%") Then                  ' End of string and pasted percent terminal character
            ' A trailing % in inserted text is removed before filtering and added back once at the
            ' end. This only happens when inserting at the end of the text.
            sNew = sNew.Substring(0, sNew.Length - 1)
            bPercent = True
        End If

        ' If trying to continue a partial that had a percent in it:
        If sPart1.EndsWith("%") Then
            ' A percent sign after the caret is kept and moved to the very end.
            sPart1 = sPart1.Substring(0, sPart1.Length - 1)
            bPercent = True
        End If

        ' If we are at end of partial and previous had a percent sign,
        ' drop it inasmuch as we will add a new one to the new result.
        If sPart0.EndsWith("%") And sPart1 = "" Then
            ' A percent sign just before the caret at the end is removed so new digits go before
            ' it.
            sPart0 = sPart0.Substring(0, sPart0.Length - 1)
            bPercent = True
        End If

        ' The caller may have passed a large chunk from a copy
        ' lets sift through it character by character
        For nIndex As Integer = 0 To sNew.Length - 1
            ' Each character is tested against the whole candidate text and is dropped on its own
            ' if it fails. With MaxValue 100, pasting "250" into an empty box leaves "25".
            If IsCharAllowed(sNew(nIndex), True) Then
                sCalc = sPart0 & sNew(nIndex) & sPart1
                If IsStringDecimalAndInRange(sCalc, d) Then         ' only add if part of allowed range
                    sPart0 += sNew(nIndex)
                    nP0 += 1
                End If
            End If
        Next
        ' The percent sign, if any, is always last and appears only once.
        MyBase.Text = sPart0 & sPart1 & If(bPercent, "%", "")       ' Prior Single TB set

        SelectionStart = MyBase.Text.Length - iLen
    End Sub
    Private Function IsStringDecimalAndInRange(ByVal sIn As String, ByRef d As Decimal) As Boolean
        ' Appends "0" so that text ending in a point, such as "12.", is checked as "12.0" and can
        ' be typed.
        If sIn.EndsWith(".") Then            ' this occurs just after button is clicked.
            sIn += "0"
        End If
        If Decimal.TryParse(sIn, d) Then
            If d > mMaxValue Then
                Return False
            End If
            If d < mMinValue Then
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function
    Private Function IsCharAllowed(ByVal c As Char, Optional ByVal PercentOK As Boolean = True) As Boolean
        ' Return true if the character is legal
        Select Case c
            Case Chr(1) : Return True       'ctrl-a
            Case Chr(3) : Return True       'ctrl-c
            Case Chr(22) : Return True      'ctrl-v
            Case Chr(24) : Return True      'ctrl-x
            Case Chr(Keys.Back) : Return True
            ' A percent sign is refused here. It gets in only through the trailing-percent
            ' handling in InsertClipboard.
            Case "%"c
                Return False
            Case ".", "+" : Return True
            Case "-"
                ' A minus sign is allowed only when MinValue is negative; a plus sign is always
                ' allowed.
                If MinValue < 0 Then Return True
                Return False

            Case "0"c To "9"c : Return True
            Case Else
                Return False

        End Select

    End Function
End Class
