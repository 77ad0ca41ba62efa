' Tests of EditableDataGridView adding rows, through the new-row placeholder of a bound table or
' sorted DataView, in an unbound grid, and through AddRow. They check which cell ends up current,
' that each added row reaches the list once with the values its handlers give it, and that clicks
' and edits reach the row being added. Most tests show the form first so the grid has rows. They
' then move CurrentCell off the row to commit the edit left open.
Imports System.Windows.Forms

''' <summary>061's grid adds rows to its bound list as the notification list (U6) does: its UserAddedRow handler gives the id.</summary>
Public Class GridNewRowTests

    <Fact>
    Public Sub TwoRowsAddedToAnEmptyListAreSavedWithTheirIdsAndNames()
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable()
            ' AllowDBNull False means a row without an ID cannot be committed, so the UserAddedRow
            ' handler has to give the id before the row reaches the table.
            table.Columns.Add("ID", GetType(Integer)).AllowDBNull = False
            table.Columns.Add("Name", GetType(String))
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "ID", .DataPropertyName = "ID", .Visible = False})
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Name", .DataPropertyName = "Name"})
            ' The id is the count of table rows plus one when each row is added: the test expects
            ' 0 + 1 = 1 for "Ann" and 1 + 1 = 2 for "Bob".
            AddHandler grid.UserAddedRow, Sub(sender, e) grid.CurrentRow.Cells("ID").Value = table.Rows.Count + 1
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            For Each name As String In {"Ann", "Bob"}
                ' Moving to the placeholder row and setting a value starts a new row, which raises
                ' UserAddedRow.
                grid.CurrentCell = grid(1, grid.NewRowIndex)
                grid.CurrentCell.Value = name
            Next
            ' Leaving the last row added commits it to the table.
            grid.CurrentCell = grid(1, 0)

            Assert.Equal({"1 Ann", "2 Bob"}, table.Rows.Cast(Of DataRow)().Select(Function(row) row("ID") & " " & row("Name")))
            ' Three grid rows: the two added plus the placeholder.
            Assert.Equal(3, grid.Rows.Count)
        End Using
    End Sub


    <Fact>
    Public Sub AStepAddedTakesItsDefaultsAndTheIdOfTheEventChosen()
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable(), events As New DataTable()
            events.Columns.Add("ID", GetType(Integer))
            events.Columns.Add("Text")
            events.Rows.Add(1, "Applicant")
            events.Rows.Add(7, "Monitoring Visit")
            table.Columns.Add("Active", GetType(Boolean))
            table.Columns.Add("EventID", GetType(Integer))
            grid.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Active", .DataPropertyName = "Active", .TrueValue = "True", .FalseValue = "False"})
            grid.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "EventID", .DataPropertyName = "EventID", .DataSource = events, .ValueMember = "ID", .DisplayMember = "Text"})
            ' DefaultValuesNeeded fills Active as the new row starts, so the row reaches the table
            ' as True without that column being touched.
            AddHandler grid.DefaultValuesNeeded, Sub(sender, e) e.Row.Cells("Active").Value = True
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid.CurrentCell = grid(1, grid.NewRowIndex)
            grid.BeginEdit(True)
            ' The table is empty, so the row just started is row 0; this stays on it and reopens
            ' its combo box editor.
            grid.CurrentCell = grid(1, 0)
            grid.BeginEdit(True)
            Dim editor As ComboBox = DirectCast(grid.EditingControl, ComboBox)
            editor.SelectedIndex = 1
            ' This raises the event a user's pick of index 1 would raise: "Monitoring Visit", id
            ' 7.
            GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(editor, {EventArgs.Empty})
            ' Leaving the combo box cell commits the row, which the test expects to hold Active
            ' True and EventID 7.
            grid.CurrentCell = grid(0, 0)

            Assert.Equal({"True 7"}, table.Rows.Cast(Of DataRow)().Select(Function(row) row("Active") & " " & row("EventID")))
        End Using
    End Sub

    ''' <summary>V11 Food Price Multipliers: the item chosen in the first row of an empty unbound grid is kept in the id
    ''' column the item's column names, and the row is one of the grid's.</summary>
    <Fact>
    Public Sub AnItemChosenInTheFirstRowOfAnEmptyUnboundGridIsKept()
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView()
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "ItemID", .Visible = False})
            ' The visible Item column's DataPropertyName names the hidden ItemID column, and the
            ' test expects the typed text to be kept there.
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Item", .DataPropertyName = "ItemID"})
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Multiplier"})
            form.Controls.Add(grid)
            form.Show()
            grid.MoveToFirstCell()

            grid.BeginEdit(True)
            grid.EditingControl.Text = "201"
            ' Moving to the Multiplier column ends the edit, after which row 0 must be a real row
            ' and not the placeholder.
            grid.CurrentCell = grid(2, 0)

            Assert.Equal("201", grid(0, 0).Value)
            Assert.False(grid.Rows(0).IsNewRow)
        End Using
    End Sub

    <Fact>
    Public Sub ThePriorityCellClickedInTheNewRowStaysCurrentAsTheRowIsAdded()
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable()
            table.Columns.Add("Active", GetType(String))
            table.Columns.Add("Priority", GetType(String))
            grid.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Active", .DataPropertyName = "Active", .TrueValue = "Y", .FalseValue = "N"})
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Priority", .DataPropertyName = "Priority"})
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            ' Entering the placeholder makes the grid add a row, and the test expects column 1 of
            ' that row, now row 0, to stay current.
            grid.CurrentCell = grid(1, grid.NewRowIndex)

            Assert.Equal(New System.Drawing.Point(1, 0), grid.CurrentCellAddress)
        End Using
    End Sub

    <Fact>
    Public Sub ACellMovedToInTheRowBeingEditedIsEditedOnEnter()
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable()
            table.Columns.Add("Benefit", GetType(String))
            table.Columns.Add("Paid", GetType(String))
            table.Rows.Add("60000611", "")
            grid.AllowUserToAddRows = False
            ' EditOnEnter should open the editor as soon as a cell becomes current.
            grid.EditMode = DataGridViewEditMode.EditOnEnter
            grid.AddTextBoxColumn("Benefit", GetType(String), "Benefit")
            grid.AddTextBoxColumn("Paid", GetType(String), "Paid")
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid.CurrentCell = grid(1, 0)

            Assert.Equal(New System.Drawing.Point(1, 0), grid.CurrentCellAddress)
            Assert.True(grid.IsCurrentCellInEditMode)
        End Using
    End Sub

    <Fact>
    Public Sub ARowMarkedChangedAsAPaidAmountIsTypedIsSavedOnce()
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable()
            table.Columns.Add("Paid", GetType(String))
            table.Rows.Add("")
            grid.AllowUserToAddRows = False
            grid.AddTextBoxColumn("Paid", GetType(String), "Paid")
            grid.AddCheckBoxColumn("HasChanges", GetType(Boolean), Nothing)
            ' The handler writes into the unbound HasChanges column from inside CellValueChanged,
            ' and the test expects this nested change to leave one row holding "25.50" and True.
            AddHandler grid.CellValueChanged, Sub(sender, e) grid(1, e.RowIndex).Value = True
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid(0, 0).Value = "25.50"

            Assert.Equal({"25.50 True"}, {table.Rows(0)("Paid") & " " & grid(1, 0).Value})
        End Using
    End Sub

    <Fact>
    Public Sub AnOptionWhoseRequiredNameIsTypedIntoTheNewRowIsSavedOnceAndFoundByItsName()
        ' As the adjunctive eligibility window (U4) adds an option: the name the row needs is typed into the new row, the
        ' window looks its columns up as "Name" and "Active"; the list is sorted by name.
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable()
            table.Columns.Add("NAME", GetType(String)).AllowDBNull = False
            table.Rows.Add("Migrant")
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "NAME", .DataPropertyName = "NAME"})
            form.Controls.Add(grid)
            ' The view sorts by NAME, so a row added can move; "Head Start" sorts before
            ' "Migrant".
            grid.DataSource = New DataView(table, "", "NAME ASC", DataViewRowState.CurrentRows)
            form.Show()

            grid.CurrentCell = grid(0, grid.NewRowIndex)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "Head Start"
            ' NotifyCurrentCellDirty marks the typed text as a change, so EndEdit pushes it into
            ' the row.
            grid.NotifyCurrentCellDirty(True)
            grid.EndEdit()

            Assert.Equal({"Migrant", "Head Start"}, table.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("NAME"))))
            ' The table keeps rows in the order added while the view shows "Head Start" first;
            ' Columns("Name") finds "NAME" because the grid's column lookup ignores case.
            Assert.Equal("Head Start", grid(grid.Columns("Name").Index, 0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ACheckBoxClickedInTheRowBeingAddedGoesToThatRowWhereTheSortedListPutsIt()
        ' As the adjunctive eligibility window (U4) is used: a name that sorts first typed into the new row, its Active
        ' clicked at once.
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable()
            table.Columns.Add("NAME", GetType(String)).AllowDBNull = False
            table.Columns.Add("ACTIVE", GetType(Boolean))
            table.Rows.Add("Migrant", False)
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "NAME", .DataPropertyName = "NAME"})
            grid.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "ACTIVE", .DataPropertyName = "ACTIVE"})
            Dim clicked As String = Nothing
            ' The handler records the name in column 0 of whichever row the click reached.
            AddHandler grid.CellContentClick, Sub(sender, e) clicked = CStr(grid(0, e.RowIndex).Value)
            form.Controls.Add(grid)
            grid.DataSource = New DataView(table, "", "NAME ASC", DataViewRowState.CurrentRows)
            form.Show()
            grid.CurrentCell = grid(0, grid.NewRowIndex)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "Aaa Test"
            grid.NotifyCurrentCellDirty(True)

            ' The cell is found at the placeholder's index before the row is committed; "Aaa Test"
            ' sorts before "Migrant", so once committed the row moves to index 0 and the click
            ' must follow it there.
            Dim cell As System.Drawing.Rectangle = grid.GetCellDisplayRectangle(1, grid.NewRowIndex, False)
            Dim press As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
            For Each name As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
                ' The protected mouse handlers are invoked in the order a real click raises them,
                ' with one set of arguments aimed at the check box cell's centre.
                grid.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, New Object() {press})
            Next

            Assert.Equal("Aaa Test", clicked)
        End Using
    End Sub

    ''' <summary>An item added to a grid left to take new rows (its default) fills the row added, not the new-row
    ''' placeholder below it.</summary>
    <Fact>
    Public Sub AnItemAddedToAGridThatTakesNewRowsFillsTheRowAdded()
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView()
            grid.AddTextBoxColumn("Name", GetType(String))
            form.Controls.Add(grid)
            form.Show()

            ' The test expects the added ServiceSite's Name to fill row 0, with the placeholder
            ' left below it.
            grid.AddRow(New WIC.Utilities.ServiceSite With {.Name = "North Clinic"})

            Assert.Equal("North Clinic", grid(0, 0).Value)
        End Using
    End Sub

End Class
