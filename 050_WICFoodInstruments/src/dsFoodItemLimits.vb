' Turns food item limit rows into FoodItemLimit objects and keeps those rows in step with category
' limit rows. GetBOfromClass chooses a copy routine by row state and then calls a key helper for
' added or modified rows. AddNewRowFromCategoryLimit finds a row by food item and its four
' category fields, or creates one, then overwrites its quantities from the category row.
Partial Class dsFoodItemLimits
    Partial Public Class FoodItemLimitsDataTable
        Private Sub FoodItemLimitsDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.MaxQtyOnCheckColumn.ColumnName) Then
            End If

        End Sub

        ''' <summary>
        ''' Only Deleted, Added and Modified rows are copied; for an Unchanged or Detached row, cls
        ''' comes back new and empty, or as the caller passed it.
        ''' </summary>
        Public Function GetBOfromClass(ByVal R As FoodItemLimitsRow, Optional ByRef cls As FoodItemLimit = Nothing) As FoodItemLimit
            If cls Is Nothing Then cls = New FoodItemLimit()
            Select Case R.RowState
                Case Data.DataRowState.Deleted
                    ' A deleted row's current values can't be read, so its Original version is
                    ' used instead.
                    CopyClassDeleted(R, cls)
                Case Data.DataRowState.Added
                    CopyClass(R, cls)
                    WIC.Common.modDBHelper.SetOriginalKeyToNothing(cls)
                Case Data.DataRowState.Modified
                    CopyClass(R, cls)
                    WIC.Common.modDBHelper.CopyCurrentKeyToOriginalKey(cls)
            End Select
            Return cls
        End Function
        ''' <summary>
        ''' Only the five identifying fields are filled, so the quantity fields keep whatever cls
        ''' already held.
        ''' </summary>
        Private Sub CopyClassDeleted(ByVal R As FoodItemLimitsRow, ByRef cls As FoodItemLimit)
            cls.FoodItemID = CInt(R("FoodItemID", DataRowVersion.Original))
            cls.WICSTATUS = CStr(R("WICSTATUS", DataRowVersion.Original))
            cls.AGECATEGORYID = CStr(R("AGECATEGORYID", DataRowVersion.Original))
            cls.BREASTFEEDINGAMOUNT = CStr(R("BREASTFEEDINGAMOUNT", DataRowVersion.Original))
            cls.Multiples = CStr(R("Multiples", DataRowVersion.Original))
        End Sub
        Private Sub CopyClass(ByVal R As FoodItemLimitsRow, ByRef cls As FoodItemLimit)
            cls.FoodItemID = CInt(R.FoodItemID)
            cls.WICSTATUS = R.WICSTATUS
            cls.AGECATEGORYID = R.AGECATEGORYID
            cls.BREASTFEEDINGAMOUNT = R.BREASTFEEDINGAMOUNT
            cls.Multiples = R.Multiples
            cls.InitialQty = R.InitialQty
            cls.MinQty = R.MinQty
            cls.MaxQty = R.MaxQty
            cls.MaxRX = R.MaxRX
            cls.MaxFPIII = R.MaxFPIII
            cls.MaxQtyOnCheck = R.MaxQtyOnCheck
            cls.IncrementQty = R.IncrementQty
            cls.RetailPkgQty = R.RetailPkgQty
            ' A null Distribution becomes an empty string.
            cls.Distribution = If(R.IsDistributionNull, "", R.Distribution)
            ' A null IsActive counts as active, and the second check runs only when the flag is
            ' not null.
            cls.IsActive = R.IsIsActiveNull OrElse R.IsActive
        End Sub
        Public Sub AddNewRowFromCategoryLimit(ByVal CatRow As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow, ByVal foodItemID As Integer)
            Dim foodRow As FoodItemLimitsRow = Nothing
            For Each R As FoodItemLimitsRow In Rows
                ' Deleted rows are passed over, so a deleted match leads to a second, new row with
                ' the same five keys.
                If R.RowState <> DataRowState.Deleted AndAlso R.FoodItemID = foodItemID AndAlso R.WICSTATUS = CatRow.WICSTATUS AndAlso _
                  R.AGECATEGORYID = CatRow.AGECATEGORYID AndAlso R.BREASTFEEDINGAMOUNT = CatRow.BREASTFEEDINGAMOUNT AndAlso _
                  R.Multiples = CatRow.Multiples Then
                    foodRow = R
                    Exit For
                End If
            Next
            ' The new row stays detached until the end, so it is not in Rows while its fields are
            ' being set.
            If foodRow Is Nothing Then
                foodRow = DirectCast(NewRow(), FoodItemLimitsRow)
                foodRow.FoodItemID = foodItemID
                foodRow.WICSTATUS = CatRow.WICSTATUS
                foodRow.AGECATEGORYID = CatRow.AGECATEGORYID
                foodRow.BREASTFEEDINGAMOUNT = CatRow.BREASTFEEDINGAMOUNT
                foodRow.Multiples = CatRow.Multiples
            End If
            foodRow.InitialQty = CatRow.InitialQty
            foodRow.MinQty = CatRow.MinQty
            foodRow.MaxQty = CatRow.MaxQty
            foodRow.MaxRX = CatRow.MaxRX
            foodRow.MaxFPIII = CatRow.MaxFPIII
            foodRow.MaxQtyOnCheck = CatRow.MaxQtyOnCheck
            foodRow.IncrementQty = CatRow.IncrementQty
            foodRow.RetailPkgQty = CatRow.RetailPkgQty
            foodRow.Distribution = CatRow.Distribution
            foodRow.IsActive = CatRow.IsActive
            ' AgeWic is written to the row, but CopyClass never copies it to the object.
            foodRow.AgeWic = CatRow.AgeWic
            ' A row that was found is already in Rows; changing its fields makes an Unchanged row
            ' Modified.
            If foodRow.RowState = DataRowState.Detached Then Rows.Add(foodRow)
        End Sub
    End Class
End Class
