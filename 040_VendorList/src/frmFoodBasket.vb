#Region "Imports"

Option Explicit On 
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports DRALENIA.BPDS.Windows.Forms

#End Region ' Imports

Public Class frmFoodBasket

#Region "Constants"

    ''' <summary>
    ''' The table style is applied only when this matches the list name the grid uses for the bound
    ''' collection. Otherwise the grid falls back to its default columns.
    ''' </summary>
    Private Const TableMappingName As String = "FoodBasketItems"
    'ID Column
    Private Const IDColumnName As String = "DistributionId"
    Private Const IDColumnHeading As String = "ID|"
    Private Const IDColumnWidth As Integer = 65
    'Quantity Column
    Private Const QuantityColumnName As String = "Quantity"
    Private Const QuantityColumnHeading As String = "Quantity|"
    Private Const QuantityColumnWidth As Integer = 90
    'Description Column
    Private Const DescriptionColumnName As String = "Description"
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 410
    'Include Column
    Private Const IncludeColumnName As String = "IsInFoodBasket"
    Private Const IncludeColumnHeading As String = "Include"
    Private Const IncludeColumnWidth As Integer = 130

#End Region

#Region "Private Variables"

    Private mPeerGroupId As Integer                       'Peer Group Id
    Private mPeerGroupDescription As String               'Peer Group Description
    Private mFoodBasketItem As FoodBasketItem
    Private mFoodBasketItems As New FoodBasketItems
    Private mRowIndex As Integer

#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Set this before showing the form, because Load fetches the items for this peer group.
    ''' </summary>
    Public Property PeerGroupId() As Integer
        Get
            PeerGroupId = mPeerGroupId
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupId = Value
        End Set
    End Property
    ''' <summary>
    ''' Shown as-is in the peer group label on Load.
    ''' </summary>
    Public Property PeerGroupDescription() As String
        Get
            PeerGroupDescription = mPeerGroupDescription
        End Get
        Set(ByVal Value As String)
            mPeerGroupDescription = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' this method loads the grid layout
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGridLayout()

        Dim tableStyle As New DataGridTableStyle

        Try

            ' Remove Row selection Indicator
            tableStyle.RowHeadersVisible = False

            ' Set table mapping name
            tableStyle.MappingName = TableMappingName
            tableStyle.ReadOnly = True

            ' Add ID column 
            GuiUtils.AddColumnToTableStyle(tableStyle, IDColumnName, IDColumnHeading, _
                IDColumnWidth, "", HorizontalAlignment.Right, False)

            ' Add Quantity column 
            GuiUtils.AddColumnToTableStyle(tableStyle, QuantityColumnName, QuantityColumnHeading, _
                QuantityColumnWidth, "", HorizontalAlignment.Right, False)

            ' Add description column
            GuiUtils.AddColumnToTableStyle(tableStyle, DescriptionColumnName, DescriptionColumnHeading, _
                DescriptionColumnWidth, "", HorizontalAlignment.Left, False)

            ' Add isincludeinfoodbasket column
            GuiUtils.AddCheckboxColumnToTableStyle(tableStyle, IncludeColumnName, IncludeColumnHeading, _
                IncludeColumnWidth, True)

            ' The column style is found by its mapping name, so this must match the name used when
            ' the checkbox column was added.
            tableStyle.GridColumnStyles(IncludeColumnName).Alignment = HorizontalAlignment.Center

            ' Associate the tablestyle with the datagrid's table mapping name.
            dgdFoodBasket.TableStyles.Add(tableStyle)

            ' Cannot insert new rows through datagrid
            dgdFoodBasket.ReadOnly = True

            'Disable navigation
            dgdFoodBasket.AllowNavigation = False

            ' Set back to nothing
            tableStyle = Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' This method binds the food basket data to the grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BindDataToGrid()

        Dim translatorObj As Translator

        Try

            'Instantiate translator object
            translatorObj = New Translator

            'Instantiate the foodbasketitems object
            mFoodBasketItems = New FoodBasketItems

            'Get Food Basket Items
            translatorObj.fromXML(ServiceInstance.VendorServices().GetFoodBasketItems(mPeerGroupId), CType(mFoodBasketItems, BusinessObjectCollection))

            ' When the peer group has no items, the data source is cleared and Edit is disabled.
            ' The double-click handler checks for the cleared data source before opening the
            ' dialog.
            If mFoodBasketItems.Count > 0 Then

                'Sort food basket items 
                mFoodBasketItems.Sort(IDColumnName, SortDirection.Ascending)

                'Set datagrid datasource to be food basket items.
                dgdFoodBasket.DataSource = mFoodBasketItems
                ' mRowIndex is 0 on first load, so the first row is selected. Item(mRowIndex)
                ' needs mRowIndex to be less than Count.
                dgdFoodBasket.Select(mRowIndex)
                mFoodBasketItem = mFoodBasketItems.Item(mRowIndex)
            Else
                dgdFoodBasket.DataSource = Nothing
                mFoodBasketItem = Nothing
                btnEdit.Enabled = False
            End If

            'Refresh the datagrid
            dgdFoodBasket.Refresh()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' This method shows the food basket item item dialog box
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowFoodBasketItemDialog()

        Dim frmFoodBasketItemObj As New frmFoodBasketItem

        frmFoodBasketItemObj.FoodBasketItem = mFoodBasketItem
        frmFoodBasketItemObj.Icon = Me.Icon
        ' Only OK applies the edit. On Cancel, the collection and the current item stay as they
        ' were.
        If frmFoodBasketItemObj.ShowDialog() = DialogResult.OK Then
            mFoodBasketItem = frmFoodBasketItemObj.FoodBasketItem
            ' The item is stamped with this form's peer group, whatever the edit dialog returned.
            mFoodBasketItem.PeerGroupId = mPeerGroupId
            ' The edited item is written back at the grid's current row, not at mRowIndex, so both
            ' must point to the same row when the dialog opens.
            mFoodBasketItems.Item(dgdFoodBasket.CurrentRowIndex) = mFoodBasketItem
            ' The collection is reassigned as the data source so the grid redraws the replaced
            ' item.
            dgdFoodBasket.DataSource = mFoodBasketItems
            dgdFoodBasket.Refresh()
        End If
        ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it is
        ' disposed here.
        frmFoodBasketItemObj.Dispose()

    End Sub

#End Region

#Region "Event Procedures"

    Private Sub frmPeerGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set the cursor to wait cursor
        Cursor = Cursors.WaitCursor

        'point to chm
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        ' This overrides the designer's Topic navigator and page keyword, because Load runs after
        ' InitializeComponent. F1 therefore opens topic id 12700 in the help file, which is looked
        ' up one folder above the application base directory.
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        'topic id for grid help
        HelpProvider1.SetHelpKeyword(Me, "12700")

        Try

            'Set the Peer group name 
            lblPeerGroup.Text = mPeerGroupDescription

            'Load datagrid layout
            LoadGridLayout()

            'Bind data to the grid
            BindDataToGrid()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Reset the cursor
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        'Set the cursor to wait cursor
        Cursor = Cursors.WaitCursor

        Try
            ShowFoodBasketItemDialog()
        Catch ex As Exception
            'Display an error message
            HandleException(ex, Me.Text)
        Finally
            'Set the cursor to normal
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Escape closes the form as well, because btnClose is the CancelButton.
        Close()
    End Sub

    Private Sub dgdFoodBasket_SelectionChanged() Handles dgdFoodBasket.SelectionChanged

        ' This keeps the row position and the current item in step with the grid. The position
        ' refers to the current sort order.
        mRowIndex = dgdFoodBasket.CurrentCell.RowNumber
        mFoodBasketItem = mFoodBasketItems.Item(mRowIndex)

    End Sub

    Private Sub dgdFoodBasket_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgdFoodBasket.MouseMove

        ' Object to hold results of hit test.
        Dim ht As System.Windows.Forms.DataGrid.HitTestInfo

        'Check out which part of the datagrid the mouse is over
        With CType(sender, System.Windows.Forms.DataGrid)

            ht = .HitTest(New Point(e.X, e.Y))

            If ht.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize Then Exit Sub

        End With

    End Sub

    Private Sub dgdFoodBasket_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgdFoodBasket.MouseDown
        ' The intent of this procedure is to trap when the user double-clicks on 
        'a cell in the food basket grid.  If that occurs, they will be taken to 
        'the food basket item edit dialog box.

        Cursor = Cursors.WaitCursor

        Try
            ' A double-click is detected in MouseDown through the click count. Only a hit on a
            ' cell opens the editor; headers and resize areas do not.
            If e.Clicks = 2 Then
                ' Capture a hit test on the position that was clicked
                Dim myHitTest As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(New Point(e.X, e.Y))

                'And if the hit test item is located in a cell
                If myHitTest.Type = System.Windows.Forms.DataGrid.HitTestType.Cell AndAlso dgdFoodBasket.DataSource IsNot Nothing Then
                    ShowFoodBasketItemDialog()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Reset the cursor 
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' this method sorts the data according to the column.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgdFoodBasket_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgdFoodBasket.Click

        'Variables
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo

        'Determine whether the datagrid was single clicked on a column header.  
        'If so, sort the datagrid
        hti = dgdFoodBasket.HitTest(CType(e, MouseEventArgs).Location)

        ' The event arguments are cast to MouseEventArgs to get the click location. The cast
        ' throws if Click is raised with plain EventArgs.
        If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then

            ' Equivalent to Count > 0. An empty list clears the grid the same way BindDataToGrid
            ' does.
            If Not mFoodBasketItems.Count <= 0 Then

                ' These column numbers follow the order in which LoadGridLayout adds the columns.
                ' Change both together.
                Select Case hti.Column
                    Case 0  ' Sort by ascending order
                        mFoodBasketItems.Sort(IDColumnName, SortDirection.Ascending)

                    Case 1   ' Sort by ascending order
                        mFoodBasketItems.Sort(QuantityColumnName, SortDirection.Ascending)

                    Case 2   'Sort by ascending order
                        mFoodBasketItems.Sort(DescriptionColumnName, SortDirection.Ascending)

                    Case 3   'Sort by ascending order
                        mFoodBasketItems.Sort(IncludeColumnName, SortDirection.Ascending)
                End Select

                'Set datagrid datasource to be food basket items.
                dgdFoodBasket.DataSource = mFoodBasketItems
                ' After a re-sort, the same row position is selected again, so the selected item
                ' can change.
                dgdFoodBasket.Select(mRowIndex)
                mFoodBasketItem = mFoodBasketItems.Item(mRowIndex)

            Else
                dgdFoodBasket.DataSource = Nothing
                mFoodBasketItem = Nothing
                btnEdit.Enabled = False
            End If
            'Refresh the datagrid
            dgdFoodBasket.Refresh()
        End If

    End Sub

    Private Sub dgdFoodBasket_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgdFoodBasket.Scroll

        'Refresh the datagrid
        dgdFoodBasket.Refresh()

    End Sub

#End Region

End Class
