''' <summary>
''' A text box column that raises SetCellFormat before each cell is painted, so the form can choose
''' the cell's background. A numeric column shows its value with the column's Format.
''' </summary>
Public Class DataGridFormattableTextBoxColumn
    Inherits DataGridTextBoxColumn

    Public Event SetCellFormat As FormatCellEventHandler

    Private mColumn As Integer
    Private mIsNumeric As Boolean

    Public Sub New(ByVal column As Integer, ByVal isNumeric As Boolean)
        mColumn = column
        mIsNumeric = isNumeric
    End Sub

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        Dim e As New DataGridFormatCellEventArgs(mColumn, backBrush)
        RaiseEvent SetCellFormat(Me, e)

        Dim value As Object = Me.GetColumnValueAtRow(source, rowNum)
        Dim text As String = ""
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then
            If mIsNumeric AndAlso IsNumeric(value) Then
                text = CDec(value).ToString(Me.Format)
            Else
                text = value.ToString()
            End If
        End If

        g.FillRectangle(e.BackBrush, bounds)
        g.DrawString(text, Me.DataGridTableStyle.DataGrid.Font, foreBrush, RectangleF.op_Implicit(bounds))
    End Sub

End Class
