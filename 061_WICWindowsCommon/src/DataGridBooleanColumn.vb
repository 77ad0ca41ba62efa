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
        ' The box is drawn again from the row's own value: Mono's column draws its first row from an edit state that
        ' a read-only column never has, so a first row holding True showed unchecked.
        Dim size As Size = GetPreferredSize(g, Nothing)
        Dim box As New Rectangle(bounds.X + (bounds.Width - size.Width - 2) \ 2, bounds.Y + (bounds.Height - size.Height - 2) \ 2, size.Width - 2, size.Height - 2)
        ControlPaint.DrawCheckBox(g, box, If(Object.Equals(GetColumnValueAtRow(source, rowNum), TrueValue), ButtonState.Checked, ButtonState.Normal))
    End Sub

End Class
