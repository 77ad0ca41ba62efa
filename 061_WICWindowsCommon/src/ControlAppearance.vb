''' <summary>
''' The look the WIC editors share: while disabled their text is the light gray the masked edit
''' control uses (InactiveCaptionText), enabled it is the window text color.
''' </summary>
Public NotInheritable Class ControlAppearance

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Keeps the control's text color in step with its Enabled state.
    ''' </summary>
    Public Shared Sub SetHandlers(ByVal control As Control)
        AddHandler control.EnabledChanged, AddressOf Control_EnabledChanged
    End Sub

    Private Shared Sub Control_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim control As Control = DirectCast(sender, Control)
        control.ForeColor = If(control.Enabled, SystemColors.WindowText, SystemColors.InactiveCaptionText)
    End Sub

End Class
