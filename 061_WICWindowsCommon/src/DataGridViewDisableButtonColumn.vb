''' <summary>
''' Button column whose buttons are drawn disabled in read-only or disabled cells.
''' </summary>
Public Class DataGridViewDisableButtonColumn
    Inherits DataGridViewButtonColumn

    Public Sub New()
        MyBase.New()
        Me.CellTemplate = New DataGridViewDisableButtonCell()
    End Sub

End Class

''' <summary>
''' Button cell of DataGridViewDisableButtonColumn.
''' </summary>
Public Class DataGridViewDisableButtonCell
    Inherits DataGridViewButtonCell

    Private mEnabled As Boolean = True

    ''' <summary>
    ''' False draws the button disabled, as a read-only cell is drawn; the screens read it back to
    ''' ignore clicks on a disabled button.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Return mEnabled
        End Get
        Set(ByVal value As Boolean)
            mEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' A new row's cells are cloned from the column's template, so the clone keeps Enabled.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Dim cell As DataGridViewDisableButtonCell = CType(MyBase.Clone(), DataGridViewDisableButtonCell)
        cell.Enabled = mEnabled
        Return cell
    End Function

    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal elementState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        If mEnabled AndAlso Not Me.ReadOnly Then
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
            Exit Sub
        End If

        ' A read-only cell: background and border as usual, then a disabled button with its text.
        If (paintParts And DataGridViewPaintParts.Background) = DataGridViewPaintParts.Background Then
            Using backBrush As New SolidBrush(cellStyle.BackColor)
                graphics.FillRectangle(backBrush, cellBounds)
            End Using
        End If
        If (paintParts And DataGridViewPaintParts.Border) = DataGridViewPaintParts.Border Then
            PaintBorder(graphics, clipBounds, cellBounds, cellStyle, advancedBorderStyle)
        End If

        Dim buttonArea As Rectangle = cellBounds
        Dim buttonAdjustment As Rectangle = Me.BorderWidths(advancedBorderStyle)
        buttonArea.X += buttonAdjustment.X
        buttonArea.Y += buttonAdjustment.Y
        buttonArea.Height -= buttonAdjustment.Height
        buttonArea.Width -= buttonAdjustment.Width
        ButtonRenderer.DrawButton(graphics, buttonArea, System.Windows.Forms.VisualStyles.PushButtonState.Disabled)

        If TypeOf formattedValue Is String Then
            TextRenderer.DrawText(graphics, CStr(formattedValue), Me.DataGridView.Font, buttonArea, SystemColors.GrayText)
        End If
    End Sub

End Class
