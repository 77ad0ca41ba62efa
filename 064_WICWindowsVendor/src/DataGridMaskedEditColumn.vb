' Shows one masked-edit control over the cell being edited in a DataGrid column and moves its
' value to and from the bound row. SetDataGridInColumn puts that single editor on the grid. Edit
' places it over the current cell, loads the row value and attaches a ValueChanged handler. The
' first change sets isEditing and tells the grid editing has begun. Commit writes the editor's
' Value back through SetColumnValueAtRow, while Abort drops it. Both hide the editor by emptying
' its bounds and detach the handler, so each Edit must attach it again. Cells that are not being
' edited are drawn as text by Paint.
Imports WIC.Common

Public Class DataGridMaskedEditColumn : Inherits System.Windows.Forms.DataGridColumnStyle

    ''' <summary>
    ''' One editor instance serves every row of the column; each edit moves and resizes it rather
    ''' than creating a new control.
    ''' </summary>
    Public customDateTimePicker1 As New Windows.Common.UltraMaskedEditControl
    ''' <summary>
    ''' Becomes True only once the user changes the editor's value after Edit, so Commit can skip
    ''' writing cells that were opened but not touched.
    ''' </summary>
    Private isEditing As Boolean

    Public Sub New()
        ' Kept hidden until Edit places it over a visible cell.
        Me.customDateTimePicker1.Visible = False
    End Sub

    Public Sub New(ByVal inputMask As String)
        ' The mask is set once here and then holds for every row this column edits.
        Me.customDateTimePicker1.InputMask = inputMask
        Me.customDateTimePicker1.Visible = False
    End Sub

    Protected Overrides Sub Abort(ByVal rowNum As Integer)
        Me.isEditing = False
        ' Zero-size bounds take the editor off the grid without changing the Visible flag that
        ' Edit set.
        customDateTimePicker1.Bounds = Rectangle.Empty
        ' Detached so that value changes made while not editing do not mark the column as editing.
        RemoveHandler customDateTimePicker1.ValueChanged, AddressOf Me.TimePickerValueChanged
        Invalidate()
    End Sub

    ''' <summary>
    ''' Returns True unless the write fails. If the value was never changed nothing is written,
    ''' and a failed write returns False and leaves the edit open.
    ''' </summary>
    Protected Overrides Function Commit(ByVal dataSource As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer) As Boolean
        ' Saved so that a rejected write can put the editor back where it was.
        Dim editBounds As Rectangle = customDateTimePicker1.Bounds
        customDateTimePicker1.Bounds = Rectangle.Empty
        RemoveHandler customDateTimePicker1.ValueChanged, AddressOf Me.TimePickerValueChanged
        If Not Me.isEditing Then
            Return True
        End If
        Me.isEditing = False
        Try
            Dim o As Object = customDateTimePicker1.Value
            ' If the write throws, the catch restores the saved bounds and sets isEditing again
            ' without re-attaching the handler, so a later Commit still tries the write.
            SetColumnValueAtRow(dataSource, rowNum, o)
        Catch
            customDateTimePicker1.Bounds = editBounds
            Me.isEditing = True
            Return False
        End Try
        Invalidate()
        Return True
    End Function

    Protected Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
        ' The row value is loaded even for a hidden cell, so the editor always holds the current
        ' row's value.
        Dim o As Object = GetColumnValueAtRow(source, rowNum)

        If cellIsVisible Then
            ' Insets the editor by 2 pixels on each side: a cell at (10, 20) sized 100x22 gives an
            ' editor at (12, 22) sized 96x18.
            customDateTimePicker1.Bounds = New Rectangle(bounds.X + 2, bounds.Y + 2, bounds.Width - 4, bounds.Height - 4)

            ' The value is loaded before the handler is attached, so loading it does not count as
            ' a user change.
            customDateTimePicker1.Value = o
            customDateTimePicker1.Visible = True

            AddHandler customDateTimePicker1.ValueChanged, AddressOf Me.TimePickerValueChanged
        Else
            customDateTimePicker1.Value = o
            customDateTimePicker1.Visible = False
        End If

        If customDateTimePicker1.Visible Then
            DataGridTableStyle.DataGrid.Invalidate(bounds)
        End If
        customDateTimePicker1.Focus()
    End Sub

    Protected Overrides Function GetPreferredSize(ByVal g As System.Drawing.Graphics, ByVal value As Object) As System.Drawing.Size
        ' Width is fixed at 100, and height is the editor's height plus the 2-pixel inset above
        ' and below: a 20-pixel editor gives 24.
        Dim preferredSize As New Size(100, customDateTimePicker1.Height + 4)
        Return preferredSize
    End Function

    Protected Overrides Function GetMinimumHeight() As Integer
        ' Same height as GetPreferredSize, so no row is shorter than the inset editor.
        Return customDateTimePicker1.Height + 4
    End Function

    Protected Overrides Function GetPreferredHeight(ByVal g As System.Drawing.Graphics, ByVal value As Object) As Integer
        Return customDateTimePicker1.Height + 4
    End Function


    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer)
        ' Both shorter overloads forward to the seven-argument Paint, which does the drawing.
        Paint(g, bounds, source, rowNum, False)
    End Sub

    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal alignToRight As Boolean)
        Paint(g, bounds, source, rowNum, Brushes.Red, Brushes.Blue, alignToRight)
    End Sub

    Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)
        Try
            Dim o As Object = GetColumnValueAtRow(source, rowNum)
            Dim r As System.Drawing.Rectangle = bounds
            g.FillRectangle(backBrush, r)
            ' Moves the text 2 pixels down and trims the height by 2 so the text stays inside the
            ' filled cell.
            r.Offset(0, 2)
            r.Height -= 2

            If TypeOf o Is DateTime Then
                Dim dt As DateTime = CDate(o)
                ' DateTime values use the "d" short-date pattern of the current culture, so only
                ' the date part is shown.
                g.DrawString(dt.ToString("d"), DataGridTableStyle.DataGrid.Font, foreBrush, RectangleF.FromLTRB(r.X, r.Y, r.Right, r.Bottom))
            Else
                ' A DBNull cell shows only its background. Other values go through CStr, and any
                ' that cannot be converted throw into the catch below, which shows the message.
                If Not IsDBNull(o) Then
                    Dim Str As String = CStr(o)
                    g.DrawString(Str, DataGridTableStyle.DataGrid.Font, foreBrush, RectangleF.FromLTRB(r.X, r.Y, r.Right, r.Bottom))
                End If
            End If
        Catch e As Exception
            MsgBox(e.Message.ToString())
        End Try
    End Sub

    Protected Overrides Sub SetDataGridInColumn(ByVal value As System.Windows.Forms.DataGrid)
        ' After the base call, the editor is taken off its previous parent and added to the new
        ' grid. Passing Nothing leaves it detached.
        MyBase.SetDataGridInColumn(value)
        If customDateTimePicker1.Parent IsNot Nothing Then
            customDateTimePicker1.Parent.Controls.Remove(customDateTimePicker1)
        End If
        If value IsNot Nothing Then
            value.Controls.Add(customDateTimePicker1)
        End If

    End Sub

    Private Sub TimePickerValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Detaching on the first change means this runs once per edit session.
        ' ColumnStartedEditing then tells the grid the cell has changed.
        RemoveHandler customDateTimePicker1.ValueChanged, AddressOf Me.TimePickerValueChanged
        Me.isEditing = True
        ColumnStartedEditing(customDateTimePicker1)
    End Sub

End Class
