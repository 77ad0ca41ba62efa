' Shows one participant's food instrument distribution history and lets the user narrow it by
' month and then by benefit number. On Load, InitializeInterface copies the HouseholdID,
' StateWicID and ParticipantName properties into labels, so the caller must set them before the
' form is shown. It then fetches the history as XML from the DirectDistribution service, wraps it
' in a FoodInstrumentHistory and fills the month combo. Picking a month filters the grid and
' refills the benefit combo, and picking a benefit number filters again within that month.
' Clicking a grid column header re-sorts the bound rows and flips the direction on repeated
' clicks.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.DirectDistribution

Public Class frmViewHistory

    Private mHouseholdID As String
    Private mStateWicID As String
    Private mParticipantName As String
    Private mFoodInstrumentHistory As FoodInstrumentHistory
    Private mSortDirection As SortDirection
    ''' <summary>
    ''' Because this starts as "Description", the first resort on the Description column flips the
    ''' current mSortDirection instead of resetting it to ascending.
    ''' </summary>
    Private mSortColumn As String = "Description"
    Private Const InitialWindowTitle As String = "Direct Distribution View History"
    Private IsGridResize As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Property HouseholdID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property

    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal Value As String)
            mStateWicID = Value
        End Set
    End Property

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs once from Load. The history must be loaded before the month combo is bound and before
    ''' LoadGridLayout, because both read the history and its DataSet.
    ''' </summary>
    Private Sub InitializeInterface()


        Try

            Me.Text = InitialWindowTitle

            Dim resources As New WIC.Common.ResourceManager
            Me.Icon = resources.GetIcon(4196D)

            lblHouseholdID.Text = mHouseholdID
            lblParticipantName.Text = mParticipantName
            lblStateWicID.Text = mStateWicID

            If Not mStateWicID Is Nothing Then
                mFoodInstrumentHistory = New FoodInstrumentHistory(LoadFoodInstrumentItemsHistory())
            End If
            ' ValueMember and DisplayMember are set before DataSource, so the month items bind
            ' using those members as soon as the list is assigned.
            With cboRedemptionMonth
                .ValueMember = "MonthValue"
                .DisplayMember = "MonthName"

                .DataSource = mFoodInstrumentHistory.FoodInstrumentItemsHistoryPurchaseMonths()
            End With

            LoadGridLayout()


        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Needs mFoodInstrumentHistory already set, because every column name comes from its DataSet.
    ''' Column identities are taken from the typed table, so they stay matched to the data that
    ''' ShowMonthHistory binds later.
    ''' </summary>
    Public Sub LoadGridLayout()

        Dim aDgTabStyle As New DataGridTableStyle

        Try
            ' With generation off, only the nine styled columns appear when a DataSource is
            ' assigned; any other columns in the table stay hidden.
            dgRedeemedFoodItems.AutoGenerateColumns = False

            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.DescriptionColumn.ColumnName, "Description", DataGridViewContentAlignment.MiddleLeft, 10, 250, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleLeft)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.PurchaseDateColumn.ColumnName, "Distribution" & vbCrLf & "Date", DataGridViewContentAlignment.MiddleCenter, 10, 80, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleCenter)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.IssuedQtyColumn.ColumnName, "Issued" & vbCrLf & "Quantity", DataGridViewContentAlignment.MiddleRight, 10, 80, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleRight)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.PrevRedeemedQtyColumn.ColumnName, "Previous" & vbCrLf & "Distribution Quantity", DataGridViewContentAlignment.MiddleRight, 10, 110, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleRight)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.RedeemedQtyColumn.ColumnName, "Distribution" & vbCrLf & "Quantity", DataGridViewContentAlignment.MiddleRight, 10, 80, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleRight)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.AvailableQtyColumn.ColumnName, "Available Quantity", DataGridViewContentAlignment.MiddleRight, 10, 80, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleRight)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.SerialNoColumn.ColumnName, "Benefit" & vbCrLf & "Number", DataGridViewContentAlignment.MiddleRight, 10, 82, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleRight)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.InventoryLocationNameColumn.ColumnName, "Inventory Location", DataGridViewContentAlignment.MiddleLeft, 10, 150, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleLeft)
            dgRedeemedFoodItems.StyleColumn(mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.UserIDColumn.ColumnName, "User ID", DataGridViewContentAlignment.MiddleLeft, 10, 87, Nothing, Nothing, True, DataGridViewColumnSortMode.Programmatic, True, 32767, DataGridViewContentAlignment.MiddleLeft)
            ' Sets the display order of the columns. The indexes that
            ' dgRedeemedFoodItems_ColumnResort receives are handled by their own number mapping,
            ' not by this order.
            dgRedeemedFoodItems.SetColumnOrder(New String() {mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.DescriptionColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.PurchaseDateColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.IssuedQtyColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.PrevRedeemedQtyColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.RedeemedQtyColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.AvailableQtyColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.SerialNoColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.InventoryLocationNameColumn.ColumnName _
                                                            , mFoodInstrumentHistory.DataSet.FoodInstrumentItemsHistory.UserIDColumn.ColumnName _
                                                            })
            dgRedeemedFoodItems.Refresh()

            ' This grid is read-only history, so the blank new-row line is turned off.
            dgRedeemedFoodItems.AllowUserToAddRows = False

        Catch ex As Exception

            Throw ex
        Finally

        End Try


    End Sub

    ''' <summary>
    ''' The service returns the history for mStateWicID as an XML string. CheckForException receives
    ''' that string before any parsing, and ReadXml then loads it into a new typed
    ''' dsFoodInstrumentHistory.
    ''' </summary>
    Private Function LoadFoodInstrumentItemsHistory() As dsFoodInstrumentHistory

        Dim itemString As String = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices().LoadFoodInstrumentItemsHistory(mStateWicID)
        Dim itemTranslator As New WIC.Common.DataSetTranslator
        itemTranslator.CheckForException(itemString)

        Dim itemReader As New System.IO.StringReader(itemString)
        Dim dsFoodItemHistory As New dsFoodInstrumentHistory

        dsFoodItemHistory.ReadXml(itemReader)

        ' Each row's PurchaseDate is passed to AdjustCalendarDate before the dataset is returned.
        ' The month filter and the benefit-number lookup later work on these stored values.
        For Each historyRecord As dsFoodInstrumentHistory.FoodInstrumentItemsHistoryRow In dsFoodItemHistory.FoodInstrumentItemsHistory.Rows
            WIC.Common.Utilities.AdjustCalendarDate(historyRecord.PurchaseDate)
        Next
        Return dsFoodItemHistory


    End Function

    ''' <summary>
    ''' Rebinds the grid to the rows whose PurchaseDate lies in a date range, optionally limited to
    ''' one benefit number. An empty benefitNumber, which is the default, means no SerialNo filter.
    ''' </summary>
    Private Sub ShowMonthHistory(ByVal startDate As Date, ByVal endDate As Date, Optional ByVal benefitNumber As String = "")

        Dim selectString As String

        ' The upper bound is endDate at 23:59:59 and is exclusive. For a month start S and month
        ' end E, the range runs from midnight on S to just before 23:59:59 on E, so nearly all of
        ' the last day is included.
        selectString = "PurchaseDate >= #" & startDate.ToShortDateString() & "# and PurchaseDate < #" & endDate.ToShortDateString() & " 23:59:59#"

        If benefitNumber <> "" Then
            ' The date range is wrapped in parentheses before the SerialNo term is added. Single
            ' quotes are doubled so the value stays one string literal: a benefit number A1'2
            ' becomes 'A1''2'.
            selectString = "( " & selectString & " )  and  SerialNo = '" & benefitNumber.Replace("'", "''") & "'"
        End If
        ' A fresh BindingContext gives the grid its own currency manager for the new source,
        ' separate from the form's context.
        dgRedeemedFoodItems.BindingContext = New BindingContext()
        ' Rows sort by PurchaseDate ascending, since no direction is given, and then by
        ' DistributionItemID descending within the same date.
        dgRedeemedFoodItems.DataSource = mFoodInstrumentHistory.FoodInstrumentHistoryItems(selectString, "PurchaseDate,DistributionItemID DESC")

        dgRedeemedFoodItems.Refresh()

    End Sub

    Private Sub ClearDgRedeemedFoodItems()


        dgRedeemedFoodItems.DataSource = Nothing

        dgRedeemedFoodItems.Refresh()

    End Sub


    ''' <summary>
    ''' Both the OK and Cancel buttons come here, so the dialog result is Cancel either way.
    ''' </summary>
    Private Sub CloseForm()
        Try
            DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub


#Region "Control Events"


    ''' <summary>
    ''' The wait cursor is restored in Finally, so it resets even when initialization fails.
    ''' </summary>
    Private Sub frmViewHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Try
            InitializeInterface()


            ' The help file path is relative to the application base directory, one level up in a
            ' help folder.
            hpDirectDistribution.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\DirectD.chm"
            hpDirectDistribution.SetHelpNavigator(Me, Windows.Forms.HelpNavigator.TopicId)
            hpDirectDistribution.SetHelpKeyword(Me, "800300")

            AddHandler cboRedemptionMonth.SelectedIndexChanged, AddressOf cboRedemptionMonth_SelectedIndexChanged

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Shows the whole month first, then loads that month's benefit numbers into cboBenefitNo.
    ''' </summary>
    Private Sub cboRedemptionMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRedemptionMonth.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try

            ' SelectedValue is checked for Nothing and for a parseable date before it reaches
            ' CDate. During binding it can be Nothing or a value that is not a date.
            If Not cboRedemptionMonth.SelectedValue Is Nothing AndAlso WIC.Common.Utilities.IsDate(CStr(cboRedemptionMonth.SelectedValue)) Then
                ShowMonthHistory(CDate(cboRedemptionMonth.SelectedValue), WIC.Common.Utilities.GetMonthEndDate(CDate(cboRedemptionMonth.SelectedValue)))
                Dim BenefitRows As New ArrayList
                ' Uses the same start date and month end date as the grid filter, so the benefit
                ' list matches the rows just shown.
                BenefitRows = mFoodInstrumentHistory.FoodInstrumentItemsHistoryBenefitNumbers(CDate(cboRedemptionMonth.SelectedValue), WIC.Common.Utilities.GetMonthEndDate(CDate(cboRedemptionMonth.SelectedValue)))

                ' Assigning a new list can raise cboBenefitNo_SelectedIndexChanged, which then
                ' narrows the grid to the selected benefit number.
                cboBenefitNo.DataSource = BenefitRows
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub
    ''' <summary>
    ''' Takes the month range again from cboRedemptionMonth.SelectedValue. If that value is not a
    ''' date, CDate throws and the error goes to HandleException.
    ''' </summary>
    Private Sub cboBenefitNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBenefitNo.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Try

            If Not cboBenefitNo.SelectedValue Is Nothing Then
                ShowMonthHistory(CDate(cboRedemptionMonth.SelectedValue), WIC.Common.Utilities.GetMonthEndDate(CDate(cboRedemptionMonth.SelectedValue)), CStr(cboBenefitNo.SelectedValue))
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CloseForm()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' Maps the grid column index to a data column name. Indexes 3, 8, 4, 9, 5, 7 and 1 are mapped,
    ''' and any other index leaves sortColumn empty.
    ''' </summary>
    Private Sub dgRedeemedFoodItems_ColumnResort(ByVal sender As Object, ByVal ColumnIndex As Integer) Handles dgRedeemedFoodItems.ColumnResort

        Dim sortColumn As String = ""
        Dim sortOrder As String = "ASC"
        Select Case ColumnIndex
            Case 3
                sortColumn = "Description"
                sortOrder = "Description " + sortOrder
            Case 8
                sortColumn = "PurchaseDate"
                sortOrder = "PurchaseDate " + sortOrder
            Case 4
                sortColumn = "IssuedQty"
                sortOrder = "IssuedQty " + sortOrder
            Case 9
                sortColumn = "PrevRedeemedQty"
                sortOrder = "PrevRedeemedQty " + sortOrder
            Case 5
                sortColumn = "RedeemedQty"
                sortOrder = "RedeemedQty " + sortOrder
            Case 7
                sortColumn = "AvailableQty"
                sortOrder = "AvailableQty " + sortOrder
            Case 1
                sortColumn = "SerialNo"
                sortOrder = "SerialNo " + sortOrder

        End Select
        ' A repeated click on the same column flips the direction, and a different column starts
        ' ascending. For example, clicking index 5 after Description gives "RedeemedQty ASC", and
        ' clicking it again gives "RedeemedQty DESC".
        If mSortColumn = sortColumn Then

            If mSortDirection = SortDirection.Ascending Then
                mSortDirection = SortDirection.Descending
            Else
                mSortDirection = SortDirection.Ascending
            End If
        Else
            mSortDirection = SortDirection.Ascending
        End If

        ' Replaces the "Name ASC" strings built in the Select Case, so only the toggled direction
        ' is used.
        If mSortDirection = SortDirection.Ascending Then
            sortOrder = "ASC"
        Else
            sortOrder = "DESC"
        End If
        dgRedeemedFoodItems.DataSource.sort = sortColumn & " " & sortOrder
        mSortColumn = sortColumn
    End Sub


#End Region

End Class
