' Lets a user view, add, edit and delete the packaging configurations of one product in a sortable
' grid. Product and ProductID must be set before the form loads: Load fetches the configurations
' from the inventory service as XML, narrows them to that product ID, resolves each packaging code
' to its display name and binds the grid. All handlers share the collection mOrderPackagingItems,
' the selected item mOrderPackagingItem and its index mRowIndex. Grid selection sets the last two,
' and Edit and Delete act on them; Add and Edit pass the collection to frmPackagingConfiguration,
' then re-resolve names and rebind after an OK result.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Windows.Common.GuiUtils
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Shared.Framework
Imports WIC.Shared.Security
Imports WIC.Participant
Imports WIC.Inventory
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports WIC.LocalCache

Namespace WIC.Windows.Inventory
Public Class frmManagePackageConfiguration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"
    ''' <summary>
    ''' Mapping name shared by the grid table style and mDataTable; the style is applied only
    ''' because both carry this same name.
    ''' </summary>
    Private Const TableOrderPackagingMappingName As String = "OrderPackagingItems"
    ''' <summary>
    ''' Serves both as the grid column name and as the property name BindGrid sorts the collection
    ''' by.
    ''' </summary>
    Private Const PackagingUOMMappingColumn As String = "PackagingName"
    Private Const PackagingUOMHeaderText As String = "Packaging UOM"
    Private Const PackagingUOMColumnWidth As Integer = 200
    Private Const UnitsInPackageMappingColumn As String = "Quantity"
    Private Const UnitsInPackageHeaderText As String = "# in Package |"
    Private Const UnitsInPackageColumnWidth As Integer = 125
    Private Const PackagePriceMappingColumn As String = "EstimatedPrice"
    Private Const PackagePriceHeaderText As String = "Package Price (Estimated Price) |"
    Private Const PackagePriceColumnWidth As Integer = 175
    Private Const AddMessage As String = " add new packaging configurations."
    Private Const EditMessage As String = " edit packaging configurations."
    Private Const DeleteMessage As String = " delete a packaging configuration."
#End Region

#Region "Private Variables"
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mTranslator As Translator
    ''' <summary>
    ''' Working list of configurations for the current product; load replaces it with filtered and
    ''' renamed copies, and Add and Edit hand it to the dialog.
    ''' </summary>
    Private mOrderPackagingItems As New OrderPackagingItems
    ''' <summary>
    ''' The configuration that Edit and Delete act on; BindGrid sets it to the item at the bound
    ''' row, and each grid selection change sets it again.
    ''' </summary>
    Private mOrderPackagingItem As New OrderPackagingItem
    Private mFormMode As ManufacturerTypeEnum
    Private mProduct As String
    Private mProductID As Integer
    ''' <summary>
    ''' Index into mOrderPackagingItems of the selected item; it matches a grid row only while the
    ''' collection keeps the name-sorted order that BindGrid gives it.
    ''' </summary>
    Private mRowIndex As Integer
    ''' <summary>
    ''' Created in AddSearchColumnsToDataGrid, so that method must run before any BindGrid call.
    ''' </summary>
    Private mDataTable As DataTable
#End Region

#Region "Public Property Definitions"
    Property Product() As String
        Get
            Product = mProduct
        End Get
        Set(ByVal Value As String)
            mProduct = Value
        End Set
    End Property

    Property ProductID() As Integer
        Get
            ProductID = mProductID
        End Get
        Set(ByVal Value As Integer)
            mProductID = Value
        End Set
    End Property

#End Region

#Region "Private Method Definitions"
    ''' <summary>
    ''' Defines the grid's three columns and creates the backing table, whose name and column names
    ''' match the style's mapping names so the style takes effect.
    ''' </summary>
    Private Sub AddSearchColumnsToDataGrid()
        Dim tableStyle As New DataGridTableStyle

        With tableStyle
            .RowHeadersVisible = False
            .MappingName = TableOrderPackagingMappingName
            Call WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, PackagingUOMMappingColumn, PackagingUOMHeaderText, PackagingUOMColumnWidth, "", HorizontalAlignment.Left, False)
            Call WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, UnitsInPackageMappingColumn, UnitsInPackageHeaderText, UnitsInPackageColumnWidth, "", HorizontalAlignment.Right, False)
            Call WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, PackagePriceMappingColumn, PackagePriceHeaderText, PackagePriceColumnWidth, "", HorizontalAlignment.Right, False)
        End With
        dgManagePackaging.TableStyles.Add(tableStyle)
        dgManagePackaging.AllowSorting = True
        dgManagePackaging.AllowNavigation = False
        tableStyle = Nothing

        'The data grid sorts columns based on the datatype of the column.
        mDataTable = New DataTable
        mDataTable.TableName = TableOrderPackagingMappingName
        ' All three columns are strings, so a header click sorts text: quantities 10 and 9 order
        ' as "10" then "9", and prices sort by their formatted "$" text.
        mDataTable.Columns.Add(PackagingUOMMappingColumn, Type.GetType("System.String"))
        mDataTable.Columns.Add(UnitsInPackageMappingColumn, Type.GetType("System.String"))
        mDataTable.Columns.Add(PackagePriceMappingColumn, Type.GetType("System.String"))
    End Sub

    ''' <summary>
    ''' Fills each item's PackagingName from the local cache dictionary's Packaging category, keyed
    ''' by the item's packaging code; items with an empty code keep the name they already had. The
    ''' same items are copied into a new collection that then replaces the field.
    ''' </summary>
    Private Sub PopulatePotentialDuplicatesGrid()
        Dim reSorted As New OrderPackagingItems
        Try
            For Each orderPackaging As OrderPackagingItem In mOrderPackagingItems
                If Not orderPackaging.Packaging = String.Empty Then
                    orderPackaging.PackagingName = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Packaging, orderPackaging.Packaging, False)
                End If
                reSorted.Add(orderPackaging)
            Next
            mOrderPackagingItems = reSorted
        Catch ex As Exception
            Throw ex
        Finally
            reSorted = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from mOrderPackagingItems and selects RowIndex. The collection is sorted
    ''' by name first, rows are added in that order and the view sort is cleared, so grid row N is
    ''' collection item N, which Edit, Delete and the selection handler rely on. With an empty
    ''' collection the data source is cleared and Edit and Delete are disabled.
    ''' </summary>
    Private Sub BindGrid(ByVal RowIndex As Integer)
        Dim row As DataRow
        Try
            dgManagePackaging.DataSource = Nothing
            If mOrderPackagingItems.Count > 0 Then
                mOrderPackagingItems.Sort(PackagingUOMMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.ASC)
                mDataTable.Rows.Clear()
                For Each orderPackagingItem As OrderPackagingItem In mOrderPackagingItems
                    row = mDataTable.NewRow
                    row(PackagingUOMMappingColumn) = orderPackagingItem.PackagingName
                    row(UnitsInPackageMappingColumn) = orderPackagingItem.Quantity
                    ' Example: an estimated price of 1234.5 shows as "$1,234.50", and 0.5 as
                    ' "$0.50".
                    row(PackagePriceMappingColumn) = "$" & orderPackagingItem.EstimatedPrice.ToString("#,##0.00")
                    mDataTable.Rows.Add(row)
                Next
                ' Turning off AllowNew keeps the grid from offering an empty row for adding.
                mDataTable.DefaultView.AllowNew = False
                mDataTable.DefaultView.Sort = String.Empty
                ' A fresh BindingContext drops the position kept from the previous binding, so
                ' Select works against the new rows.
                dgManagePackaging.BindingContext = New BindingContext
                dgManagePackaging.DataSource = mDataTable.DefaultView
                dgManagePackaging.Select(RowIndex)
                dgManagePackaging.Refresh()
                mOrderPackagingItem = mOrderPackagingItems.Item(RowIndex)
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Event handlers"

    Private Sub frmManagePackageConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim results As String

        Me.Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
        WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)

        Try

            Me.Icon = mResourceManager.GetIcon(4139)
            lblProductValue.Text = mProduct

            ' The service call takes no product, so the full list is translated here and narrowed
            ' by ProductId below.
            results = WIC.ServiceAgents.ServiceInstance.InventoryServices().GetPackagingConfigurations()
            mTranslator = New Translator
            Call mTranslator.fromXML(results, mOrderPackagingItems)
            ' The grid style and backing table must exist before BindGrid runs in either branch.
            AddSearchColumnsToDataGrid()

            mRowIndex = 0

            ' With no configurations at all, BindGrid only clears the grid and disables Edit and
            ' Delete.
            If mOrderPackagingItems.Count > 0 Then
                Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
                Dim filter As DRALENIA.BPDS.DataAccess.Filter
                filter = New Filter("ProductId", OperatorType.Equals, mProductID)
                filters.Add(filter, ComparerType.And_)
                mOrderPackagingItems = mOrderPackagingItems.Search(filters)
                PopulatePotentialDuplicatesGrid()
                BindGrid(mRowIndex)
            Else
                BindGrid(mRowIndex)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The translator is only needed while loading.
            mTranslator = Nothing
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding needs the Add access level on the inventory order feature; the #MSG# placeholder
        ' in resource 5001 is filled with the action text.
        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.OrderAndConfirmInventory) Then
            MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "add Packaging."), MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Dim frmPackagingConfig As New frmPackagingConfiguration
        Me.Cursor = Cursors.WaitCursor

        Try
            frmPackagingConfig.Product = mProduct
            frmPackagingConfig.ProductID = mProductID
            ' The dialog receives the product's current collection.
            frmPackagingConfig.OrderPackagingItems = mOrderPackagingItems
            If frmPackagingConfig.ShowDialog() = DialogResult.OK Then
                mOrderPackagingItems.Add(frmPackagingConfig.OrderPackagingItem)
                PopulatePotentialDuplicatesGrid()
                ' mRowIndex is unchanged, so after the re-sort the same position is selected; with
                ' row 1 selected, adding a name that sorts first puts the former row 0 item at row
                ' 1.
                BindGrid(mRowIndex)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Edit and Delete both check the Edit access level.
        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.OrderAndConfirmInventory) Then
            MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "edit Packaging."), MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        Dim frmPackagingConfig As New frmPackagingConfiguration

        Me.Cursor = Cursors.WaitCursor

        Try
            frmPackagingConfig.FormMode = WIC.Windows.Common.FormModeTypeEnum.EditMode
            frmPackagingConfig.OrderPackagingItem = mOrderPackagingItem
            frmPackagingConfig.OrderPackagingItems = mOrderPackagingItems
            frmPackagingConfig.Product = mProduct
            frmPackagingConfig.ProductID = mProductID
            If frmPackagingConfig.ShowDialog() = DialogResult.OK Then
                ' The edited item replaces the one at mRowIndex, the position picked in the grid;
                ' the rebind re-sorts, so a changed name can move the item to another row.
                mOrderPackagingItems.Item(mRowIndex) = frmPackagingConfig.OrderPackagingItem
                PopulatePotentialDuplicatesGrid()
                Call BindGrid(mRowIndex)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.OrderAndConfirmInventory) Then
            MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "delete Packaging."), MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        Dim message As String
        message = ""

        Dim translator As New Translator
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim PackagingName As String = mOrderPackagingItem.PackagingName & "(" & mOrderPackagingItem.Quantity & ")"
            ' The {Control Name} placeholder in resource 10491 gets the name and quantity, for
            ' example "Case(12)"; DefaultButton2 makes No the default answer.
            If MsgBox(mResourceManager.GetString(10491).Replace("{Control Name}", PackagingName), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                Call translator.toXML(mOrderPackagingItem, message)
                message = WIC.ServiceAgents.ServiceInstance.InventoryServices().DeleteOrderPackaging(message)

                ' The service returns its result as text, and a delete conflict is recognized only
                ' when this phrase appears after the first character; in that case the item stays
                ' in the list.
                If message.IndexOf("DELETE statement conflicted with ") > 0 Then
                    MsgBox(mResourceManager.GetString(10489), MsgBoxStyle.Exclamation, Me.Text)
                Else
                    mOrderPackagingItems.Remove(mOrderPackagingItem)
                    'Set the logic to identify the record to select after deleting certain record.
                    mRowIndex = CInt(IIf(mRowIndex > 0, mRowIndex - 1, 0))
                    Call BindGrid(mRowIndex)
                    If mOrderPackagingItems.Count <> 0 Then
                        dgManagePackaging.Select(mRowIndex)
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    Private Sub dgManagePackaging_SelectionChanged() Handles dgManagePackaging.SelectionChanged
        ' BindGrid adds table rows in the order of the sorted collection, so the table row index
        ' of the selected view row is the item index. Edit and Delete act on the item picked here.
        mRowIndex = mDataTable.Rows.IndexOf(mDataTable.DefaultView.Item(dgManagePackaging.CurrentCell.RowNumber).Row)
        mOrderPackagingItem = mOrderPackagingItems.Item(mRowIndex)
    End Sub
#End Region
End Class
End Namespace
