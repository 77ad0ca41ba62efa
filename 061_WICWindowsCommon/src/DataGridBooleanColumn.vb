''' <summary>
''' DataGrid check box column painted on a fixed background color (e.g. light gray for read-only
''' columns).
''' </summary>
Public Class DataGridBooleanColumn
    Inherits System.Windows.Forms.DataGridBoolColumn

    Private ReadOnly mBackColor As Color

    Public Sub New(ByVal backColor As Color)
        MyBase.New()
        mBackColor = backColor
    End Sub

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        Using brush As New SolidBrush(mBackColor)
            MyBase.Paint(g, bounds, source, rowNum, brush, foreBrush, alignToRight)
        End Using
    End Sub

End Class
