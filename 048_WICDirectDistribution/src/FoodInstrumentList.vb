' Wraps a caller-supplied dsFoodInstrumentList dataset whose FoodInstruments table lists food
' instruments with household and state WIC ids, participant name, use dates and benefit number.
' InsertFoodInstrumentsRow adds rows flagged "I" with a FoodInstrumentID one above the highest
' already in the table, taken from GetMaxPlus1InDataset, so each new row gets a key not already in
' the table. FoodInstruments returns the table's shared view, and FoodInstrumentsTableStyle lays
' out a read-only grid over the same table.
Imports WIC.Common.Utilities
Imports WIC.Common.BaseTypes
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Common

Public Class FoodInstrumentList
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Shared by every member; the DataSet property replaces the reference without copying the
    ''' dataset.
    ''' </summary>
    Private ds As dsFoodInstrumentList

    Public Property [DataSet]() As dsFoodInstrumentList
        Get
            Return ds
        End Get
        Set(ByVal Value As dsFoodInstrumentList)
            ds = Value
        End Set
    End Property

    Public Sub New(ByVal FoodInstrumentListDataSet As dsFoodInstrumentList)
        ds = FoodInstrumentListDataSet
    End Sub

#Region " Public Methods "

    ' get a view that can be sorted into 
    Public Function FoodInstruments(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        Dim views As DataView

        ' Shares the table's DefaultView. A filter or sort set here stays in effect for other
        ' users of the view.
        views = ds.FoodInstruments.DefaultView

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


    Public Function FoodInstrumentsTableStyle() As DataGridTableStyle

        ' table
        Dim tStyle As DataGridTableStyle

        ' The grid applies this style only to a table named FoodInstruments, with no row headers
        ' and no editing.
        tStyle = New DataGridTableStyle
        tStyle.RowHeadersVisible = False
        tStyle.ReadOnly = True
        tStyle.MappingName = "FoodInstruments"

        ' hidden columns 
        Dim gTextBoxColumn As DataGridTextBoxColumn
        gTextBoxColumn = New DataGridTextBoxColumn
        gTextBoxColumn.MappingName = ds.FoodInstruments.FoodInstrumentIDColumn.ColumnName
        gTextBoxColumn.HeaderText = ""
        ' A width of 0 keeps FoodInstrumentID in the layout but shows nothing for it.
        gTextBoxColumn.Width = 0
        gTextBoxColumn.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn)

        ' col 0 HouseholdID
        Dim gTextBoxColumn0 As DataGridTextBoxColumn
        gTextBoxColumn0 = New DataGridTextBoxColumn
        gTextBoxColumn0.MappingName = ds.FoodInstruments.HouseholdIDColumn.ColumnName
        gTextBoxColumn0.HeaderText = "Household ID"
        gTextBoxColumn0.Width = 85
        gTextBoxColumn0.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn0)

        ' col 1 StateWicID
        Dim gTextBoxColumn1 As DataGridTextBoxColumn
        gTextBoxColumn1 = New DataGridTextBoxColumn
        gTextBoxColumn1.MappingName = ds.FoodInstruments.StateWicIDColumn.ColumnName
        gTextBoxColumn1.HeaderText = "State WIC ID"
        gTextBoxColumn1.Width = 85
        gTextBoxColumn1.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn1)


        ' col 2 LastName
        Dim gTextBoxColumn2 As DataGridTextBoxColumn
        gTextBoxColumn2 = New DataGridTextBoxColumn
        gTextBoxColumn2.MappingName = ds.FoodInstruments.LastNameColumn.ColumnName
        gTextBoxColumn2.HeaderText = "Last Name"
        gTextBoxColumn2.Width = 180
        gTextBoxColumn2.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn2)


        ' col 3 FirstName
        Dim gTextBoxColumn3 As DataGridTextBoxColumn
        gTextBoxColumn3 = New DataGridTextBoxColumn
        gTextBoxColumn3.MappingName = ds.FoodInstruments.FirstNameColumn.ColumnName
        gTextBoxColumn3.HeaderText = "First Name"
        gTextBoxColumn3.Width = 180
        gTextBoxColumn3.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn3)

        ' col 4 MiddleInitial
        Dim gTextBoxColumn4 As DataGridTextBoxColumn
        gTextBoxColumn4 = New DataGridTextBoxColumn
        gTextBoxColumn4.MappingName = ds.FoodInstruments.MiddleInitialColumn.ColumnName
        gTextBoxColumn4.HeaderText = "MI"
        gTextBoxColumn4.Width = 30
        gTextBoxColumn4.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn4)

        ' col 5 FirstUseDate
        Dim gTextBoxColumn5 As DataGridTextBoxColumn
        gTextBoxColumn5 = New DataGridTextBoxColumn
        gTextBoxColumn5.MappingName = ds.FoodInstruments.FirstUseDateColumn.ColumnName
        gTextBoxColumn5.HeaderText = "First Date to Use"
        gTextBoxColumn5.Width = 100
        gTextBoxColumn5.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn5)


        ' col 6 LastUseDate
        Dim gTextBoxColumn6 As DataGridTextBoxColumn
        gTextBoxColumn6 = New DataGridTextBoxColumn
        gTextBoxColumn6.MappingName = ds.FoodInstruments.LastUseDateColumn.ColumnName
        gTextBoxColumn6.HeaderText = "Last Date to Use"
        gTextBoxColumn6.Width = 100
        gTextBoxColumn6.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn6)

        ' col 7 Benefit Number
        Dim gTextBoxColumn7 As New DataGridTextBoxColumn
        ' Benefit Number shows SerialNo, the value InsertFoodInstrumentsRow receives as serialNo.
        gTextBoxColumn7.MappingName = ds.FoodInstruments.SerialNoColumn.ColumnName
        gTextBoxColumn7.HeaderText = "Benefit Number"
        gTextBoxColumn7.Width = 110
        gTextBoxColumn7.NullText = String.Empty
        tStyle.GridColumnStyles.Add(gTextBoxColumn7)

        Return tStyle

    End Function


#End Region

    ' load up a food instrument in the dataset
    Public Sub InsertFoodInstrumentsRow(ByVal serialNo As String, ByVal householdID As String, ByVal stateWicID As String, _
                                ByVal lastName As String, ByVal firstName As String, _
                                ByVal middleInitial As String, ByVal firstUseDate As String, _
                                ByVal lastUseDate As String)
        ' Every parameter arrives as a String, the two use dates included, and is assigned
        ' directly to the typed row's columns.
        Dim FoodInstrumentsRow As dsFoodInstrumentList.FoodInstrumentsRow

        ' add a food instruments row
        FoodInstrumentsRow = ds.FoodInstruments.NewFoodInstrumentsRow()
        ' The id is worked out from the rows already in the table, not taken from any stored key.
        FoodInstrumentsRow.FoodInstrumentID = GetMaxPlus1InDataset() 'necessary to avoid primary key constraints in dataset
        FoodInstrumentsRow.SerialNo = serialNo
        FoodInstrumentsRow.HouseholdID = householdID
        FoodInstrumentsRow.StateWicID() = stateWicID
        FoodInstrumentsRow.LastName = lastName
        FoodInstrumentsRow.FirstName = firstName
        FoodInstrumentsRow.MiddleInitial = middleInitial
        FoodInstrumentsRow.FirstUseDate = firstUseDate
        FoodInstrumentsRow.LastUseDate = lastUseDate
        ' Every row added through this method carries flag "I".
        FoodInstrumentsRow.Flag = "I"

        ' NewFoodInstrumentsRow only creates a detached row; it joins the table and its key check
        ' here.
        ds.FoodInstruments.AddFoodInstrumentsRow(FoodInstrumentsRow)

    End Sub

    ' returns the highest plus 1 of the index field, necessary to avoid primary key constraint in the dataset
    Private Function GetMaxPlus1InDataset() As Integer
        Dim j As Integer

        Dim mViews As DataView
        ' A fresh DataView over the table, separate from the DefaultView that FoodInstruments
        ' hands out.
        mViews = New DataView(ds.FoodInstruments)

        If mViews.Count > 0 Then
            ' This sort applies only to this private view, not the shared DefaultView.
            mViews.Sort = "FoodInstrumentID desc"
            ' Example: with ids 3 and 7 the descending sort puts 7 first, giving 8; an empty table
            ' gives 1. Gaps between ids are never filled.
            GetMaxPlus1InDataset = CInt(mViews(0)("FoodInstrumentID")) + 1
        Else
            GetMaxPlus1InDataset = 1
        End If

    End Function

End Class
