' A masked text box for a nine-digit code shown as 99999-9999; validating pads a five-digit entry
' to nine digits, and IsValid accepts only nine digits.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Class ZipControl
    Inherits MaskedTextBox

    Public Sub New()
        MyBase.New()
        Me.Mask = "99999-9999"
        ' Text then holds only the typed digits, so the length checks count neither the dash nor
        ' prompts.
        Me.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
    End Sub

    Private Sub ZipControl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        Dim TextMaskBak As MaskFormat
        If Me.TextMaskFormat <> MaskFormat.ExcludePromptAndLiterals Then
            TextMaskBak = Me.TextMaskFormat
            Me.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
        End If
        ' Five digits, e.g. 12345, become 123450000, displayed as 12345-0000.
        If Me.Text.Length = 5 Then
            Me.Text &= "0000"
        End If
        If Not IsNothing(TextMaskBak) Then
            Me.TextMaskFormat = TextMaskBak
        End If
    End Sub

    Public Function IsValid() As Boolean
        Dim TextMaskBak As MaskFormat = Me.TextMaskFormat
        If Me.TextMaskFormat <> MaskFormat.ExcludePromptAndLiterals Then
            Me.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
        End If
        Try
            ' Fewer than nine digits, e.g. an unvalidated 12345, returns False.
            If Me.Text.Trim.Length = 9 Then
                Return True
            End If
            Return False
        Finally
            ' Runs on both return paths, so the caller's format is always restored.
            Me.TextMaskFormat = TextMaskBak
        End Try
    End Function

End Class
End Namespace
