' Wraps a typed dsFoodInstrumentBalance dataset supplied by the caller and exposes its
' FoodInstrumentItems table for a read-only grid, showing issued, redeemed and remaining
' quantities for each food instrument and distribution item pair. Rows are located with the
' table's FindByFoodInstrumentIDDistributionItemID lookup on that pair of ids. A caller can check
' a pair with ItemExists or ValidQuantity, then apply an increment through UpdateRedeemedQty,
' which recomputes the remaining quantity and marks the row with flag "U". Every method reads the
' same ds field, so replacing DataSet changes what all later calls see.
Imports WIC.Common.Utilities
Imports WIC.Common.BaseTypes
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Common

Public Class FoodInstrumentBalance
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' The path is built from the application's base directory, one folder up and then into
    ''' Reports; it is fixed once per instance and nothing here checks that the file exists.
    ''' </summary>
    Public ReadOnly FoodListReportName As String = AppDomain.CurrentDomain.BaseDirectory + _
                                            "..\Reports\rptFoodList.rpt"
    ''' <summary>
    ''' Shared by every method and set by the constructor or the DataSet property; assigning a
    ''' reference does not copy the dataset, so edits made here land in the caller's dataset.
    ''' </summary>
    Private ds As dsFoodInstrumentBalance

    Public Property [DataSet]() As dsFoodInstrumentBalance
        Get
            Return ds
        End Get
        Set(ByVal Value As dsFoodInstrumentBalance)
            ds = Value
        End Set
    End Property

    ''' <summary>
    ''' Supplies the error texts that UpdateRedeemedQty adds to its rule list, looked up by numeric
    ''' resource key.
    ''' </summary>
    Private mResourceManager As New Common.ResourceManager

    Public Sub New(ByVal FoodInstrumentBalanceDataSet As dsFoodInstrumentBalance)
        ds = FoodInstrumentBalanceDataSet
    End Sub

#Region " Public Methods "

    ' get a view that can be sorted into 
    Public Function FoodInstrumentItems(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        Dim views As DataView

        ' The table's DefaultView itself is returned, so a filter or sort applied here stays on
        ' the view for later callers, and an empty Filter or Sort leaves whatever was set before
        ' in place.
        views = ds.FoodInstrumentItems.DefaultView

        ' filter if specified
        If Filter.Length > 0 Then
            views.RowFilter = Filter
        End If

        ' sort if specified
        If Sort.Length > 0 Then
            views.Sort = Sort
        End If

        Return views

    End Function


    Public Function FoodInstrumentItemsTableStyle() As DataGridTableStyle

        ' table
        Dim tStyle As DataGridTableStyle

        ' The grid applies this style only to a table named FoodInstrumentItems; ReadOnly stops
        ' quantities from being edited in the grid.
        tStyle = New DataGridTableStyle
        tStyle.RowHeadersVisible = False
        tStyle.ReadOnly = True
        tStyle.MappingName = "FoodInstrumentItems"

        ' hidden columns 
        Dim gTextBoxColumn As DataGridTextBoxColumn
        gTextBoxColumn = New DataGridTextBoxColumn
        gTextBoxColumn.MappingName = ds.FoodInstrumentItems.FoodInstrumentIDColumn.ColumnName
        gTextBoxColumn.HeaderText = ""
        ' A width of 0 keeps both key columns in the style but shows nothing for them.
        gTextBoxColumn.Width = 0
        gTextBoxColumn.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn)

        Dim t2 As DataGridTextBoxColumn
        t2 = New DataGridTextBoxColumn
        t2.MappingName = ds.FoodInstrumentItems.DistributionItemIDColumn.ColumnName
        t2.HeaderText = ""
        t2.Width = 0
        t2.NullText = String.Empty
        tStyle.GridColumnStyles.Add(t2)

        ' col 1
        Dim tTextBoxColumn1 As DataGridTextBoxColumn
        tTextBoxColumn1 = New DataGridTextBoxColumn
        tTextBoxColumn1.MappingName = ds.FoodInstrumentItems.DescriptionColumn.ColumnName
        tTextBoxColumn1.HeaderText = "Description"
        tTextBoxColumn1.Width = 270
        tTextBoxColumn1.NullText = String.Empty
        tStyle.GridColumnStyles.Add(tTextBoxColumn1)

        ' col 2
        Dim tTextBoxColumn2 As DataGridTextBoxColumn
        tTextBoxColumn2 = New DataGridTextBoxColumn
        tTextBoxColumn2.MappingName = ds.FoodInstrumentItems.IssuedQtyColumn.ColumnName
        tTextBoxColumn2.HeaderText = "Issued"
        tTextBoxColumn2.Width = 60
        tTextBoxColumn2.NullText = String.Empty
        tStyle.GridColumnStyles.Add(tTextBoxColumn2)

        ' col 3
        Dim tTextBoxColumn3 As DataGridTextBoxColumn
        tTextBoxColumn3 = New DataGridTextBoxColumn
        tTextBoxColumn3.MappingName = ds.FoodInstrumentItems.RedeemedQtyColumn.ColumnName
        tTextBoxColumn3.HeaderText = "Redeemed"
        tTextBoxColumn3.Width = 60
        tTextBoxColumn3.NullText = String.Empty
        tStyle.GridColumnStyles.Add(tTextBoxColumn3)

        ' col 4
        Dim tTextBoxColumn4 As DataGridTextBoxColumn
        tTextBoxColumn4 = New DataGridTextBoxColumn
        tTextBoxColumn4.MappingName = ds.FoodInstrumentItems.AvailableQtyColumn.ColumnName
        ' The Remaining header shows AvailableQty, which UpdateRedeemedQty keeps equal to
        ' IssuedQty minus RedeemedQty.
        tTextBoxColumn4.HeaderText = "Remaining"
        tTextBoxColumn4.Width = 60
        tTextBoxColumn4.NullText = String.Empty
        tStyle.GridColumnStyles.Add(tTextBoxColumn4)

        Return tStyle

    End Function


    '==========================================================================
    ' Updates Redemption Using Incremental Quanty
    '==========================================================================
    Public Sub UpdateRedeemedQty(ByVal foodInstrumentID As Integer, ByVal distributionItemID As Integer, _
            ByVal additionalRedeemedQty As Double, Optional ByVal mGettingReciept As Boolean = False)
        '--------------------------------------------------------------------------
        Dim mBusRule As New Rules
        ' Errors are gathered in mBusRule rather than thrown at once; exceptions from the lookup
        ' or row update become rule entries in the Catch, and the Finally block raises them
        ' together as one BusinessObjectException.
        Dim FoodInstrumentItemsRow As dsFoodInstrumentBalance.FoodInstrumentItemsRow

        Try
            FoodInstrumentItemsRow = _
                ds.FoodInstrumentItems.FindByFoodInstrumentIDDistributionItemID(foodInstrumentID, distributionItemID)

            If FoodInstrumentItemsRow IsNot Nothing Then

                ' If specified Additional Redemption Value exceeds Issued Amount, return Error
                If (FoodInstrumentItemsRow.RedeemedQty + additionalRedeemedQty) > FoodInstrumentItemsRow.IssuedQty Then
                    mBusRule.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10594D), "", "")
                    Exit Sub
                End If

                ' If specified incremental Redemption Value is less than Zero, reset Redemption Value to zero and return
                If (FoodInstrumentItemsRow.RedeemedQty + additionalRedeemedQty) < 0 Then
                    FoodInstrumentItemsRow.RedeemedQty = 0
                    FoodInstrumentItemsRow.AvailableQty = FoodInstrumentItemsRow.IssuedQty
                    FoodInstrumentItemsRow.Flag = "U"
                    ' AcceptChanges commits the edit, so the row's state returns to Unchanged and
                    ' only the Flag value "U" records that it was modified.
                    ds.FoodInstrumentItems.AcceptChanges()
                    Exit Sub
                End If

                ' modify the data set 
                FoodInstrumentItemsRow.RedeemedQty += additionalRedeemedQty
                ' Example: issued 4, redeemed 1 and increment 2 give redeemed 3 and available 1.
                FoodInstrumentItemsRow.AvailableQty = FoodInstrumentItemsRow.IssuedQty - FoodInstrumentItemsRow.RedeemedQty
                FoodInstrumentItemsRow.Flag = "U"

                ' update the dataset changes that may cause disp outs
                ds.FoodInstrumentItems.AcceptChanges()
            Else
                ' should not happen
                mBusRule.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10595D), "", "")
            End If
        Catch ex As Exception
            mBusRule.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Because this sits in Finally, it also runs after the early Exit Sub paths; when
            ' mGettingReciept is True any collected errors are dropped and the method returns
            ' normally.
            If mBusRule.Count > 0 Then
                If Not mGettingReciept Then
                    Throw New BusinessObjectException(mBusRule)
                End If
            End If
        End Try
    End Sub


    '==========================================================================
    ' Checks if Food Instrument Item exists for specified FI ID and Dist Item ID
    '==========================================================================
    Public Function ItemExists(ByVal foodInstrumentID As Integer, ByVal distributionItemID As Integer) As Boolean
        '--------------------------------------------------------------------------
        Dim FoodInstrumentItemsRow As dsFoodInstrumentBalance.FoodInstrumentItemsRow

        FoodInstrumentItemsRow = _
            ds.FoodInstrumentItems.FindByFoodInstrumentIDDistributionItemID(foodInstrumentID, distributionItemID)

        ' True only when the exact pair exists; a match on one id alone does not count.
        If FoodInstrumentItemsRow Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function


    '==========================================================================
    ' Get Description Field for Food Instrument Item
    '==========================================================================
    Public Function ItemDescription(ByVal foodInstrumentID As Integer, ByVal distributionItemID As Integer) As String
        '--------------------------------------------------------------------------
        Dim FoodInstrumentItemsRow As dsFoodInstrumentBalance.FoodInstrumentItemsRow

        FoodInstrumentItemsRow = _
            ds.FoodInstrumentItems.FindByFoodInstrumentIDDistributionItemID(foodInstrumentID, distributionItemID)

        ' An unknown pair yields an empty string rather than an error.
        If FoodInstrumentItemsRow Is Nothing Then
            Return String.Empty
        Else
            Return FoodInstrumentItemsRow.Description
        End If

    End Function

    ''' <summary>
    ''' Returns False once the total would pass the issued quantity. With issued 4 and
    ''' redeemed 3, "1" gives 4, not &gt; 4, so True. The pair must exist and the text must convert
    ''' with CDbl.
    ''' </summary>
    Public Function ValidQuantity(ByVal foodInstrumentID As Integer, ByVal distributionItemID As Integer, ByVal additionalRedeemedQty As String) As Boolean
        Dim FoodInstrumentItemsRow As dsFoodInstrumentBalance.FoodInstrumentItemsRow

        FoodInstrumentItemsRow = _
            ds.FoodInstrumentItems.FindByFoodInstrumentIDDistributionItemID(foodInstrumentID, distributionItemID)


        If (FoodInstrumentItemsRow.RedeemedQty + CDbl(additionalRedeemedQty)) > FoodInstrumentItemsRow.IssuedQty Then
            Return False
        End If
        Return True
    End Function


#End Region


End Class
