Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Key filter for names: the keys IsAlphanumeric or IsSpecialChar accepts (backspace, space,
        ''' letters, digits and '#', '&amp;', apostrophe, comma, hyphen, period, slash).
        ''' </summary>
        Public Shared Function IsAlphaNumericAndSpecialChar(ByVal keyAscii As Integer) As Boolean
            Return IsAlphanumeric(keyAscii) OrElse IsSpecialChar(keyAscii)
        End Function

        ''' <summary>
        ''' Empties a list box before it is bound again: no data source, no items.
        ''' </summary>
        Public Shared Sub ClearListBox(ByVal control As System.Windows.Forms.ListBox)
            If control Is Nothing Then Return
            control.DataSource = Nothing
            control.Items.Clear()
        End Sub

        ''' <summary>
        ''' The text a combo box shows for its selected item; an empty string when none is selected.
        ''' </summary>
        Public Shared Function GetSelectedText(ByVal control As System.Windows.Forms.ComboBox) As String
            If control Is Nothing OrElse control.SelectedIndex < 0 Then Return String.Empty
            Return control.GetItemText(control.SelectedItem)
        End Function

    End Class

End Namespace
