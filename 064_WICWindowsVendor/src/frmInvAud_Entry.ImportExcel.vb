' Imports an inventory audit spreadsheet into the form's dgv grid, and opens the audit documents
' dialog. The import reads the first table of the DataSet that DatasetExcelConversion builds from
' the chosen file. Column 0 is a UPC or a distribution item ID depending on ByUPC, column 2 is
' price, column 3 is shelf count and column 4 is storage count. Each branch, chosen by FirstAudit,
' first makes a validation pass that may throw before the grid is touched, then asks before hiding
' existing rows, then makes a load pass that hands accepted rows to LoadEntryRow_TryThis. Any
' exception is reported through HandleException with the form caption.
Imports WIC.Vendor
Imports WIC.Windows.Common

Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "INSTANCE VARIABLES"

#End Region

    ''' <summary>
    ''' Only ds.Tables(0) is read, so any further tables are ignored, and column 1 of each row is
    ''' never read.
    ''' </summary>
    Private Sub btnImportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click
        ' The wait cursor is set before Try so that the Finally block restores it on every exit,
        ' including the Exit Sub when the user declines the overwrite and each thrown "Invalid
        ' file." error.
        Cursor = Cursors.WaitCursor
        Try
            Dim ds As New DataSet()
            ' Stays True until an accepted row in the FirstAudit validation pass has a non-DBNull
            ' value in column 2, 3 or 4 that passes CheckConversionErrors. It tracks empty cells
            ' rather than zero values, so a row with price 0 still clears it.
            Dim bAllandOnlyEntryValuesAreZeros As Boolean = True
            Dim bNoEntryValuesWereFound As Boolean = True

            With New OpenFileDialog
                ' Cancelling the dialog skips the whole import and leaves the grid as it is.
                .Filter = "Excel Files (*.xls;*.xlsx;)|*.xls;*.xlsx;"
                If .ShowDialog() = DialogResult.OK Then
                    Dim pathAndFilename As String = .FileName

                    Dim converter As New DatasetExcelConversion
                    ds = converter.ConvertFileToDataSet(pathAndFilename)

                    ' A Nothing result, a DataSet with no tables and a first table with no rows
                    ' all end here and reach the user through HandleException.
                    If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Throw New Exception("Invalid file.")

                    ' Set True, not False, once a row resolves to a usable item: either a UPC with
                    ' a positive DistributionItemID or an accepted ID. The check after the loop
                    ' therefore throws only when no such row exists.
                    Dim bNoValidUPCsFound As Boolean = False
                    ' FirstAudit accepts items that the lookups mark IsIncludeInInventoryAudit or
                    ' that appear in the initial lists, while the Else branch accepts only items
                    ' in the acceptable lists.
                    If FirstAudit Then
                        'parse the file
                        For Each dr As DataRow In ds.Tables(0).Rows
                            ' This pass only validates; the entries built here are not added to
                            ' the grid.
                            Dim newInvAudEntry As New InvAuditEntry

                            If ByUPC Then
                                'ByUPC
                                newInvAudEntry.UPCCode = Fixnull(dr(0), TypeCode.String)
                                Dim aUPC As New WIC.FoodInstruments.UPC
                                aUPC = mUPCs.GetUPCItem(newInvAudEntry.UPCCode)
                                ' A UPC passes if the lookup finds it with
                                ' IsIncludeInInventoryAudit set, or if it is in mListOfInitialUPC.
                                ' Or does not short-circuit, so both sides are evaluated for every
                                ' row.
                                If (aUPC IsNot Nothing AndAlso aUPC.IsIncludeInInventoryAudit = True) _
                                Or mListOfInitialUPC.Contains(newInvAudEntry.UPCCode) = True Then
                                    'this upc is valid at least during this audit period
                                    If aUPC IsNot Nothing Then
                                        ' A UPC accepted only through mListOfInitialUPC with no
                                        ' lookup result, or one whose DistributionItemID is 0 or
                                        ' less, still has its value columns range-checked below
                                        ' but does not count as a valid row.
                                        If aUPC.DistributionItemID > 0 Then
                                            'this item is accessable during this audit period
                                            If CheckConversionErrors(aUPC.DistributionItemID, TypeCode.Int64) Then
                                                newInvAudEntry.DistributionItemID = aUPC.DistributionItemID
                                            End If
                                            bNoValidUPCsFound = True
                                        End If
                                    End If
                                Else

                                    ' Rows whose UPC is not accepted skip the range checks, so
                                    ' their value columns cannot fail the file.
                                    Continue For
                                End If
                            Else
                                'ByID
                                'need to test whether it is too large to convert to integer----item id 
                                'there maybe databae data import issues.
                                'default to DistributionItemID
                                Dim currID As String = Fixnull(dr(0), TypeCode.String)
                                Dim fdi As New WIC.FoodInstruments.FoodDistributionItem
                                fdi = mFDIs.GetFoodDistributionItem(currID)
                                ' Val parses only the leading numeric part of the text, so an ID
                                ' such as "123abc" is looked up in mListOfInitialID as 123.
                                If (fdi IsNot Nothing AndAlso fdi.IsIncludeInInventoryAudit = True) _
                                Or mListOfInitialID.Contains((Val(currID))) = True Then
                                    'this item id is valid at least during this audit period
                                    If CheckConversionErrors(dr(0), TypeCode.Int32) Then
                                        ' The value is read as Int64 and narrowed to Integer with
                                        ' CType, which throws OverflowException outside Integer
                                        ' range; the CheckConversionErrors Int32 test gates this
                                        ' assignment.
                                        newInvAudEntry.DistributionItemID = CType(Fixnull(dr(0), TypeCode.Int64), Integer)
                                    End If
                                    bNoValidUPCsFound = True
                                Else
                                    Continue For
                                End If
                            End If

                            ' Example: a price of 1000 exceeds 999.99 and throws, aborting the
                            ' import before the overwrite prompt, so the grid is left unchanged.
                            ' Any non-DBNull value here also clears
                            ' bAllandOnlyEntryValuesAreZeros.
                            If CheckConversionErrors(dr(2), TypeCode.Double) Then
                                If (IsDBNull(dr(2)) = False) Then bAllandOnlyEntryValuesAreZeros = False
                                Dim entryValue As Decimal = Fixnull(dr(2), TypeCode.Double)  'handles bad inputs
                                If entryValue < 0 Or entryValue > 999.99 Then
                                    Throw New Exception("Invalid file.")
                                End If
                                newInvAudEntry.Price = Fixnull(dr(2), TypeCode.Double) 'handles bad inputs
                            End If

                            If CheckConversionErrors(dr(3), TypeCode.Int32) Then
                                If IsDBNull(dr(3)) = False Then bAllandOnlyEntryValuesAreZeros = False
                                Dim entryValue As Integer = Fixnull(dr(3), TypeCode.Int32)  'handles bad inputs
                                ' Shelf counts must be 0 through 9999, so a count of 10000 rejects
                                ' the whole file.
                                If entryValue < 0 Or entryValue > 9999I Then
                                    Throw New Exception("Invalid file.")
                                End If
                                newInvAudEntry.ShelfCnt = Fixnull(dr(3), TypeCode.Int32) 'handles bad inputs
                            End If

                            If CheckConversionErrors(dr(4), TypeCode.Int32) Then
                                If IsDBNull(dr(4)) = False Then bAllandOnlyEntryValuesAreZeros = False
                                Dim entryValue As Integer = Fixnull(dr(4), TypeCode.Int32)  'handles bad inputs
                                ' Storage counts allow a wider range, 0 through 999999.
                                If entryValue < 0 Or entryValue > 999999I Then
                                    Throw New Exception("Invalid file.")
                                End If
                                newInvAudEntry.StorageCnt = Fixnull(dr(4), TypeCode.Int32) 'handles bad inputs
                            End If
                        Next

                        ' The first check wins: a file with no usable item is reported as invalid
                        ' even when it also has no values.
                        If bNoValidUPCsFound = False Then
                            'all the UPCs on file are unknown or not applicable for this vendor and retailer
                            Throw New Exception("Invalid file.")
                        ElseIf bAllandOnlyEntryValuesAreZeros = True Then
                            ' Reached when every accepted row left columns 2, 3 and 4 empty, for
                            ' example a sheet with only IDs filled in.
                            Throw New Exception("The file does not include data for import.")
                        End If

                        'confirm the overwrite--if necessary
                        Dim bOverwriteCurrentEntry As Boolean = False
                        ' Only visible rows that are not the new-row placeholder count as existing
                        ' data, so rows hidden by an earlier import do not trigger the prompt.
                        If Me.dgv.RowCount > 0 Then
                            For Each row As DataGridViewRow In Me.dgv.Rows
                                If Not row.IsNewRow And row.Visible = True Then bOverwriteCurrentEntry = True
                            Next
                        End If

                        If bOverwriteCurrentEntry Then
                            Dim msg As String = "Do you want to overwrite the data in the Vendor Inventory data grid?"
                            If MsgBox(msg, vbQuestion + vbYesNo, Me.Text) = MsgBoxResult.Yes Then
                                'clear all the data in the grid to avoid default behavior -- overwritten
                                For Each row As DataGridViewRow In Me.dgv.Rows
                                    If Not row.IsNewRow Then
                                        ' Existing rows are hidden rather than removed, which is
                                        ' also why the visibility test above ignores them on the
                                        ' next import.
                                        row.Visible = False
                                    End If
                                Next
                            Else
                                ' Declining leaves the grid untouched, and the Finally block still
                                ' restores the cursor.
                                Exit Sub
                            End If
                        End If

                        For Each dr As DataRow In ds.Tables(0).Rows
                            Dim newInvAudEntry As New InvAuditEntry
                            ' Only rows with all three value columns filled are loaded. A row with
                            ' any of them DBNull is skipped silently, even though it passed
                            ' validation.
                            If IsDBNull(dr(2)) = False And IsDBNull(dr(3)) = False And IsDBNull(dr(4)) = False Then
                                If ByUPC Then
                                    'ByUPC
                                    newInvAudEntry.UPCCode = Fixnull(dr(0), TypeCode.String)
                                    'here we can override the DistributionItemID so... no checks must be done already 
                                    ' (because we have already established that there are records on the file (i.e. bNoValidUPCsFound = false)
                                    Dim aUPC As New WIC.FoodInstruments.UPC
                                    aUPC = mUPCs.GetUPCItem(newInvAudEntry.UPCCode)
                                    'Only the upcs accepted by the validation pass are loaded
                                    If aUPC IsNot Nothing AndAlso (aUPC.IsIncludeInInventoryAudit = True _
                                    Or mListOfInitialUPC.Contains(newInvAudEntry.UPCCode) = True) Then
                                        ' Unlike the validation pass, this test needs a lookup
                                        ' result, so a UPC known only through mListOfInitialUPC is
                                        ' skipped here. A DistributionItemID of 0 or less also
                                        ' skips the row.
                                        If aUPC.DistributionItemID > 0 Then
                                            newInvAudEntry.DistributionItemID = aUPC.DistributionItemID
                                        Else
                                            Continue For
                                        End If
                                    Else
                                        Continue For
                                    End If
                                Else
                                    'ByID
                                    Dim currID As String = Fixnull(dr(0), TypeCode.String)
                                    Dim fdi As New WIC.FoodInstruments.FoodDistributionItem
                                    fdi = mFDIs.GetFoodDistributionItem(currID)
                                    ' Same acceptance test as in validation, with the Int32 check
                                    ' folded in, so a row whose ID fails it is skipped rather than
                                    ' loaded without an ID.
                                    If ((fdi IsNot Nothing AndAlso fdi.IsIncludeInInventoryAudit = True) _
                                    Or mListOfInitialID.Contains((Val(currID))) = True) _
                                    AndAlso CheckConversionErrors(dr(0), TypeCode.Int32) Then
                                        newInvAudEntry.DistributionItemID = CType(Fixnull(dr(0), TypeCode.Int64), Integer)
                                    Else
                                        Continue For
                                    End If
                                End If

                                newInvAudEntry.Price = Fixnull(dr(2), TypeCode.Double) 'handles bad inputs
                                newInvAudEntry.ShelfCnt = Fixnull(dr(3), TypeCode.Int32) 'handles bad inputs
                                newInvAudEntry.StorageCnt = Fixnull(dr(4), TypeCode.Int32) 'handles bad inputs
                                ' Each accepted entry is handed to LoadEntryRow_TryThis one at a
                                ' time, in file order.
                                LoadEntryRow_TryThis(newInvAudEntry)
                            End If
                        Next
                        If FirstAudit Then
                            ' Dropdowns are reloaded after the grid rows are added.
                            LoadAllDropdowns()
                        End If

                    Else
                        'Not FirstAudit
                        '=================================
                        'validate the file
                        'need to know if at least one valid upc was found
                        Dim bHasValidUPC As Boolean = False
                        'need to evaluate variance between oroginal value and the audited value
                        'more specifically need to flag a high amount of %change 
                        'perhaps corrective action
                        Dim bHighVariation As Boolean = False
                        'evaluate the dataset for errors
                        For Each dr As DataRow In ds.Tables(0).Rows
                            Dim newInvAudEntry As New InvAuditEntry

                            ' idEntry is computed for every row, in ByUPC mode too, but only the
                            ' ByID test below uses it.
                            Dim idEntry As Long = Fixnull(dr(0), TypeCode.Int64)
                            'check to make sure all column 2 and are not NULL
                            If IsDBNull(dr(2)) = False And IsDBNull(dr(3)) = False And IsDBNull(dr(4)) = False Then
                                'default to upc
                                If ByUPC Then
                                    'ByUPC
                                    newInvAudEntry.UPCCode = Fixnull(dr(0), TypeCode.String)
                                    ' The list must exist, be non-empty and contain the UPC.
                                    ' Otherwise the row is not counted, but its value columns are
                                    ' still range-checked below.
                                    If (mListOfAcceptableUPC IsNot Nothing) _
                                    AndAlso (mListOfAcceptableUPC.Count > 0) _
                                    AndAlso (mListOfAcceptableUPC.Contains(newInvAudEntry.UPCCode) = True) Then
                                        Dim aUPC As New WIC.FoodInstruments.UPC
                                        aUPC = mUPCs.GetUPCItem(newInvAudEntry.UPCCode)
                                        If aUPC IsNot Nothing Then
                                            If (aUPC.DistributionItemID > 0) Then
                                                If CheckConversionErrors(aUPC.DistributionItemID, TypeCode.Int64) Then
                                                    newInvAudEntry.DistributionItemID = aUPC.DistributionItemID
                                                End If
                                                bHasValidUPC = True
                                            End If
                                        End If
                                    End If
                                Else
                                    'ByID
                                    If (mListOfAcceptableID IsNot Nothing) _
                                    AndAlso (mListOfAcceptableID.Count > 0) _
                                    AndAlso (mListOfAcceptableID.Contains(idEntry) = True) Then
                                        Dim newDistID As String = Fixnull(dr(0), TypeCode.String)
                                        If CheckConversionErrors(dr(0), TypeCode.Int32) Then
                                            newInvAudEntry.DistributionItemID = CType(Fixnull(dr(0), TypeCode.Int64), Integer)
                                        End If
                                        bHasValidUPC = True
                                    End If
                                End If
                                'allow price to become a variable and confirm that something is entered.
                                If CheckConversionErrors(dr(2), TypeCode.Double) Then
                                    ' Range checks here run for every row whose three value
                                    ' columns are filled, whether its ID was accepted or not. For
                                    ' example, an unknown UPC with shelf count 10001 still rejects
                                    ' the file, while a row with any empty value column is never
                                    ' checked.
                                    Dim entryValue As Decimal = Fixnull(dr(2), TypeCode.Double)  'handles bad inputs
                                    If entryValue < 0 Or entryValue > 999.99 Then
                                        Throw New Exception("Invalid file.")
                                    End If
                                    newInvAudEntry.Price = Fixnull(dr(2), TypeCode.Double) 'handles bad inputs
                                End If

                                If CheckConversionErrors(dr(3), TypeCode.Int32) Then
                                    Dim entryValue As Integer = Fixnull(dr(3), TypeCode.Int32)  'handles bad inputs
                                    If entryValue < 0 Or entryValue > 9999I Then
                                        Throw New Exception("Invalid file.")
                                    End If
                                    newInvAudEntry.ShelfCnt = Fixnull(dr(3), TypeCode.Int32) 'handles bad inputs
                                End If

                                If CheckConversionErrors(dr(4), TypeCode.Int32) Then
                                    'this gets triggered by the concatenated column data.
                                    Dim entryValue As Integer = Fixnull(dr(4), TypeCode.Int32)  'handles bad inputs
                                    If entryValue < 0 Or entryValue > 999999I Then
                                        Throw New Exception("Invalid file.")
                                    End If
                                    newInvAudEntry.StorageCnt = Fixnull(dr(4), TypeCode.Int32) 'handles bad inputs
                                End If

                            End If

                        Next

                        ' Because this throws when no row matched, reaching the load pass means
                        ' the acceptable list that ByUPC selects is non-null and non-empty, as
                        ' long as ByUPC is unchanged; the lookups below rely on that.
                        If bHasValidUPC = False Then
                            'all the UPCs on file are unknown (to the system), invalid or not applicable
                            Throw New Exception("Invalid file.")
                        End If

                        'As for now, ONLY PASS IN THE INVENTORY UPCS CURRENTLY ON FILE
                        'parse the file, confirm the overwrite--if necessary
                        Dim bOverwriteCurrentEntry As Boolean = False
                        If Me.dgv.RowCount > 0 Then
                            For Each row As DataGridViewRow In Me.dgv.Rows
                                If Not row.IsNewRow And row.Visible = True Then bOverwriteCurrentEntry = True
                            Next
                        End If

                        If bOverwriteCurrentEntry Then
                            Dim msg As String = "Do you want to overwrite the data in the Vendor Inventory data grid?"
                            If MsgBox(msg, vbQuestion + vbYesNo, Me.Text) = MsgBoxResult.Yes Then
                                'clear all the data in the grid to avoid default behavior -- overwritten
                                For Each row As DataGridViewRow In Me.dgv.Rows
                                    If Not row.IsNewRow Then
                                        row.Visible = False
                                    End If
                                Next
                            Else
                                Exit Sub
                            End If
                        End If


                        For Each dr As DataRow In ds.Tables(0).Rows
                            Dim newInvAudEntry As New InvAuditEntry

                            Dim idEntry As Long = Fixnull(dr(0), TypeCode.Int64)

                            If IsDBNull(dr(2)) = False And IsDBNull(dr(3)) = False And IsDBNull(dr(4)) = False Then
                                If ByUPC Then
                                    'ByUPC
                                    newInvAudEntry.UPCCode = Fixnull(dr(0), TypeCode.String)
                                    Dim aUPC As New WIC.FoodInstruments.UPC
                                    ' Loading needs both a lookup result and membership in
                                    ' mListOfAcceptableUPC. The list is not null-checked here
                                    ' because the validation pass already threw if it was Nothing
                                    ' or empty.
                                    aUPC = mUPCs.GetUPCItem(newInvAudEntry.UPCCode)
                                    'only the upcs in the list that was passed in are loaded
                                    If aUPC IsNot Nothing AndAlso mListOfAcceptableUPC.Contains(newInvAudEntry.UPCCode) Then
                                        ' A DistributionItemID of 0 or less skips the row even
                                        ' when the UPC is in the acceptable list.
                                        If aUPC.DistributionItemID > 0 Then
                                            newInvAudEntry.DistributionItemID = aUPC.DistributionItemID
                                        Else
                                            Continue For
                                        End If
                                    Else
                                        Continue For
                                    End If
                                Else
                                    'ByID
                                    'validate the listOfAcceptableIDs
                                    If (mListOfAcceptableID IsNot Nothing) _
                                    And (mListOfAcceptableID.Count > 0) _
                                    AndAlso (mListOfAcceptableID.Contains(idEntry) = True) _
                                    AndAlso CheckConversionErrors(dr(0), TypeCode.Int32) Then
                                        ' Narrowed to Integer after the Int32 check, as in the
                                        ' FirstAudit branch.
                                        newInvAudEntry.DistributionItemID = CType(Fixnull(dr(0), TypeCode.Int64), Integer)
                                    Else
                                        Continue For
                                    End If
                                End If
                                'populate the error free entries

                                newInvAudEntry.Price = Fixnull(dr(2), TypeCode.Double) 'handles bad inputs
                                newInvAudEntry.ShelfCnt = Fixnull(dr(3), TypeCode.Int32) 'handles bad inputs
                                newInvAudEntry.StorageCnt = Fixnull(dr(4), TypeCode.Int32) 'handles bad inputs
                                ' Only rows that pass every test reach the grid, and no dropdown
                                ' reload follows in this branch.
                                LoadEntryRow_TryThis(newInvAudEntry)
                            End If
                        Next

                    End If
                End If
            End With

        Catch ex As Exception
            ' Every failure, including each "Invalid file." thrown above, is shown through
            ' HandleException with the form caption, and the grid keeps whatever rows were already
            ' hidden or loaded.
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the attachments dialog for this vendor's audit occurrence as a modal window, passing
    ''' the vendor ID, ThisOccurence and the VendorAuditOccurence event type.
    ''' </summary>
    Private Sub btnScanDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScanDocument.Click
        Dim OccurenceDoclst As frmOccurenceDocuments = Nothing
        ' The dialog's mode starts as a copy of this form's FormMode and is only ever lowered to
        ' None below.
        Dim cFormMode As FormModeTypeEnum = FormMode
        Try
            OccurenceDoclst = New frmOccurenceDocuments(VendorInfo.Vendor.VendorId, ThisOccurence, EventsTypeEnum.VendorAuditOccurence)
            If FormMode <> Windows.Common.FormModeTypeEnum.None Then
                ' Example: with FirstAudit True and mStage 1, the dialog opens with FormMode None
                ' even if this form is in another mode. When this form's mode is already None, it
                ' stays None.
                If FirstAudit = True And mStage > 0 Then cFormMode = Windows.Common.FormModeTypeEnum.None
            End If
            OccurenceDoclst.FormMode = cFormMode
            OccurenceDoclst.Text = "Attach Audit Documents"
            OccurenceDoclst.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If OccurenceDoclst IsNot Nothing Then
                ' The dialog is disposed in Finally, so it is released even when ShowDialog
                ' throws; the Nothing check covers a constructor that failed before assignment.
                OccurenceDoclst.Dispose()
                OccurenceDoclst = Nothing
            End If
        End Try
    End Sub

    Private Sub WRiteDebug(ByVal s As String)
        Try

        Catch ex As Exception

        End Try
    End Sub

End Class
