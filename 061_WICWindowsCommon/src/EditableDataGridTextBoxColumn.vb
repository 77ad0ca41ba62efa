''' <summary>
''' DataGrid text column that is edited in place (unlike DataGridTextColumn); an empty value is
''' shown blank.
''' </summary>
Public Class EditableDataGridTextBoxColumn
    Inherits System.Windows.Forms.DataGridTextBoxColumn

    Public Sub New()
        MyBase.New()
        Me.NullText = String.Empty
    End Sub

End Class
