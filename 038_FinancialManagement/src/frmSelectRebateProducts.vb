' Lets the user pick manufacturer products under a rebate agreement and add or remove their rebate
' items. On load, Initialize fetches three lists as XML from the financial service: products for
' the agreement's supplier and food category, the agreement's saved items, and their saved Rxs. It
' then builds a read-only grid with one row per product, in list order. Grid row numbers are used
' directly as indexes into the product list. Select opens the rebate item dialog for the current
' product, while Deselect deletes that product's item and Rxs and reloads everything.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.ServiceAgents
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports Wic.Windows.Common.GuiUtils

Public Class frmSelectRebateProducts
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"

    ''' <summary>
    ''' Used both as the DataTable name and as the table style's MappingName; the style only applies
    ''' while the two are equal.
    ''' </summary>
    Private Const RebateProductsMappingName As String = "RebateManufacturerProducts"

    ''' <summary>
    ''' The column-name constants name both the DataTable columns and the grid column styles, so
    ''' each pair must stay identical.
    ''' </summary>
    Private Const ProductColumnName As String = "ProductDescription"
    Private Const ProductHeaderText As String = "Product"
    Private Const ProductColumnWidth As Integer = 400
    Private Const ProductIdColumnName As String = "ProductId"
    Private Const ProductIdHeaderText As String = "ProductId"
    ''' <summary>
    ''' A width of zero keeps the ProductId column in the grid's style but hidden from view.
    ''' </summary>
    Private Const ProductIdColumnWidth As Integer = 0
    Private Const CommodityColumnName As String = "BaseFoodCategoryId"
    Private Const CommodityHeaderText As String = "Commodity"
    Private Const CommodityColumnWidth As Integer = 100
    Private Const UnitOfMeasureColumnName As String = "UOMCode"
    Private Const UnitOfMeasureHeaderText As String = "Unit of Measure"
    Private Const UnitOfMeasureColumnWidth As Integer = 100
    Private Const SelectedColumnName As String = "IsSelected"
    Private Const SelectedHeaderText As String = "Selected"
    Private Const SelectedColumnWidth As Integer = 50

#End Region

#Region "Private Variables"

    ''' <summary>
    ''' Supplies SupplierId, AgreementId and BaseFoodCategoryId for every service and local lookup
    ''' in the form.
    ''' </summary>
    Private mSelectedAgreement As New RebateAgreement
    Private mSelectedRebateAgreementItem As RebateAgreementItem
    Private mSelectedAgreementItems As New RebateAgreementItems
    ''' <summary>
    ''' Products for the agreement; index n here is the product shown in grid row n.
    ''' </summary>
    Private mSelectedProducts As New RebateManufacturerProducts
    Private mTranslator As New Translator
    Private mDataTable As DataTable
    ''' <summary>
    ''' The product in the current grid row, reset to the first product on each rebuild and changed
    ''' by SelectionChanged.
    ''' </summary>
    Private mSelectedManufacturerProduct As New RebateManufacturerProduct
    ''' <summary>
    ''' Rxs saved for the agreement; a product shows "Yes" in the Selected column when one of these
    ''' has its ProductId.
    ''' </summary>
    Private mRebateAgreementItemRxs As RebateAgreementItemRxs
    Private mSupplierId As Integer
    Private mScheduleId As Integer

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' The caller must set this before the form loads, because Initialize reads its ids at load
    ''' time.
    ''' </summary>
    Public Property SelectedAgreement() As RebateAgreement
        Get
            Return mSelectedAgreement
        End Get
        Set(ByVal Value As RebateAgreement)
            mSelectedAgreement = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by the Select and Deselect buttons to the saved agreement item matching the current
    ''' product.
    ''' </summary>
    Public Property SelectedRebateAgreementItem() As RebateAgreementItem
        Get
            Return mSelectedRebateAgreementItem
        End Get
        Set(ByVal Value As RebateAgreementItem)
            mSelectedRebateAgreementItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be greater than zero, or DisplayGridData leaves the grid empty and disables both
    ''' buttons.
    ''' </summary>
    Public Property ScheduleId() As Integer
        Get
            Return mScheduleId
        End Get
        Set(ByVal Value As Integer)
            mScheduleId = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Reloads all three lists from the service and rebuilds the grid; runs on load and again after
    ''' every deselect.
    ''' </summary>
    Private Sub Initialize()
        With mSelectedAgreement
            mSelectedProducts = New RebateManufacturerProducts
            ' Fetches products for the agreement's supplier and base food category, then fills the
            ' fresh collection from the returned XML.
            mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetRebateManufacturerProducts(.SupplierId, .BaseFoodCategoryId), mSelectedProducts)
        End With

        dgSelectRebateProducts.DataSource = Nothing
        dgSelectRebateProducts.Refresh()
        ' Clearing old styles first stops LoadGridLayout from adding a duplicate style each time
        ' Initialize runs again.
        dgSelectRebateProducts.TableStyles.Clear()

        mSelectedAgreementItems = New RebateAgreementItems
        mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetRebateAgreementItems(mSelectedAgreement.SupplierId, mSelectedAgreement.AgreementId), mSelectedAgreementItems)

        ' DT708
        ' Load the list of Rebate Agreement Item Rxs that have been saved to the database for the
        ' particular Agreement.
        mTranslator = New Translator
        mRebateAgreementItemRxs = New RebateAgreementItemRxs
        mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetRebateAgreementItemRxs(mSelectedAgreement.SupplierId, mSelectedAgreement.AgreementId), mRebateAgreementItemRxs)
        ' DT708

        LoadGridLayout()
        DisplayGridData()
    End Sub

    ''' <summary>
    ''' Displays the data into a grid that are in the datasource
    ''' and in a business object collection
    ''' </summary>
    Private Sub DisplayGridData()
        Dim i As Integer
        Dim row As DataRow
        Dim referenceData As LocalReferenceData
        Dim categories As BaseFoodCategories
        Dim category As BaseFoodCategory
        Dim productItem As RebateManufacturerProduct
        Dim uomList As DictionaryListItems
        Dim productFilter As Filters
        Try
            dgSelectRebateProducts.DataSource = Nothing

            ' Both conditions must hold; for example, three products with ScheduleId 0 give an
            ' empty grid and disabled buttons.
            If CType(mSelectedProducts, ArrayList).Count > 0 And mScheduleId > 0 Then
                referenceData = New LocalReferenceData
                categories = New BaseFoodCategories

                referenceData.GetData(LocalReferenceData.TableEnum.BaseFoodCategories, BaseFoodCategoryMapping.GetMappings, categories, Nothing, False)
                referenceData = Nothing

                uomList = New DictionaryListItems
                uomList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.UOMCode, False, False)
                uomList.Sort("Description", SortDirection.Ascending)

                mDataTable = New DataTable
                mDataTable.TableName = RebateProductsMappingName

                ' Column order fixes the positions used below: 0 commodity, 1 product id, 2
                ' description, 3 unit of measure, 4 selected.
                mDataTable.Columns.Add(New DataColumn(CommodityColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(ProductIdColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(ProductColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(UnitOfMeasureColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(SelectedColumnName, Type.GetType("System.String")))

                If Not mSelectedProducts Is Nothing Then
                    For Each productItem In mSelectedProducts
                        row = mDataTable.NewRow

                        ' Shows the category description rather than its id; if no category
                        ' matches, cell 0 stays empty.
                        For Each category In categories
                            If productItem.BaseFoodCategoryId = category.BaseFoodCategoryId Then
                                row(0) = category.Description
                                Exit For
                            End If
                        Next

                        With productItem
                            row(1) = .ProductId
                            row(2) = .ProductDescription

                            For i = 0 To uomList.Count - 1
                                ' The product's UOM code is matched to a dictionary entry's
                                ' ExternalID so the description is shown; with no match, cell 3
                                ' stays empty.
                                If productItem.UOMCode.Equals(uomList(i).ExternalID) Then
                                    row(3) = uomList(i).Description
                                    Exit For
                                End If
                            Next

                            ' DT708
                            productFilter = New Filters
                            productFilter.Add(New Filter(ProductIdColumnName, OperatorType.Equal, productItem.ProductId), ComparerType.[And])
                            ' All loaded Rxs already belong to this agreement, so matching on
                            ' ProductId alone is enough.
                            If mRebateAgreementItemRxs.Contains(productFilter) Then
                                row(4) = "Yes"
                            Else
                                row(4) = "No"
                            End If
                            ' DT708

                        End With

                        mDataTable.Rows.Add(row)
                    Next
                End If

                ' With no blank new row, the row count equals the product count, which keeps row
                ' numbers valid product indexes.
                mDataTable.DefaultView.AllowNew = False
                dgSelectRebateProducts.DataSource = mDataTable

                ' Selecting row 0 and tracking product 0 lets the buttons act on the first product
                ' before the user clicks anything.
                dgSelectRebateProducts.Select(0)
                mSelectedManufacturerProduct = mSelectedProducts.Item(0)

                dgSelectRebateProducts.Refresh()


                btnSelect.Enabled = True
                btnDeselect.Enabled = True


                uomList = Nothing

            Else
                btnSelect.Enabled = False
                btnDeselect.Enabled = False
            End If

        Catch ex As Exception
            ' Passes the error up to the caller; from the load or deselect paths, that caller's
            ' handler reports it.
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Styles the grid as read-only with no sorting, so rows stay in the order they were added.
    ''' Style column order differs from the table's, but the Selected column is fifth in both.
    ''' </summary>
    Private Sub LoadGridLayout()
        Try
            Dim tableStyle As DataGridTableStyle = New DataGridTableStyle
            tableStyle.RowHeadersVisible = False
            tableStyle.AllowSorting = False
            tableStyle.ReadOnly = True

            tableStyle.MappingName = RebateProductsMappingName

            AddColumnToTableStyle(tableStyle, CommodityColumnName, CommodityHeaderText, CommodityColumnWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, ProductColumnName, ProductHeaderText, ProductColumnWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, UnitOfMeasureColumnName, UnitOfMeasureHeaderText, UnitOfMeasureColumnWidth, "", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(tableStyle, ProductIdColumnName, ProductIdHeaderText, ProductIdColumnWidth, "", HorizontalAlignment.Center, False)
            AddColumnToTableStyle(tableStyle, SelectedColumnName, SelectedHeaderText, SelectedColumnWidth, "", HorizontalAlignment.Center, False)

            Me.dgSelectRebateProducts.TableStyles.Add(tableStyle)

            dgSelectRebateProducts.AllowNavigation = False

        Catch ex As Exception
            ' Reports the error under the form's title instead of letting it escape.
            HandleException(ex, Me.Text)

        End Try
    End Sub

#End Region

#Region "Private Event Procs "

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click
        Dim selectedAgreementItem As RebateAgreementItem
        Dim foodItems As FooddistributionItems
        Dim bfcFilter As Filters
        Dim rebateItemForm As frmRebateItem
        Dim lrd As LocalReferenceData
        Dim agreementItem As RebateAgreementItem
        Dim i As Integer

        Try
            lrd = New LocalReferenceData
            foodItems = New FooddistributionItems
            bfcFilter = New Filters

            ' Limits the food names to the agreement's base food category; the filter field reuses
            ' the commodity column constant, "BaseFoodCategoryId".
            bfcFilter.Add(New Filter(CommodityColumnName, OperatorType.Equal, mSelectedAgreement.BaseFoodCategoryId), ComparerType.[And])

            lrd.GetData(LocalReferenceData.TableEnum.Foodnames, FoodDistributionItemMapping.GetMappings(), foodItems, bfcFilter, False)
            lrd = Nothing

            rebateItemForm = New frmRebateItem
            selectedAgreementItem = New RebateAgreementItem
            bfcFilter = New Filters
            With rebateItemForm
                ' This new item is the default passed to the dialog when the product has no saved
                ' agreement item.
                selectedAgreementItem.SupplierId = mSelectedAgreement.SupplierId
                selectedAgreementItem.AgreementId = mSelectedAgreement.AgreementId
                selectedAgreementItem.ScheduleId = mScheduleId

                For Each agreementItem In mSelectedAgreementItems
                    ' Copies the rate from a saved item with the same schedule and product. For
                    ' example, with schedule 5, an item for schedule 5 and this product gives the
                    ' new item its RebatePerUnit; an item for schedule 4 does not.
                    If agreementItem.ScheduleId.Equals(mScheduleId) And agreementItem.ProductId.Equals(mSelectedManufacturerProduct.ProductId) Then
                        selectedAgreementItem.RebatePerUnit = agreementItem.RebatePerUnit
                        Exit For
                    End If
                Next

                mTranslator = New Translator

                ' This match uses product only, whatever the schedule. When it finds a saved item,
                ' the dialog gets that item instead of the new one.
                For i = 0 To mSelectedAgreementItems.Count - 1
                    If mSelectedAgreementItems(i).ProductId = mSelectedManufacturerProduct.ProductId Then
                        mSelectedRebateAgreementItem = mSelectedAgreementItems(i)
                        Exit For
                    End If
                Next

                If Not mSelectedRebateAgreementItem Is Nothing Then
                    .SelectedRebateAgreementItem = mSelectedRebateAgreementItem
                Else
                    .SelectedRebateAgreementItem = selectedAgreementItem
                End If

                .ScheduleId = mScheduleId
                .AgreementId = mSelectedAgreement.AgreementId
                .FoodDistributionItems = foodItems
                .SelectedManufacturerProduct = mSelectedManufacturerProduct
                .SelectedAgreementItems = mSelectedAgreementItems

                '  Set the RebateAgreementItemRxs holding the existing Rxs
                ' for a given agreement
                bfcFilter.Add(New Filter("ProductId", OperatorType.Equal, mSelectedManufacturerProduct.ProductId), ComparerType.[And])
                ' Gives the dialog only the Rxs for the current product.
                .RebateAgreementItemRxs = mRebateAgreementItemRxs.Search(bfcFilter)

            End With
            ' Opens the dialog modally, then marks this form OK; if this form was itself shown
            ' modally, setting DialogResult closes it.
            rebateItemForm.ShowDialog()

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnDeselect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeselect.Click
        Dim agreementItemXml As String = String.Empty
        Dim selectedAgreementItem As RebateAgreementItem
        Dim productFilter As Filters
        Dim i As Integer

        Try
            ' Cell 4 is the Selected column in both the table and the style. Only rows not showing
            ' "No" go ahead; clicking a row that already shows "No" does nothing.
            If Not (dgSelectRebateProducts.Item(dgSelectRebateProducts.CurrentCell.RowNumber, 4) = "No") Then
                dgSelectRebateProducts.Item(dgSelectRebateProducts.CurrentCell.RowNumber, 4) = "No"

                mTranslator = New Translator
                selectedAgreementItem = New RebateAgreementItem

                ' Scans from the end, so the last saved item for the current product is the one
                ' deleted.
                For i = mSelectedAgreementItems.Count - 1 To 0 Step -1
                    If mSelectedAgreementItems(i).ProductId = mSelectedManufacturerProduct.ProductId Then
                        mSelectedRebateAgreementItem = mSelectedAgreementItems(i)
                        Exit For
                    End If
                Next

                ' The item is serialized before its Rxs are removed, and that XML is what the
                ' service receives for the item delete.
                mTranslator.toXML(mSelectedRebateAgreementItem, agreementItemXml)

                ' DT708
                productFilter = New Filters
                productFilter.Add(New Filter(ProductIdColumnName, OperatorType.Equal, mSelectedManufacturerProduct.ProductId), ComparerType.[And])

                ' If rebate agreement item Rx has been saved for the selected rebate agreement item then delete it
                For i = mRebateAgreementItemRxs.Count - 1 To 0 Step -1
                    ' Rxs match on both agreement and product. Walking backward means deleting
                    ' index i never shifts an entry still to be visited.
                    If mRebateAgreementItemRxs(i).AgreementId = mSelectedRebateAgreementItem.AgreementId AndAlso mRebateAgreementItemRxs(i).ProductId = mSelectedRebateAgreementItem.ProductId Then
                        Dim itemRxXml As String = String.Empty
                        mTranslator = New Translator
                        Dim translatorObject As Object = New Object

                        mTranslator.toXML(mRebateAgreementItemRxs(i), itemRxXml)
                        ' The service delete runs before the local removal; if it throws, the
                        ' handler reports the error and the Rx stays in the local list.
                        WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteRebateAgreementItemRx(itemRxXml)
                        mRebateAgreementItemRxs.Delete(i)
                    End If
                Next
                ' DT708

                WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteRebateAgreementItem(agreementItemXml)
                mSelectedAgreementItems.Remove(mSelectedRebateAgreementItem)

                ' Reloads everything from the service and rebuilds the grid, so the Selected
                ' column refreshes and the selection returns to row 0.
                Initialize()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Try
            Me.DialogResult = DialogResult.OK
            ' Disposing right after setting DialogResult ends the form; callers get OK whether or
            ' not anything changed.
            Me.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

    Private Sub frmSelectRebateProducts_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' The help file path is resolved relative to the application's base directory.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.fmAdmin, HelpIntegration.MainExecutableModeEnum.Normal)

            ' Uses SelectedAgreement and ScheduleId as set by the caller; if they were not set,
            ' the default agreement's ids are used.
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

    Private Sub dgSelectRebateProducts_SelectionChanged() Handles dgSelectRebateProducts.SelectionChanged
        ' Treats the grid row number as the product index; this holds because rows are added in
        ' collection order, sorting is off and no new row exists.
        mSelectedManufacturerProduct = mSelectedProducts.Item(dgSelectRebateProducts.CurrentCell.RowNumber)

    End Sub

#End Region

End Class
