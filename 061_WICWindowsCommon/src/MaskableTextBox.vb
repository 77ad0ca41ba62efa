''' <summary>
''' Restricts a text box's input to a regular expression. Setting either Pattern or PatternOptions
''' rebuilds the cached Regex from both values, so they can be set in any order, and a Nothing or
''' empty pattern clears it. With no Regex, SupportsCustomValidation reports False and IsInputValid
''' accepts any value. Otherwise a proposed next value passes when the Regex finds a match anywhere
''' in it, so an unanchored pattern also accepts values with extra text around the match.
''' </summary>
Public Class MaskableTextBox
    Inherits TextBoxControl

    Private mPattern As String
    Public Property Pattern() As String
        Get
            Return mPattern
        End Get
        Set(ByVal Value As String)
            Me.mPattern = Value
            If Me.mPattern Is Nothing OrElse Me.mPattern.Length = 0 Then
                Me.mRegEx = Nothing
                Return
            End If
            Me.mRegEx = New System.Text.RegularExpressions.Regex(Me.mPattern, Me.mPatternOptions)
        End Set
    End Property

    Private mPatternOptions As System.Text.RegularExpressions.RegexOptions
    Public Property PatternOptions() As System.Text.RegularExpressions.RegexOptions
        Get
            Return mPatternOptions
        End Get
        Set(ByVal Value As System.Text.RegularExpressions.RegexOptions)
            Me.mPatternOptions = Value
            If Me.mPattern Is Nothing OrElse Me.mPattern.Length = 0 Then
                Me.mRegEx = Nothing
                Return
            End If
            Me.mRegEx = New System.Text.RegularExpressions.Regex(Me.mPattern, Me.mPatternOptions)
        End Set
    End Property

    Private mRegEx As System.Text.RegularExpressions.Regex

    Public Overrides Function SupportsCustomValidation() As Boolean
        Return (Not Me.mRegEx Is Nothing)
    End Function

    Public Overrides Function IsInputValid(ByVal NextValue As String) As Boolean
        Return Me.mRegEx Is Nothing OrElse Me.mRegEx.IsMatch(NextValue)
    End Function

End Class
