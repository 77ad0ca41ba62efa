''' <summary>
''' A radio button whose CheckedChanged event can be muted: while SendCheckedChangedEvent is False
''' the checked state still changes but the base raiser is skipped, so subscribers hear nothing.
''' </summary>
Public Class PreventRadioButtonChecked
    Inherits System.Windows.Forms.RadioButton

    Private mFireCheckedChanged As Boolean = True

    Public WriteOnly Property SendCheckedChangedEvent() As Boolean
        Set(ByVal Value As Boolean)
            mFireCheckedChanged = Value
        End Set
    End Property
    Protected Overrides Sub OnCheckedChanged(ByVal args As System.EventArgs)
        If mFireCheckedChanged Then
            MyBase.OnCheckedChanged(args)
        End If
    End Sub

End Class
