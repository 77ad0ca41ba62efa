' Loads one food package list for a serial number and inventory location from the direct
' distribution service and shows its items in a grid with today's, previous and total redemption
' amounts. On Load, InitializeInterface builds the grid columns, fetches the items into the shared
' mRedeemGroceryLists collection and fills the header labels and totals, so SerialNo and
' InventoryLocation must be set before the form loads. Double-clicking a cell or pressing the
' distribute button opens a dialog for the selected row; on OK the totals and button states are
' recomputed from the same collection. Print receipt saves the collection when today's amount is
' positive, then fetches and prints the receipts, and view details hands the collection to a
' detail form.
Imports WIC.DirectDistribution
Imports WIC.Windows.Common.GuiUtils

Public Class frmRedeemGroceryList


#Region "Public Interface"

    ''' <summary>
    ''' Sent to the GetGroceryItems service call and, through mSerialNo, to GetGroceryListReceipts
    ''' and the details form, so it must be set before the form loads.
    ''' </summary>
    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal value As String)
            mSerialNo = value
        End Set
    End Property

    ''' <summary>
    ''' Sent with SerialNo to the grocery item query; if it is never set, the query gets 0.
    ''' </summary>
    Public Property InventoryLocation() As Integer
        Get
            Return mInventoryLocation
        End Get
        Set(ByVal Value As Integer)
            mInventoryLocation = Value
        End Set
    End Property

    ''' <summary>
    ''' Called by btnCancel_Click inside its wait cursor and exception handler; the base body is
    ''' empty, so cancel does nothing unless a subclass overrides it.
    ''' </summary>
    Public Overridable Sub OnCancel_Click()


    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Set up the screen and display the food package list and its redemption totals
    ''' </summary>
    ''' <remarks>
    ''' Adds the table style to the data grid, loads the grocery list items and
    ''' totals today's and previous redemptions.
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub InitializeInterface()

        Dim ex As Exception
        Try
            Text = InitialWindowTitle
            ' Add a table style & load the collection class
            AddColumnsToDataGrid()

            'Fill Data grid
            GetGroceryItems()

            ' The header values come from the first item only, so the code relies on the service
            ' returning at least one item; any exception here reaches Load's HandleException.
            lblStateWICIDValue.Text = mRedeemGroceryLists(0).StateWicID
            lblGroceryListIDValue.Text = mRedeemGroceryLists(0).SerialNo
            lblParticipantNameValue.Text = mRedeemGroceryLists(0).ParticipantName
            lblFirstUseDateValue.Text = mRedeemGroceryLists(0).FirstUseDate
            lblLastUseDateValue.Text = mRedeemGroceryLists(0).LastUseDate
            mPrintReceipt = False


            ' The form field mRedeemGroceryList serves as the loop variable, and the sums add onto
            ' the existing field values. Example: two items with today 5.00 and 3.50 and previous
            ' 10.00 and 0 give today 8.50, previous 10.00 and total 18.50.
            For Each mRedeemGroceryList In mRedeemGroceryLists
                mTodayRedemptionAmount = mTodayRedemptionAmount + mRedeemGroceryList.TodayRedemption
                mPreviousRedemptionAmount = mPreviousRedemptionAmount + mRedeemGroceryList.PreviousRedemption
                ' A single item with EnablePrintReceipt above zero allows printing even when
                ' nothing was redeemed today.
                If mRedeemGroceryList.EnablePrintReceipt > 0 Then
                    mPrintReceipt = True
                End If
            Next
            mTotalRedemptionAmount = mTodayRedemptionAmount + mPreviousRedemptionAmount

            ' Here the buttons are only switched on; DistributeFoods later turns them on or off
            ' from recomputed totals.
            If mTotalRedemptionAmount > 0 Then
                btnViewDetails.Enabled = True
            End If

            If mTodayRedemptionAmount > 0 Or mPrintReceipt = True Then
                btnPrintReceipt.Enabled = True
            End If

            ' With "$###.00", 8.5 shows as "$8.50" and zero as "$.00". btnPrintReceipt_Click
            ' converts the today label back to a number to decide whether to save.
            lblTodayRedemptionValue.Text = Format(mTodayRedemptionAmount, "$###.00")
            lblPreviousRedeemValue.Text = Format(mPreviousRedemptionAmount, "$###.00")
            lblTotalRedemptionValue.Text = Format(mTotalRedemptionAmount, "$###.00")

        Catch ex

            Throw ex
        End Try
    End Sub


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Create the columns that will be displayed in the data grid
    ''' </summary>
    ''' <remarks>
    ''' Creates the table style and the columns for each item within the collection
    ''' and add the table style to the data grid.
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub AddColumnsToDataGrid()
        ' The mapping name "RedeemGroceryLists" is also how the MouseUp handler finds this style
        ' to look up a clicked column's property name.
        Dim tsGroceryLists As New DataGridTableStyle

        tsGroceryLists.RowHeadersVisible = False
        tsGroceryLists.MappingName = "RedeemGroceryLists"

        'Grocery List Items
        AddColumnToTableStyle(tsGroceryLists, "DistributionItemDesc", "Distribution Item", 350, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tsGroceryLists, "ItemQuantity", "Issued", 60, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tsGroceryLists, "DistributedQty", "Distributed", 60, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tsGroceryLists, "AvailableQty", "Available", 60, "", HorizontalAlignment.Left, False)

        ' Add style to grid
        dgDistributionItems.TableStyles.Add(tsGroceryLists)

        ' Built-in header sorting is off; header clicks are sorted by the MouseUp handler through
        ' SortDataGrid instead.
        dgDistributionItems.AllowSorting = False
        dgDistributionItems.TabStop = True
        dgDistributionItems.AllowNavigation = False
        dgDistributionItems.Refresh()

        tsGroceryLists = Nothing ' Release memory for variable

    End Sub

    ''' <summary>
    ''' Empties the shared collection, asks the service for the item XML for SerialNo and
    ''' InventoryLocation, fills the collection with Translator.fromXML, and binds it to the grid
    ''' only when it has items.
    ''' </summary>
    Private Sub GetGroceryItems()

        Dim response As String
        Dim Translator As DRALENIA.BPDS.DataAccess.Translator

        Try

            Translator = New DRALENIA.BPDS.DataAccess.Translator

            ' Clearing first keeps a reload from appending to items already in the collection.
            mRedeemGroceryLists.Clear()

            response = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.GetGroceryItems(SerialNo, InventoryLocation)

            Translator.fromXML(response, mRedeemGroceryLists)

            ' Release object memory
            Translator = Nothing


            ' Bind the table to the data grid

            If mRedeemGroceryLists.Count > 0 Then
                ' A fresh BindingContext and a null DataSource before rebinding make the grid drop
                ' any earlier binding and position.
                dgDistributionItems.BindingContext = New BindingContext
                dgDistributionItems.DataSource = Nothing
                dgDistributionItems.DataSource = mRedeemGroceryLists
            End If


        Catch ex As Exception

            ' Re-throw the exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Opens the distribute dialog for the grid's current row. When the dialog returns OK, it
    ''' recomputes the today and total labels and both button states from the collection. The
    ''' previous label and the total fields are left as they are.
    ''' </summary>
    Private Sub DistributeFoods()
        Dim i As Int16
        Dim frmDF As frmDistributeFoodItems
        Dim NewTodayValue As Decimal
        Dim NewTotalValue As Decimal
        Try
            If dgDistributionItems.DataSource IsNot Nothing Then
                dgDistributionItems.Select(dgDistributionItems.CurrentCell.RowNumber)
                ' The dialog opens when stock remains, or when none remains but something was
                ' redeemed today. Example: issued 4, distributed 4, available 0, today 2.00 opens
                ' the dialog; with today 0 the message below is shown instead.
                If mRedeemGroceryLists(dgDistributionItems.CurrentCell.RowNumber).AvailableQty > 0 Or (mRedeemGroceryLists(dgDistributionItems.CurrentCell.RowNumber).AvailableQty = 0 And mRedeemGroceryLists(dgDistributionItems.CurrentCell.RowNumber).TodayRedemption > 0) Then
                    frmDF = New frmDistributeFoodItems
                    'Set redeem item selected
                    frmDF.RedeemGroceryList() = mRedeemGroceryLists(dgDistributionItems.CurrentCell.RowNumber)

                    frmDF.ShowDialog()

                    NewTodayValue = 0
                    NewTotalValue = 0

                    ' Only OK recomputes the totals; any other result leaves the labels unchanged.
                    If frmDF.DialogResult = DialogResult.OK Then

                        For i = 0 To (mRedeemGroceryLists.Count - 1)

                            NewTodayValue = NewTodayValue + mRedeemGroceryLists(i).TodayRedemption
                            ' The total adds previous redemptions the same way InitializeInterface
                            ' does. Print enabling below looks only at today's amount, not at
                            ' EnablePrintReceipt.
                            NewTotalValue = NewTotalValue + mRedeemGroceryLists(i).TodayRedemption + mRedeemGroceryLists(i).PreviousRedemption
                        Next
                        lblTodayRedemptionValue.Text = Format(NewTodayValue, "$###.00")

                        lblTotalRedemptionValue.Text = Format(NewTotalValue, "$###.00")

                        If (NewTodayValue > 0) Then
                            btnPrintReceipt.Enabled = True
                        Else
                            btnPrintReceipt.Enabled = False
                        End If

                        If (NewTotalValue > 0) Then
                            btnViewDetails.Enabled = True
                        Else
                            btnViewDetails.Enabled = False
                        End If

                        Me.Refresh()

                    End If

                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed here.
                    frmDF.Dispose()
                Else

                    MsgBox("The quantity issued for this item has been distributed.  Please Veiw Details for distribution history.", MsgBoxStyle.Exclamation, InitialWindowTitle)
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

#Region "Protected"


#End Region

#Region "Private"

    ''' <summary>
    ''' Shows a wait cursor while the interface loads and the help file and topic are attached; load
    ''' errors are reported through HandleException, and Finally restores the cursor either way.
    ''' </summary>
    Private Sub frmRedeemGroceryList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Initialize the interface
            InitializeInterface()

            hpDirectDistribution.HelpNamespace = DirectDistributionHelpConstants.HelpFile
            hpDirectDistribution.SetHelpKeyword(Me, "DirectD\Redeem_Food_Package_List_SCREEN.htm")

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            OnCancel_Click()
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' When the press began on a column border, the release ends a resize and is not treated as a
    ''' header click. Only header clicks on a bound grid call SortDataGrid, passing the column's
    ''' mapping name and the stored sort state.
    ''' </summary>
    Private Sub dgDistributionItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgDistributionItems.MouseUp
        If IsGridResize Then Exit Sub
        Dim hti As DataGrid.HitTestInfo
        Dim ptMouseClick As New Point(e.X, e.Y)
        Try
            hti = CType(sender, DataGrid).HitTest(ptMouseClick)
            If dgDistributionItems.DataSource IsNot Nothing Then
                If hti.Type = DataGrid.HitTestType.ColumnHeader And Not dgDistributionItems.DataSource Is Nothing Then

                    'Fill Grid can only sort mRedeemGroceryLists
                    WIC.Windows.Common.GuiUtils.SortDataGrid(CType(dgDistributionItems, System.Windows.Forms.DataGrid), dgDistributionItems.TableStyles("RedeemGroceryLists").GridColumnStyles.Item(hti.Column).MappingName, mSortColumn, mSortDirection)

                End If
            End If
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Records whether the press hit a column border for MouseUp to read; on error the flag is
    ''' cleared so header sorting is not blocked.
    ''' </summary>
    Private Sub dgDistributionItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgDistributionItems.MouseDown
        Try
            Dim hti As DataGrid.HitTestInfo = dgDistributionItems.HitTest(e.X, e.Y)
            IsGridResize = hti.Type = DataGrid.HitTestType.ColumnResize
        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub

    ''' <summary>
    ''' EventArgs carries no position, so the cursor position is converted to grid coordinates; only
    ''' a hit on a cell opens the distribute dialog.
    ''' </summary>
    Private Sub dgDistributionItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDistributionItems.DoubleClick

        ' Get the location of the double click.
        Dim P As Point = dgDistributionItems.PointToClient(Cursor.Position)
        ' Get the information about the DataGrid.
        Dim ht As DataGrid.HitTestInfo = dgDistributionItems.HitTest(P)
        If ht.Type = DataGrid.HitTestType.Cell Then
            DistributeFoods()
        End If

    End Sub

    Private Sub btnDistributeFoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDistributeFoods.Click
        Try
            DistributeFoods()

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        End Try
    End Sub

    ''' <summary>
    ''' When today's label is above zero, saves the collection as XML through SaveGroceryListTrans.
    ''' It then fetches the receipts for mSerialNo and prints them with the report heading as the
    ''' only parameter. If no receipts come back, it shows a resource message. It then sets the
    ''' dialog result to OK.
    ''' </summary>
    Private Sub btnPrintReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReceipt.Click
        Dim SavedLists As String = String.Empty
        Dim GroceryListTrans As String
        Dim GroceryListTranses As RedeemGroceryList = New RedeemGroceryList
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim GroceryListReceipts As String
        Dim GLReceipts As GroceryListReceipts
        Dim ReportParameters() As WIC.Reporting.ReportParameter

        Cursor = Cursors.WaitCursor

        Try

            ' The save happens only when today's amount is positive. Receipts are still fetched
            ' below, so a list enabled by EnablePrintReceipt can print without saving.
            If CDbl(lblTodayRedemptionValue.Text) > 0 Then
                translator.toXML(mRedeemGroceryLists, SavedLists)
                GroceryListTrans = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.SaveGroceryListTrans(SavedLists)
            End If

            GLReceipts = New GroceryListReceipts
            Dim rptHead As New WIC.Reporting.ReportParameter

            GroceryListReceipts = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.GetGroceryListReceipts(mSerialNo)
            translator.fromXML(GroceryListReceipts, GLReceipts)

            If Not GLReceipts Is Nothing AndAlso GLReceipts.Count > 0 Then


                ' A one-element ReportParameter array holding the RPTHEADING value for the receipt
                ' report.
                ReportParameters = Array.CreateInstance(rptHead.GetType(), 1)
                ReportParameters(0) = New WIC.Reporting.ReportParameter
                ReportParameters(0).Name = "RPTHEADING"
                ReportParameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New GroceryListReceiptDefinition(GLReceipts, ReportParameters), WIC.[Shared].Settings.PrinterType.Local, 1, 1, 1)
            Else
                ' Shown when the receipt query returns nothing to print.
                MsgBox(mResourceManager.GetString(10204), MsgBoxStyle.Exclamation, MyBase.Text)

            End If

            ' Set even when no receipt printed; for a form shown with ShowDialog this closes it
            ' and returns OK to the caller.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            GroceryListTranses = Nothing
            translator = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Passes the serial number, the total label's text and the shared collection to the details
    ''' form, shows it modally and disposes it afterwards.
    ''' </summary>
    Private Sub btnViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDetails.Click
        Dim frmGroceryListDetails As frmGroceryListDetails = New frmGroceryListDetails
        frmGroceryListDetails.SerialNo = SerialNo
        frmGroceryListDetails.TotalRedemptionValue() = lblTotalRedemptionValue.Text
        frmGroceryListDetails.RedeemGroceryLists() = mRedeemGroceryLists
        frmGroceryListDetails.ShowDialog()
        frmGroceryListDetails.Dispose()

    End Sub

    Private Sub dgDistributionItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDistributionItems.Leave
    End Sub

    ''' <summary>
    ''' Entering the grid turns on the distribute button.
    ''' </summary>
    Private Sub dgDistributionItems_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDistributionItems.Enter
        btnDistributeFoods.Enabled = True
    End Sub

    ''' <summary>
    ''' A click on a cell highlights the whole current row.
    ''' </summary>
    Private Sub dgDistributionItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDistributionItems.Click
        ' Get the location of the click.
        Dim P As Point = dgDistributionItems.PointToClient(Cursor.Position)
        ' Get the information about the DataGrid.
        Dim ht As DataGrid.HitTestInfo = dgDistributionItems.HitTest(P)
        ' The user clicked on a cell.
        If (ht.Type = DataGrid.HitTestType.Cell) Then
            dgDistributionItems.Select(dgDistributionItems.CurrentRowIndex)

        End If

    End Sub

#End Region

#Region "Variables"

    Private Const InitialWindowTitle As String = "Redeem Food Package List"
    ''' <summary>
    ''' Sort column and direction are kept between header clicks and passed to SortDataGrid each
    ''' time.
    ''' </summary>
    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' Used only as the loop variable in InitializeInterface.
    ''' </summary>
    Private mRedeemGroceryList As RedeemGroceryList = New RedeemGroceryList
    Private mRedeemGroceryLists As RedeemGroceryLists = New RedeemGroceryLists
    Private mSerialNo As String
    ''' <summary>
    ''' Today, previous and total amounts are summed only in InitializeInterface; DistributeFoods
    ''' recomputes into locals and does not update these fields.
    ''' </summary>
    Private mTodayRedemptionAmount As Decimal
    Private mPreviousRedemptionAmount As Decimal
    Private mTotalRedemptionAmount As Decimal
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    Private mInventoryLocation As Integer
    ''' <summary>
    ''' True when any loaded item has EnablePrintReceipt above zero; set only in
    ''' InitializeInterface.
    ''' </summary>
    Private mPrintReceipt As Boolean
    ''' <summary>
    ''' Set in MouseDown and read in MouseUp so a column resize does not trigger a sort.
    ''' </summary>
    Private IsGridResize As Boolean = False


#End Region

End Class
