''' <summary>
''' Text column of the row-selecting WIC DataGrid: shows the formatted value and opens no edit box
''' when a cell is clicked, so a click selects the row.
''' </summary>
Public Class DataGridTextColumn
    Inherits System.Windows.Forms.DataGridTextBoxColumn

    Protected Overloads Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
        ' No edit box: the cell stays as painted.
    End Sub

End Class
