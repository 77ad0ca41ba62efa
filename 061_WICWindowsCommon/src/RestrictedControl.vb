' Text box that accepts only the characters in AllowedChars, which defaults to the ten digits.
' Typed keys are screened in KeyPress. TextChanged then strips anything that arrives another way,
' such as pasted or assigned text, and trims the result to MaxLength.
Option Strict Off
Option Explicit On

Public Class RestrictedControl
    'MY BASE CLAS IS A TEXTBOX
    Inherits TextBox

    Private mAllowedChars As String

    Public Sub New()
        mAllowedChars = "0123456789"
    End Sub

    <System.ComponentModel.Browsable(True)>
    Public Property AllowedChars() As String
        Get
            Return mAllowedChars
        End Get
        Set(ByVal value As String)
            mAllowedChars = value
        End Set
    End Property

    Private Sub RestrictedControl_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Codes 22, 24, 3 and 8 are Ctrl+V, Ctrl+X, Ctrl+C and Backspace. Their empty cases let
        ' them through untouched, so paste, cut, copy and delete still work. Pasted text is
        ' filtered afterwards in TextChanged.
        Select Case Convert.ToInt32(e.KeyChar)
            Case 22
            Case 24
            Case 3
            Case 8
            Case Else
                If (mAllowedChars.Contains(e.KeyChar) = False) Then
                    ' Marking the key as handled stops the text box from inserting the character.
                    e.Handled = True
                End If
        End Select
    End Sub

    Private Function IsStringAllowed(sIn As String) As Boolean
        'CHECKS FOR A LEGAL CHARACTER
        Dim i As Integer

        ' Returns False at the first character not in the allowed set. An empty string returns
        ' True.
        For i = 0 To sIn.Length - 1
            If (mAllowedChars.Contains(sIn.Substring(i, 1)) = False) Then
                Return False
            End If
        Next

        Return True
    End Function
    Private Function IsCharAllowed(s As String) As Boolean
        'CHECKS FOR A LEGAL CHARACTER
        If (mAllowedChars.Contains(s) = False) Then
            Return False
        End If
        Return True
    End Function

    Private Sub Me_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        'CLEAR OUT ILLEGAL CHARACTERS
        Dim i As Integer
        Dim sOriginal As String = Me.Text
        Dim sNew As String = ""

        For i = 0 To sOriginal.Length - 1
            If (IsCharAllowed(sOriginal(i)) = True) Then
                ' Disallowed characters are dropped and the rest are cut at MaxLength. For
                ' example, with MaxLength 3, pasting "1a2b34" leaves "123".
                If (sNew.Length < Me.MaxLength) Then sNew = sNew & sOriginal(i)
            End If
        Next

        ' Text is only reassigned when filtering changed it. The TextChanged this raises then
        ' finds nothing to remove, so the handler does not recurse again.
        If (sOriginal <> sNew) Then Me.Text = sNew

    End Sub
End Class
