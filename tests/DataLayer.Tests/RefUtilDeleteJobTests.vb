' Exercises the reference utility's delete paths. Each test opens a window, selects rows in its
' grid and calls the window's non-public handlers by name, while a timer answers the modal boxes
' those handlers raise. Each test seeds the central database through the class fixture and deletes
' the seeded rows through the window. It then checks both the captured box texts and what is left
' in the tables. Member reads a control property, Run invokes a handler, and Answering wraps a
' call so that every modal box opened during it is recorded and closed with a chosen result.
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>The reference utility's lists (WicRefUtil): items of one's own deleted through their windows,
''' online as the state office works, each Yes answered.</summary>
Public Class RefUtilDeleteJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    ''' <summary>
    ''' One fixture instance is shared by every test in the class under xUnit's IClassFixture. Tests
    ''' seed and query the central database through its NewCentralHelper.
    ''' </summary>
    Private ReadOnly mServices As WebServicesStandIn

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts online as clinic1 and logged
    ''' in, with permissions loaded, before any window opens.
    ''' </summary>
    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
        WIC.Shared.Security.ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        ' Call lets VB invoke an instance method on a New expression and discard its result; only
        ' the permissions it loads are wanted.
        Call New WIC.Shared.Security.ApplicationManager().GetUserPermissions("000", "000")
    End Sub

    <Fact>
    Public Sub TwoStoreTypesAddedAreDeletedOneAfterTheOther()
        ' U5 Store Types: Gas Station, then Corner Store, each selected and deleted with Yes.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO STORETYPE (STORETYPEID, DESCRIPTION, VENDORTYPE) VALUES (5, 'Corner Store', 'R'), (6, 'Gas Station', 'P')")
        ' The two seeded types sit at grid rows 3 and 2. Deleting from the higher index down keeps
        ' index 2 on the same row after row 3 is removed.
        Dim shown As New List(Of String)
        Using form As New WicRefUtil.frmStoreTypes()
            form.Show()
            ' This window uses the older DataGrid control rather than DataGridView, so rows are
            ' chosen through CurrentRowIndex and Select instead of CurrentCell.
            Dim grid As System.Windows.Forms.DataGrid = CType(Member(form, "dgStoreTypes"), System.Windows.Forms.DataGrid)
            For Each row As Integer In {3, 2}
                grid.CurrentRowIndex = row
                ' The row is made both current and selected, so it is marked whichever way the
                ' handler reads it.
                grid.Select(row)
                ' Nothing and EventArgs.Empty stand in for the sender and arguments a real click
                ' would pass; Answering clicks Yes on each confirmation.
                shown.AddRange(Answering(Sub() Run(form, "btnDeleteStoreType_Click", Nothing, EventArgs.Empty)))
            Next
        End Using
        ' Exactly one confirmation per delete, and no error or notice box, is expected.
        Assert.Equal({"Are you sure you want to delete the selected store type?", "Are you sure you want to delete the selected store type?"}, shown)
        ' GROUP_CONCAT joins the remaining ids in table order. "1,2" means both seeded rows are
        ' gone and the two earlier ones are untouched.
        Assert.Equal("1,2", mServices.NewCentralHelper().ExecuteScalar("SELECT GROUP_CONCAT(STORETYPEID) FROM STORETYPE"))
    End Sub

    <Fact>
    Public Sub TwoAgenciesAddedAreDeletedAndTheFirstIsShown()
        ' U4 Agencies: 078, then 077, each selected and deleted with Yes; the details show the first agency.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO AGENCY (AGENCYID, NAME, STATECD) VALUES ('077', 'Lake Agency', 'ZZ'), ('078', 'Hill Agency', 'ZZ')")
        Dim shown As New List(Of String)
        Using form As New WicRefUtil.frmAgencies()
            form.Show()
            Dim grid As System.Windows.Forms.DataGrid = CType(Member(form, "dgAgencies"), System.Windows.Forms.DataGrid)
            ' Only the current row index is set here; no Select call is made for this window.
            For Each row As Integer In {3, 2}
                grid.CurrentRowIndex = row
                shown.AddRange(Answering(Sub() Run(form, "btnDelete_Click", Nothing, EventArgs.Empty)))
            Next
            ' The texts name each agency, so their order shows that row 3 held the later-seeded
            ' agency and was deleted first.
            Assert.Equal({"Are you sure you want to delete the agency Hill Agency?", "Are you sure you want to delete the agency Lake Agency?"}, shown)
            ' After both deletions the details pane shows the first remaining agency, checked
            ' while the form is still open.
            Assert.Equal("State Office", CType(Member(form, "txtName"), TextBox).Text)
        End Using
        ' Only the three agencies present before seeding remain.
        Assert.Equal("000,010,88", mServices.NewCentralHelper().ExecuteScalar("SELECT GROUP_CONCAT(AGENCYID) FROM AGENCY"))
    End Sub

    <Fact>
    Public Sub TwoViolationTypesAddedAreDeletedAndOKSavesTheirDeletion()
        ' U5 Violation Types: Dirty floors, then Short weight, each deleted with Yes; OK saves.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO VIOLATIONTYPE (CATEGORY, VIOLATIONTYPEID, DESCRIPTION, SANCTIONPOINTS, DAYSTOAPPLY, USEFORMULA, SORTVALUE, ACTIVE, SYSTEMDEFINED) VALUES ('State', 3, 'Short weight', 3, 365, 'N', 3, 'Y', 'N'), ('State', 4, 'Dirty floors', 1, 180, 'N', 4, 'Y', 'N')")
        Dim shown As New List(Of String)
        ' FormTitle and FormMode are set in the initializer so they are in place before Show loads
        ' the grid.
        Using form As New WicRefUtil.frmViolationTypes With {.FormTitle = "Violation Types", .FormMode = WIC.Windows.Common.FormModeTypeEnum.Manage}
            form.Show()
            Dim grid As DataGridView = CType(Member(form, "dgvViolationTypes"), DataGridView)
            For Each row As Integer In {3, 2}
                ' A DataGridView row becomes current through a cell; column 0 of the row is used.
                grid.CurrentCell = grid(0, row)
                shown.AddRange(Answering(Sub() Run(form, "btnDelete_Click", Nothing, EventArgs.Empty)))
            Next
            ' SaveChanges takes no arguments, so Run passes an empty array. Any box it raised
            ' would be added to shown, and the assertion below expects none.
            shown.AddRange(Answering(Sub() Run(form, "SaveChanges")))
        End Using
        Assert.Equal({"Are you sure you want to delete the selected Violation Type?", "Are you sure you want to delete the selected Violation Type?"}, shown)
        ' Two rows left means both seeded violation types are gone once the window has saved and
        ' closed.
        Assert.Equal(2, CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT COUNT(*) FROM VIOLATIONTYPE")))
    End Sub

    <Fact>
    Public Sub TwoFoodItemsAddedAreDeletedAndLeaveTheList()
        ' U1 Food Items: test B, then test A, each selected and deleted with Yes.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FOODITEM (FOODITEMID, BASEFOODCATEGORYID, DESCRIPTION, ACTIVE, EFFECTIVEDATE, EXPIRATIONDATE, ISPACK, NUMBERINPACK, UNITOFMEASURE, DISTRIBUTIONRULE, CHECKNUMBER, PRORATE, REQUIRESMEDICALRX, ISENHBFONLY, SortOrder) VALUES (901, '1', 'Milk, test A', 'Y', '2020-01-01', '2099-12-31', 'N', 1, 'GAL', 1, 1, 'N', 'N', 'N', 91), (902, '1', 'Milk, test B', 'Y', '2020-01-01', '2099-12-31', 'N', 1, 'GAL', 1, 1, 'N', 'N', 'N', 92)")
        Dim shown As New List(Of String)
        Using form As New WicRefUtil.frmFoodItems()
            form.Show()
            Dim grid As DataGridView = CType(Member(form, "dgv"), DataGridView)
            For Each id As Integer In {902, 901}
                ' The row is found by its FoodItemID cell rather than by position, so the grid's
                ' sort order does not matter. Single throws if the id is missing or appears twice.
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("FoodItemID").Value) = id).Cells("FoodItemID")
                shown.AddRange(Answering(Sub() Run(form, "btnDelete_Click", Nothing, EventArgs.Empty)))
            Next
            ' Each text includes the item description, which confirms that 902 was deleted before
            ' 901.
            Assert.Equal({"Are you sure you want to delete the food item Milk, test B?", "Are you sure you want to delete the food item Milk, test A?"}, shown)
            ' Any id above 900 would be one of the two seeded items, so this covers both in the
            ' grid.
            Assert.DoesNotContain(grid.Rows.Cast(Of DataGridViewRow)(), Function(r) CInt(r.Cells("FoodItemID").Value) > 900)
        End Using
        ' Checks that the deletions reached the database, not just the grid.
        Assert.Equal(0, CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT COUNT(*) FROM FOODITEM WHERE FOODITEMID > 900")))
    End Sub

    <Fact>
    Public Sub AFoodItemDeletedStaysAwayWhenLaterMovesAreDiscarded()
        ' U1 Food Items: test B deleted with Yes, the first two rows swapped with a move, the moves discarded with No.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FOODITEM (FOODITEMID, BASEFOODCATEGORYID, DESCRIPTION, ACTIVE, EFFECTIVEDATE, EXPIRATIONDATE, ISPACK, NUMBERINPACK, UNITOFMEASURE, DISTRIBUTIONRULE, CHECKNUMBER, PRORATE, REQUIRESMEDICALRX, ISENHBFONLY, SortOrder) VALUES (901, '1', 'Milk, test A', 'Y', '2020-01-01', '2099-12-31', 'N', 1, 'GAL', 1, 1, 'N', 'N', 'N', 91), (902, '1', 'Milk, test B', 'Y', '2020-01-01', '2099-12-31', 'N', 1, 'GAL', 1, 1, 'N', 'N', 'N', 92)")
        ' Try/Finally removes the seeded items even if an assertion fails, because the discarded
        ' changes could leave 901 or 902 behind.
        Try
            Using form As New WicRefUtil.frmFoodItems()
                form.Show()
                Dim grid As DataGridView = CType(Member(form, "dgv"), DataGridView)
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("FoodItemID").Value) = 902).Cells("FoodItemID")
                ' The returned box texts are not needed here; Answering is used only to click Yes.
                Answering(Sub() Run(form, "btnDelete_Click", Nothing, EventArgs.Empty))
                grid.CurrentCell = grid.Rows(0).Cells("FoodItemID")
                ' Row 0 is current, and MoveRow receives 1 as its only argument, which moves that
                ' row by one place.
                Run(form, "MoveRow", 1)
                ' Replying No makes CheckandSaveChanges discard the pending moves. The empty
                ' string is its one argument.
                Answering(Sub() Run(form, "CheckandSaveChanges", ""), DialogResult.No)
                ' Discarding the moves must not bring back the item deleted before them.
                Assert.DoesNotContain(grid.Rows.Cast(Of DataGridViewRow)(), Function(r) CInt(r.Cells("FoodItemID").Value) = 902)
            End Using
        Finally
            ' Deletes any seeded item still present, 901 in particular, so later tests see the
            ' original list.
            mServices.NewCentralHelper().ExecuteNonQuery("DELETE FROM FOODITEM WHERE FOODITEMID > 900")
        End Try
    End Sub

    <Fact>
    Public Sub AUPCDeletedAfterASearchWithNothingEnteredLeavesTheList()
        ' U1 UPC List: Search with no criteria, then a UPC selected and deleted with Yes.
        Dim central = mServices.NewCentralHelper()
        ' The seeded UPC is the only one described as "Juice, test", so the Single lookups below
        ' can find it.
        central.ExecuteNonQuery("INSERT INTO EbtAuthorizedUpc (UPCCD, STATECD, UPCDESCRIPTION) VALUES ('11110000941', 'ZZ', 'Juice, test')")
        Dim shown As New List(Of String)
        Using form As New WicRefUtil.frmUPCs()
            form.Show()
            ' Search runs with every criterion empty, and only then is the grid read, because the
            ' search is what fills it.
            Run(form, "btnSearch_Click", Nothing, EventArgs.Empty)
            Dim grid As DataGridView = CType(Member(form, "dgvFoodItems"), DataGridView)
            ' The row is matched on its description cell, and that cell becomes current for the
            ' delete.
            grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("UpcDescription").Value) = "Juice, test").Cells("UpcDescription")
            shown.AddRange(Answering(Sub() Run(form, "btnDelete_Click", Nothing, EventArgs.Empty)))
            Assert.DoesNotContain(grid.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("UpcDescription").Value) = "Juice, test")
        End Using
        ' Exactly one box, the delete confirmation, must appear.
        Assert.Single(shown)
        ' The UPC row is gone from the central table as well as from the grid.
        Assert.Equal(0, CInt(central.ExecuteScalar("SELECT COUNT(*) FROM EbtAuthorizedUpc WHERE UPCCD = '11110000941'")))
    End Sub

    <Fact>
    Public Sub TwoBaseFoodCategoryLimitsAddedAreDeletedAndSavedAway()
        ' U1 Base Food Category Limits: Cash value's Pregnant, then Postpartum row, each Delete Row answered Yes; Save.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO BaseFoodCategoryLimits (WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, BREASTFEEDINGAMOUNT, Multiples, InitialQty, MinQty, MaxQty, MaxRX, MaxFPIII, MaxQtyOnCheck, IncrementQty, RetailPkgQty, Distribution, Active) VALUES ('P', '1', 'L', '4', 'N', 11, 0, 11, 11, 11, 11, 1, 1, 'F', 'Y'), ('N', '1', 'L', '4', 'N', 9, 0, 9, 9, 9, 9, 1, 1, 'F', 'Y')")
        Dim shown As New List(Of String)
        ' CType(Nothing, Icon) selects the constructor overload that takes an Icon, with no icon
        ' given.
        Using form As New WicRefUtil.frmFoodItemBaseCatLimits(CType(Nothing, System.Drawing.Icon))
            form.Show()
            Dim grid As DataGridView = CType(Member(form, "dgv"), DataGridView)
            For Each status As String In {"P", "N"}
                ' Rows are matched through DataBoundItem, the underlying DataRowView, on category
                ' "L" and the status. Columns that are hidden or have different headers do not
                ' affect the match. MaxQty becomes the current cell.
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("BASEFOODCATEGORYID")) = "L" AndAlso CStr(CType(r.DataBoundItem, DataRowView)("WICSTATUS")) = status).Cells("MaxQty")
                shown.AddRange(Answering(Sub() Run(form, "btnDeleteRow_Click", Nothing, EventArgs.Empty)))
            Next
            ' Save's own notice box is captured too, as the third text.
            shown.AddRange(Answering(Sub() Run(form, "btnSave_Click", Nothing, EventArgs.Empty)))
        End Using
        ' Two confirmations, then one notice from Save.
        Assert.Equal({"Are you sure you want to delete this row?", "Are you sure you want to delete this row?", "Changes saved."}, shown)
        ' Both category "L" rows are gone once saved.
        Assert.Equal(0, CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT COUNT(*) FROM BaseFoodCategoryLimits WHERE BASEFOODCATEGORYID = 'L'")))
    End Sub

    <Fact>
    Public Sub ABaseFoodCategoryLimitDeletedThenSortedIsSavedAway()
        ' U1 Base Food Category Limits: Cash value's Child row deleted with Yes, the grid sorted by Max Qty, then Save.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO BaseFoodCategoryLimits (WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, BREASTFEEDINGAMOUNT, Multiples, InitialQty, MinQty, MaxQty, MaxRX, MaxFPIII, MaxQtyOnCheck, IncrementQty, RetailPkgQty, Distribution, Active) VALUES ('C', '1', 'L', '4', 'N', 8, 0, 8, 8, 8, 8, 1, 1, 'F', 'Y'), ('B', '1', 'L', '1', 'N', 7, 0, 7, 7, 7, 7, 1, 1, 'F', 'Y')")
        Try
            Using form As New WicRefUtil.frmFoodItemBaseCatLimits(CType(Nothing, System.Drawing.Icon))
                form.Show()
                ' The grid is cast to SortableDatagridvew so that its public header-click handler
                ' can be called directly.
                Dim grid = CType(Member(form, "dgv"), WIC.Windows.Common.SortableDatagridvew)
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("BASEFOODCATEGORYID")) = "L" AndAlso CStr(CType(r.DataBoundItem, DataRowView)("WICSTATUS")) = "C").Cells("MaxQty")
                Answering(Sub() Run(form, "btnDeleteRow_Click", Nothing, EventArgs.Empty))
                ' A left click on the MaxQty header (row index -1) sorts the grid after the delete
                ' and before saving.
                grid.dgv_ColumnHeaderMouseClick(grid, New DataGridViewCellMouseEventArgs(grid.Columns("MaxQty").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                ' Save runs on the sorted grid; the deleted row must still be removed.
                Answering(Sub() Run(form, "btnSave_Click", Nothing, EventArgs.Empty))
            End Using
            ' Only the deleted "C" row is checked; the "B" row is left for the Finally block.
            Assert.Equal(0, CInt(mServices.NewCentralHelper().ExecuteScalar("SELECT COUNT(*) FROM BaseFoodCategoryLimits WHERE BASEFOODCATEGORYID = 'L' AND WICSTATUS = 'C'")))
        Finally
            ' Clears every category "L" limit, whatever the test left behind.
            mServices.NewCentralHelper().ExecuteNonQuery("DELETE FROM BaseFoodCategoryLimits WHERE BASEFOODCATEGORYID = 'L'")
        End Try
    End Sub

    <Fact>
    Public Sub ABaseFoodCategoryLimitWithFoodItemLimitsIsKeptOnTheDeleteKey()
        ' U1 Base Food Category Limits: the Delete key on Cash value's Pregnant row, which a food item's own limits use.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO BaseFoodCategoryLimits (WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, BREASTFEEDINGAMOUNT, Multiples, InitialQty, MinQty, MaxQty, MaxRX, MaxFPIII, MaxQtyOnCheck, IncrementQty, RetailPkgQty, Distribution, Active) VALUES ('P', '1', 'L', '4', 'N', 11, 0, 11, 11, 11, 11, 1, 1, 'F', 'Y')")
        ' The food item belongs to category "L", the same category as the base limit seeded above.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FOODITEM (FOODITEMID, BASEFOODCATEGORYID, DESCRIPTION, ACTIVE, EFFECTIVEDATE, EXPIRATIONDATE, ISPACK, NUMBERINPACK, UNITOFMEASURE, DISTRIBUTIONRULE, CHECKNUMBER, PRORATE, REQUIRESMEDICALRX, ISENHBFONLY, SortOrder) VALUES (903, 'L', 'Cash value, test', 'Y', '2020-01-01', '2099-12-31', 'N', 1, 'DOL', 1, 1, 'N', 'N', 'N', 93)")
        ' This item limit uses status "P", matching the base limit row the test then tries to
        ' delete.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FoodItemLimits (FoodItemID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples, MinQty, MaxQty, MaxRX, MaxFPIII, Active) VALUES (903, 'P', '1', '4', 'N', 0, 8, 8, 8, 'Y')")
        Try
            Using form As New WicRefUtil.frmFoodItemBaseCatLimits(CType(Nothing, System.Drawing.Icon))
                form.Show()
                Dim grid As DataGridView = CType(Member(form, "dgv"), DataGridView)
                ' The row is wrapped the way the grid does before a user delete; Cancel starts as
                ' False.
                Dim deleting As New DataGridViewRowCancelEventArgs(grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("BASEFOODCATEGORYID")) = "L" AndAlso CStr(CType(r.DataBoundItem, DataRowView)("WICSTATUS")) = "P"))
                ' The grid is passed as sender, as in a real Delete-key press; Answering answers
                ' any box shown.
                Answering(Sub() Run(form, "dgvBaseFoodCategory_UserDeletingRow", grid, deleting))
                ' The handler must set Cancel to keep the row, because a food item's own limits
                ' still use it.
                Assert.True(deleting.Cancel)
            End Using
        Finally
            ' Cleanup runs child first: item limits, then the food item, then the base limits.
            mServices.NewCentralHelper().ExecuteNonQuery("DELETE FROM FoodItemLimits WHERE FoodItemID = 903")
            mServices.NewCentralHelper().ExecuteNonQuery("DELETE FROM FOODITEM WHERE FOODITEMID = 903")
            mServices.NewCentralHelper().ExecuteNonQuery("DELETE FROM BaseFoodCategoryLimits WHERE BASEFOODCATEGORYID = 'L'")
        End Try
    End Sub

    ''' <summary>Runs the job, answering each box it shows (Yes unless told); the boxes' texts.</summary>
    Private Shared Function Answering(ByVal job As Action, Optional ByVal reply As DialogResult = DialogResult.Yes) As List(Of String)
        ' Collects the text of every box answered while the job runs; the list is empty if none
        ' appears.
        Dim shown As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, and a modal box runs its own message loop.
        ' So ticks fire while the job is blocked waiting on the box.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    ' ToList takes a snapshot, because closing a box changes
                                    ' Application.OpenForms while it is being enumerated.
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                        ' A non-public msgbox_text field, if the box type has one,
                                        ' is read in preference to the form's caption.
                                        Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                        shown.Add(If(text Is Nothing, box.Text, CStr(text.GetValue(box))))
                                        ' Setting DialogResult on a modal form closes it, and that
                                        ' value is what the waiting call receives.
                                        box.DialogResult = reply
                                    Next
                                End Sub
        answer.Start()
        Try
            job()
        Finally
            ' Stopping in Finally keeps the timer from answering boxes in later code, even when
            ' the job throws.
            answer.Stop()
        End Try
        Return shown
    End Function

    ''' <summary>
    ''' Windows Forms controls declared WithEvents in VB are properties, not fields, so GetProperty
    ''' is used. A name that does not exist gives Nothing and a NullReferenceException here.
    ''' </summary>
    Private Shared Function Member(ByVal form As Form, ByVal name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
    End Function

    Private Shared Sub Run(ByVal form As Form, ByVal name As String, ByVal ParamArray args() As Object)
        ' Looks the handler up by name. Overloads of the same name would make GetMethod throw
        ' AmbiguousMatchException, and an exception inside the handler arrives wrapped in
        ' TargetInvocationException.
        form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(form, args)
    End Sub

End Class
