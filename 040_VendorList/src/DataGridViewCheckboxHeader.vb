' Keeps a check box's on/off state inside a column header cell. A left click flips the state
' through CheckboxHeaderState, whose setter invalidates the cell so the grid calls Paint again.
' Paint draws the normal header and then a 13-pixel box over it. The base click runs after the
' flip, so grid click handlers see the new state.
Namespace Global.WIC.Windows.Common

    ''' <summary>
    ''' A column header cell that draws a check box; each click on the header turns it on or off.
    ''' The grid's ColumnHeaderMouseClick handlers read CheckboxHeaderState after the click.
    ''' </summary>
    Public Class DataGridViewCheckboxHeader
        Inherits System.Windows.Forms.DataGridViewColumnHeaderCell

        ''' <summary>
        ''' Starts False, so the header shows unchecked until it is clicked or set.
        ''' </summary>
        Private mCheckboxHeaderState As Boolean

        ''' <summary>
        ''' True when the header's check box is checked. Setting it redraws the header.
        ''' </summary>
        Public Property CheckboxHeaderState() As Boolean
            Get
                Return mCheckboxHeaderState
            End Get
            Set(ByVal value As Boolean)
                mCheckboxHeaderState = value
                ' A cell not yet added to a grid has no DataGridView and a ColumnIndex of -1, so
                ' the value is only stored; the first paint shows it.
                If Me.DataGridView IsNot Nothing AndAlso Me.ColumnIndex >= 0 Then
                    Me.DataGridView.InvalidateCell(Me)
                End If
            End Set
        End Property

        Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
            ' Right and middle clicks leave the state alone but still reach the base handler.
            If e.Button = MouseButtons.Left Then
                Me.CheckboxHeaderState = Not mCheckboxHeaderState
            End If
            MyBase.OnMouseClick(e)
        End Sub

        Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, _
                                      ByVal clipBounds As System.Drawing.Rectangle, _
                                      ByVal cellBounds As System.Drawing.Rectangle, _
                                      ByVal rowIndex As Integer, _
                                      ByVal dataGridViewElementState As System.Windows.Forms.DataGridViewElementStates, _
                                      ByVal value As Object, _
                                      ByVal formattedValue As Object, _
                                      ByVal errorText As String, _
                                      ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, _
                                      ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, _
                                      ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)
            ' The base draws the background, borders and caption first, so the box sits on top of
            ' any caption text.
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, dataGridViewElementState, value, _
                         formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

            ' The check box is centred in the header.
            Dim boxSize As Integer = 13
            ' Integer division centres the box: in a 100 x 24 cell at (0, 0), (100 - 13) \ 2 = 43
            ' and (24 - 13) \ 2 = 5, giving (43, 5).
            Dim location As New System.Drawing.Point(cellBounds.X + (cellBounds.Width - boxSize) \ 2, _
                                                     cellBounds.Y + (cellBounds.Height - boxSize) \ 2)
            Dim state As System.Windows.Forms.ButtonState = System.Windows.Forms.ButtonState.Normal
            If mCheckboxHeaderState Then state = System.Windows.Forms.ButtonState.Checked
            System.Windows.Forms.ControlPaint.DrawCheckBox(graphics, location.X, location.Y, boxSize, boxSize, state)
        End Sub

    End Class

End Namespace
