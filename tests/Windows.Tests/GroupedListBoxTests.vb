' One test binds a table of fields with a group column to GroupedListBoxControl in MultiSimple
' mode. It then simulates a mouse click on one item through a nested subclass. The click should
' select that item and the other items of its group, and nothing else.
Imports System.Windows.Forms

''' <summary>061's grouped list box, as Create New Template's field lists use it (grouped, several items chosen by clicks).</summary>
Public Class GroupedListBoxTests

    Private Class ClickedList
        Inherits WIC.Windows.Common.GroupedListBoxControl
        Public Sub ClickItem(ByVal index As Integer)
            Dim item As Drawing.Rectangle = GetItemRectangle(index)
            ' The point is 2 pixels in from the item's left edge and halfway down, so it falls
            ' inside the item.
            Dim e As New MouseEventArgs(MouseButtons.Left, 1, item.X + 2, item.Y + item.Height \ 2, 0)
            OnMouseDown(e)
            OnMouseUp(e)
        End Sub
    End Class

    <Fact>
    Public Sub AClickOnTheThirdItemSelectsItAndItsGroupOnly()
        Using form As New Form(), list As New ClickedList()
            Dim fields As New DataTable("MailMergeFieldItem")
            fields.Columns.Add("FieldName", GetType(String))
            fields.Columns.Add("FieldGroup", GetType(String))
            fields.Rows.Add("VendorName", "Vendor")
            fields.Rows.Add("StampNumber", "")
            ' Rows 2 and 3 share the "Address" group; row 0 is in another group and row 1 has
            ' none.
            fields.Rows.Add("Street", "Address")
            fields.Rows.Add("City", "Address")
            list.SelectionMode = SelectionMode.MultiSimple
            list.GroupMember = "FieldGroup"
            list.Size = New Drawing.Size(200, 120)
            form.Controls.Add(list)
            form.Show()
            list.DisplayMember = "FieldName"
            list.DataSource = fields.DefaultView
            ' Binding can leave an item selected, so the selection is cleared and only the click's
            ' result is left.
            list.SelectedIndex = -1

            list.ClickItem(2)

            ' Sorting the indices makes the comparison with {2, 3} independent of the order
            ' SelectedIndices returns.
            Assert.Equal({2, 3}, list.SelectedIndices.Cast(Of Integer)().OrderBy(Function(i) i))
        End Using
    End Sub

End Class
