' Nested grid subclass that adjusts mouse handling. A press on a column resize edge sets
' bColResize before the base handling runs. A release on a column header, after the base handling,
' makes the first row's first cell current and selects that row, unless the bound collection is
' empty.
Option Strict Off

Imports WIC.Windows.FoodInstruments
Imports WIC.Vendor.BusinessLogicLayer
Imports WIC.Windows.Common.Printing
Imports WIC.Windows.Common.Exceptions

Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' MyDatagrid - Sorting Datagrid's Columns
    Partial Private Class MyDatagrid : Inherits WIC.Windows.Common.DataGrid

        Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
            ' Hit test is taken from the event coordinates before the base handler runs.
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = Me.HitTest(e.X, e.Y)
            MyBase.OnMouseUp(e)
            ' DataSource is cast to a BusinessObjectCollection; an empty collection has no row 0
            ' to select, so the method returns early.
            If Not (Me.DataSource Is Nothing) AndAlso CType(Me.DataSource, DRALENIA.BPDS.BusinessObjectCollection).Count = 0 Then
                Exit Sub
            End If
            If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                ' Header release resets focus to row 0, column 0, then highlights that row.
                Me.CurrentCell = New System.Windows.Forms.DataGridCell(0, 0)
                Me.Select(Me.CurrentCell.RowNumber)
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = HitTest(e.X, e.Y)
            If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize Then
                ' Flag is set only for resize hits and is never cleared here.
                Me.bColResize = True
            End If
            MyBase.OnMouseDown(e)
        End Sub
    End Class

End Class
