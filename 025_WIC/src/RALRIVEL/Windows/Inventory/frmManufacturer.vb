' Shows one of six inventory reference lists in a single grid: manufacturers, manufacturer brands,
' brand types, products, suppliers or inventory locations, chosen through FormMode before the form
' loads. On load, the list for that mode is fetched from the inventory service as XML and
' translated into the matching collection. A table style for the mode is then added to the grid,
' the list is sorted and bound, and the user's permissions for the mode are read. Add, edit and
' delete either open the mode's detail dialog or call the service, then change the in-memory
' collection and rebind. The grid row number, kept in mRowIndex, is used directly as an index into
' the sorted collection, and the current-item field for the mode (mManufacturer, mProduct and the
' rest) follows it.
#Region " Imports "

Imports RALRIVEL.Inventory
Imports RALRIVEL.Common
Imports RALRIVEL.LocalCache
Imports RALRIVEL.Windows.Common
Imports RALRIVEL.Security
Imports RALRIVEL.Shared
Imports RALRIVEL.Shared.Security
Imports RALRIVEL.Utilities
Imports RALRIVEL.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
#End Region

Namespace WIC.Windows.Inventory
''' <summary>
''' One form serves all list modes, and each method below branches on mFormMode against the same six
''' ManufacturerTypeEnum values. A new mode therefore needs its own branch in
''' AddSearchColumnsToDataGrid, BindGrid, SelectRow, the load handler, the add, edit and delete
''' handlers, dgManufacturer_CurrentCellChanged and DetermineUserPermissions.
''' </summary>
Public Class frmManufacturer

#Region " Class Data "

    'Form Constants
    Private Const ManufacturerDialogTitle As String = "Manufacturer List"
    ''' <summary>
    ''' A mapping column names the property or data column a grid column displays, while the header
    ''' text and width are what the user sees. The manufacturer pair also names the two columns of
    ''' mDataTable, so the names here and the names there must stay equal.
    ''' </summary>
    Private Const ManufacturerNameMappingColumn As String = "Name"
    Private Const ManufacturerNameHeaderText As String = "Manufacturer Name"
    Private Const ManufacturerNameColumnWidth As Integer = 277
    Private Const ManufacturerAddMappingColumn As String = "MailingAddress1"
    Private Const ManufacturerAddHeaderText As String = "Address"
    Private Const ManufacturerAddColumnWidth As Integer = 285

    '   Const for Type Mapping
    Private Const TableManufacturerMappingName As String = "Manufacturers"
    ''' <summary>
    ''' Each table mapping name must equal the name the grid gives its bound source. For
    ''' manufacturers that is the DataTable created with TableManufacturerMappingName; for the other
    ''' modes it is the type name of the collection bound in BindGrid. When no table style matches,
    ''' the Windows Forms DataGrid ignores the style and shows its default columns.
    ''' </summary>
    Private Const TableManufacturerBrandMappingName As String = "ManufacturerBrandListItems"
    Private Const TableManufacturerBrandTypeMappingName As String = "ManufacturerBrandTypeListItems"
    Private Const TableProductMappingName As String = "ProductListItems"
    Private Const TableSupplierMappingName As String = "ExternalVendors"

#Region "Column Names"
    'Brand const
    Private Const ManufacturerBrandNameMappingColumn As String = "Description"
    ''' <summary>
    ''' The brand list's second column reuses the manufacturer "Name" mapping, so brand list items
    ''' are shown with a Name property beside their Description.
    ''' </summary>
    Private Const ManufacturerBrandNameHeaderText As String = "Manufacturer Brand Name"
    Private Const ManufacturerBrandNameColumnWidth As Integer = 300

    'Form ManufacturerTypeEnum.mtManufacturerBrandList Constants
    Private Const ManufacturerBrandDialogTitle As String = "Manufacturer Brand List"

    'Brand Type const
    Private Const ManufacturerBrandTypeMappingColumn As String = "TypeDescription"
    ''' <summary>
    ''' Brand type mode shows three columns: TypeDescription, Name and BrandName.
    ''' AddSearchColumnsToDataGrid passes the literal widths 200, 180 and 200 for them, which equal
    ''' the width constants here, so changing only a constant does not change the grid.
    ''' </summary>
    Private Const ManufacturerBrandTypeHeaderText As String = "Type Description"
    Private Const ManufacturerBrandTypeColumnWidth As Integer = 200

    'Form ManufacturerTypeEnum.mtManufacturerBrandTypeList Constants
    Private Const ManufacturerTypeBrandNameMappingColumn As String = "BrandName"
    Private Const ManufacturerTypeBrandNameHeaderText As String = "Manufacturer Brand Name"
    Private Const ManufacturerTypeBrandNameColumnWidth As Integer = 200
    Private Const ManufacturerTypeDialogTitle As String = "Manufacturer Brand Type List"
    Private Const ManufacturerTypeNameMappingColumn As String = "Name"
    Private Const ManufacturerTypeNameHeaderText As String = "Manufacturer Name"
    Private Const ManufacturerTypeNameColumnWidth As Integer = 180


    Private Const ProductDialogTitle As String = "Product List"


    ' Product Mapped Columns
    Private Const ProductManufacturerNameMappingColumn As String = "ProductName"
    ''' <summary>
    ''' Every product column is a ProductListItem property. ProductName appears under the header
    ''' "Manufacturer/Brand/Brand Type" and is also the key BindGrid sorts products on.
    ''' </summary>
    Private Const ProductManufacturerNameHeaderText As String = "Manufacturer/Brand/Brand Type"
    Private Const ProductManufacturerNameColumnWidth As Integer = 250

    Private Const ProductClassMappingColumn As String = "ClassDescription"
    Private Const ProductClassHeaderText As String = "Class"
    Private Const ProductClassColumnWidth As Integer = 100

    Private Const ProductSubClassMappingColumn As String = "SubClassDescription"
    Private Const ProductSubClassHeaderText As String = "Subclass"
    Private Const ProductSubClassColumnWidth As Integer = 120

    Private Const ProductSubClassUseMappingColumn As String = "SubClassUse"
    Private Const ProductSubClassUseHeaderText As String = "Subclass Use"
    Private Const ProductSubClassUseColumnWidth As Integer = 80

    Private Const ProductSubClassTypeMappingColumn As String = "SubClassType"
    Private Const ProductSubClassTypeHeaderText As String = "Subclass Type"
    Private Const ProductSubClassTypeColumnWidth As Integer = 80

    Private Const ProductUnitOfMeasureMappingColumn As String = "UOMDescription"
    Private Const ProductUnitOfMeasureHeaderText As String = "Unit of Measure"
    Private Const ProductUnitOfMeasureColumnWidth As Integer = 90

    Private Const ProductStatusMappingColumn As String = "ProductStatus"
    Private Const ProductStatusHeaderText As String = "Status"
    Private Const ProductStatusColumnWidth As Integer = 130

    ' Suppliers Mapped Columns
    Private Const SupplierDialogTitle As String = "Supplier List"
    ''' <summary>
    ''' Supplier columns map to ExternalVendor properties. Telephone is displayed after BindGrid has
    ''' reformatted numeric values on the supplier objects themselves.
    ''' </summary>
    Private Const SupplierMappingColumn As String = "Name"
    Private Const SupplierHeaderText As String = "Supplier Name"
    Private Const SupplierColumnWidth As Integer = 225
    Private Const SupplierAddMappingColumn As String = "MailingAddress1"
    Private Const SupplierAddHeaderText As String = "Address"
    Private Const SupplierAddColumnWidth As Integer = 150
    Private Const SupplierContactMappingColumn As String = "ContactName"
    Private Const SupplierContactHeaderText As String = "Contact"
    Private Const SupplierContactColumnWidth As Integer = 115
    Private Const SupplierTelephoneMappingColumn As String = "Telephone"
    Private Const SupplierTelephoneHeaderText As String = "Telephone"
    Private Const SupplierTelephoneColumnWidth As Integer = 90

    'Location Constants
    Private Const LocationDialogTitle As String = "Location List"
    ''' <summary>
    ''' Location mode binds the InventoryLocations collection and shows only its Name, which
    ''' BindGrid fills in for clinic locations that arrive without one.
    ''' </summary>
    Private Const TableLocationMappingName As String = "InventoryLocations"
    Private Const LocationMappingColumn As String = "Name"
    Private Const LocationHeaderText As String = "Name"
    Private Const LocationColumnWidth As Integer = 560
#End Region


    Private Const BreastFeedingClassCode As String = "BF"

#Region "Members"
    ''' <summary>
    ''' Supplies the form icon and the message texts for the permission, confirmation and constraint
    ''' prompts, each looked up by a numeric id.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Each mode has one collection and one current-item field, and only the pair for the active
    ''' mode is loaded and used. BindGrid sorts the collections in place, so their order is the
    ''' grid's row order.
    ''' </summary>
    Private mManufacturers As New Manufacturers
    Private mManufacturer As New Manufacturer
    ''' <summary>
    ''' Must be set through FormMode before the form loads, because the load handler reads it to
    ''' choose the service call, the columns, the title and the help topic.
    ''' </summary>
    Private mFormMode As ManufacturerTypeEnum
    Private mManufacturerBrand As New ManufacturerBrandListItem
    Private mManufacturerBrands As New ManufacturerBrandListItems
    Private mManufacturerBrandTypes As New ManufacturerBrandTypeListItems
    Private mManufacturerBrandType As New ManufacturerBrandTypeListItem
    Private mProduct As New ProductListItem
    Private mProducts As New ProductListItems
    Private mSuppliers As New ExternalVendors
    Private mSupplier As New ExternalVendor
    ''' <summary>
    ''' Unlike the other collections, which are created with the form, this collection is created
    ''' only in location mode, during load.
    ''' </summary>
    Private mInventoryLocations As InventoryLocations
    Private mInventoryLocation As InventoryLocation
    ''' <summary>
    ''' Holds the grid row of the current item. Because the collection is sorted in grid order, it
    ''' is also the item's index in the active collection: edit writes the dialog's result back at
    ''' this index, and delete moves the selection from it.
    ''' </summary>
    Private mRowIndex As Integer
    ' data table for data grid mDataTable, stores all of the 
    '  formatted data from mManufacturers for display purposes only.
    Private mDataTable As DataTable
    ''' <summary>
    ''' DetermineUserPermissions sets both flags at the end of loading. They stay False until then,
    ''' so a load that fails before that point leaves add, edit and delete refused.
    ''' </summary>
    Private mUserHasAddPermission As Boolean
    Private mUserHasFullPermission As Boolean
    ''' <summary>
    ''' Holds the mode name inserted into permission-denied messages, giving for example "add a
    ''' Supplier.".
    ''' </summary>
    Private mModeDisplayText As String
#End Region
#End Region
#Region " Constructors and Destructors "

    Public Sub New()
        MyBase.New()


        'This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub
#End Region


#Region " Properties "
    ''' <summary>
    ''' Must be set before the form is shown. Changing it after load does not rebuild the columns or
    ''' reload the data.
    ''' </summary>
    Public Property FormMode() As ManufacturerTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As ManufacturerTypeEnum)
            mFormMode = Value
        End Set
    End Property
#End Region

#Region " Methods "
    Private Sub Verify()

    End Sub

    ' Procedure use to add search columns for IB only
    Private Sub AddSearchColumnsToDataGrid()
        ' Builds one table style for the active mode and adds it to the grid. In manufacturer mode
        ' it also creates mDataTable, which BindGrid fills, so this method must run before the
        ' first BindGrid.
        Dim TableStyle As New DataGridTableStyle
        TableStyle.RowHeadersVisible = False
        TableStyle.AllowSorting = False

        ' Exactly one branch runs. A mode matching none of them adds a style with no mapping name
        ' and no columns.
        If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
            TableStyle.MappingName = TableManufacturerMappingName
            'Add the columns to the grid
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ManufacturerNameMappingColumn, _
                                  ManufacturerNameHeaderText, _
                                  ManufacturerNameColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ManufacturerAddMappingColumn, _
                                  ManufacturerAddHeaderText, _
                                  ManufacturerAddColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            ' Only manufacturer mode binds through a DataTable, because its address column is
            ' built from several properties rather than taken from one. The table's name equals
            ' the style's mapping name, and its two columns are written by BindGrid as newRow(0)
            ' and newRow(1) in the order they are added here.
            mDataTable = New DataTable(TableManufacturerMappingName)
            mDataTable.Columns.Add(ManufacturerNameMappingColumn, Type.GetType("System.String"))
            mDataTable.Columns.Add(ManufacturerAddMappingColumn, Type.GetType("System.String"))
        ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
            TableStyle.MappingName = TableManufacturerBrandMappingName
            'Add the columns to the grid
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ManufacturerBrandNameMappingColumn, _
                                  ManufacturerBrandNameHeaderText, _
                                  ManufacturerBrandNameColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ManufacturerNameMappingColumn, _
                                  ManufacturerNameHeaderText, _
                                  ManufacturerNameColumnWidth, _
                                  "", HorizontalAlignment.Left, False)

        ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
            TableStyle.MappingName = TableManufacturerBrandTypeMappingName
            'Add the columns to the grid
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ManufacturerBrandTypeMappingColumn, _
                                  ManufacturerBrandTypeHeaderText, _
                                  200, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ManufacturerTypeNameMappingColumn, _
                                  ManufacturerTypeNameHeaderText, _
                                  180, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ManufacturerTypeBrandNameMappingColumn, _
                                  ManufacturerTypeBrandNameHeaderText, _
                                  200, _
                                  "", HorizontalAlignment.Left, False)
        ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
            ' Adds seven columns, each a ProductListItem property. No DataTable is built here;
            ' BindGrid binds the product collection itself.
            TableStyle.MappingName = TableProductMappingName
            'Add the columns to the grid
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ProductManufacturerNameMappingColumn, _
                                  ProductManufacturerNameHeaderText, _
                                  ProductManufacturerNameColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ProductClassMappingColumn, _
                                  ProductClassHeaderText, _
                                  ProductClassColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ProductSubClassMappingColumn, _
                                  ProductSubClassHeaderText, _
                                  ProductSubClassColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ProductSubClassUseMappingColumn, _
                                  ProductSubClassUseHeaderText, _
                                  ProductSubClassUseColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ProductSubClassTypeMappingColumn, _
                                  ProductSubClassTypeHeaderText, _
                                  ProductSubClassTypeColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ProductUnitOfMeasureMappingColumn, _
                                  ProductUnitOfMeasureHeaderText, _
                                  ProductUnitOfMeasureColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  ProductStatusMappingColumn, _
                                  ProductStatusHeaderText, _
                                  ProductStatusColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
        ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
            TableStyle.MappingName = TableSupplierMappingName
            'Add the columns to the grid
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  SupplierMappingColumn, _
                                  SupplierHeaderText, _
                                  SupplierColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  SupplierAddMappingColumn, _
                                  SupplierAddHeaderText, _
                                  SupplierAddColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  SupplierContactMappingColumn, _
                                  SupplierContactHeaderText, _
                                  SupplierContactColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  SupplierTelephoneMappingColumn, _
                                  SupplierTelephoneHeaderText, _
                                  SupplierTelephoneColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
        ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
            TableStyle.MappingName = TableLocationMappingName

            GuiUtils.AddColumnToTableStyle(TableStyle, _
                                  LocationMappingColumn, _
                                  LocationHeaderText, _
                                  LocationColumnWidth, _
                                  "", HorizontalAlignment.Left, False)
        End If

        ' The style is added once per load, and the grid applies it whenever the bound source's
        ' name matches the style's MappingName. AllowNavigation False keeps the grid from offering
        ' links into child lists.
        dgManufacturer.TableStyles.Add(TableStyle)
        dgManufacturer.AllowSorting = True
        dgManufacturer.AllowNavigation = False

        TableStyle = Nothing
    End Sub

    ' Procedure which sets the current object to equal the currently
    '  selected row
    Private Sub SelectRow()
        ' Reads the grid's current row and copies the item at that index from the active
        ' collection into the mode's current-item field. An empty collection leaves the field as
        ' it was. Location mode instead tests whether the grid has a data source, which BindGrid
        ' leaves as Nothing when the location list is empty. Errors, such as an index past the
        ' end, are reported through HandleException instead of leaving the event.
        Try
            mRowIndex = dgManufacturer.CurrentCell.RowNumber


            If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
                If Not mManufacturers Is Nothing And mManufacturers.Count > 0 Then
                    mManufacturer = mManufacturers(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
                If Not mManufacturerBrands Is Nothing And mManufacturerBrands.Count > 0 Then
                    mManufacturerBrand = mManufacturerBrands(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
                If Not mManufacturerBrandTypes Is Nothing And mManufacturerBrandTypes.Count > 0 Then
                    mManufacturerBrandType = mManufacturerBrandTypes(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
                If Not mProducts Is Nothing And mProducts.Count > 0 Then
                    mProduct = mProducts(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
                If Not mSuppliers Is Nothing And mSuppliers.Count > 0 Then
                    mSupplier = mSuppliers(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
                If (Me.dgManufacturer.DataSource IsNot Nothing) Then
                    mInventoryLocation = mInventoryLocations(mRowIndex) ' assign current selected
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ' Procedure which binds teh data to the grid
    Private Sub BindGrid(ByVal rowIndex As Integer)
        ' Rebuilds the grid from the active collection. It sorts the collection, binds it, selects
        ' rowIndex, makes the item at rowIndex current and enables the buttons that need a
        ' selection. Callers pass 0 on load, the current row after add or edit, and the row above
        ' the deleted one after a delete.
        Try
            Dim newRow As DataRow
            Dim manufacturer As Manufacturer
            Dim supplier As ExternalVendor
            Dim location As InventoryLocation

            ' Clearing the source first means an empty list leaves the grid blank instead of
            ' showing the previous rows. It also makes the cell-change handler skip its lookups
            ' while rebinding.
            dgManufacturer.DataSource = Nothing


            If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
                If mManufacturers.Count > 0 Then
                    ' The collection itself is sorted, not just a view of it. This keeps
                    ' collection index i and grid row i on the same manufacturer, which SelectRow,
                    ' edit and delete all rely on.
                    mManufacturers.Sort(ManufacturerNameMappingColumn, SortDirection.Ascending)

                    ' The rows are cleared and rebuilt on every bind, so added, edited and removed
                    ' manufacturers appear without any change tracking.
                    mDataTable.Rows.Clear()

                    For Each manufacturer In mManufacturers
                        newRow = mDataTable.NewRow()
                        newRow(0) = manufacturer.Name
                        ' The address is MailingAddress1, then the trimmed MailingAddress2 only
                        ' when it is not blank, then the city and state, all joined by single
                        ' spaces. For example, A1, "  Unit 4 ", C and ST give "A1 Unit 4 C ST",
                        ' and a second line of spaces gives "A1 C ST".
                        newRow(1) = manufacturer.MailingAddress1 + IIf(manufacturer.MailingAddress2.Trim = String.Empty, "", " " + manufacturer.MailingAddress2.Trim) + " " + manufacturer.MailingCity + " " + manufacturer.MailingState
                        mDataTable.Rows.Add(newRow)
                    Next

                    ' Setting AllowNew to False stops the grid from showing an empty new row that
                    ' has no matching manufacturer object.
                    mDataTable.DefaultView.AllowNew = False
                    ' A new BindingContext gives the new source a fresh currency manager instead
                    ' of reusing the position kept for the previous source.
                    Me.dgManufacturer.BindingContext = New BindingContext
                    Me.dgManufacturer.DataSource = mDataTable.DefaultView

                    ' Select highlights the row, and the current item is then set by index
                    ' directly rather than through the grid's events.
                    dgManufacturer.Select(rowIndex)
                    mManufacturer = mManufacturers(rowIndex)
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                Else
                    ' With no items there is nothing to edit or delete, so both buttons are
                    ' disabled; the add button is left as it was.
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
                If mManufacturerBrands.Count > 0 Then
                    ' Brands are sorted by Description, their first column, and the collection is
                    ' bound directly, so the table style named after the brand collection type
                    ' applies.
                    mManufacturerBrands.Sort(ManufacturerBrandNameMappingColumn, SortDirection.Ascending)

                    Me.dgManufacturer.BindingContext = New BindingContext
                    dgManufacturer.DataSource = mManufacturerBrands
                    dgManufacturer.Select(rowIndex)
                    dgManufacturer.Refresh()

                    ' As in manufacturer mode, the item at rowIndex becomes current directly.
                    mManufacturerBrand = mManufacturerBrands(rowIndex)
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                Else
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
                If mManufacturerBrandTypes.Count > 0 Then
                    mManufacturerBrandTypes.Sort(ManufacturerBrandTypeMappingColumn, SortDirection.Ascending)

                    Me.dgManufacturer.BindingContext = New BindingContext
                    dgManufacturer.DataSource = mManufacturerBrandTypes
                    dgManufacturer.Select(rowIndex)
                    dgManufacturer.Refresh()

                    mManufacturerBrandType = mManufacturerBrandTypes(rowIndex)
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                Else
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
                If mProducts.Count > 0 Then
                    ' Products are sorted by ProductName, their first column.
                    mProducts.Sort(ProductManufacturerNameMappingColumn, SortDirection.Ascending)

                    dgManufacturer.DataSource = Nothing

                    Me.dgManufacturer.BindingContext = New BindingContext
                    dgManufacturer.DataSource = mProducts
                    dgManufacturer.Refresh()
                    dgManufacturer.Select(rowIndex)

                    mProduct = mProducts(rowIndex)
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                    ' Packaging is enabled only in product mode and only when a product exists to
                    ' select; the load handler makes the button visible.
                    btnPackaging.Enabled = True

                Else
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                    btnPackaging.Enabled = False
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
                If mSuppliers.Count > 0 Then
                    ' Suppliers are sorted by Name.
                    mSuppliers.Sort(SupplierMappingColumn, SortDirection.Ascending)
                    For Each supplier In mSuppliers
                        If IsNumeric(supplier.Telephone) Then
                            ' Numeric telephone values are rewritten on the supplier objects as
                            ' ###-###-####, padded on the left with zeros to 12 characters. For
                            ' example, 5551234567 becomes 555-123-4567, and the nine digits
                            ' 123456789 format as 12-345-6789, which is padded to 012-345-6789.
                            supplier.Telephone = Format(Val(supplier.Telephone), "###-###-####").PadLeft(12, "0"c)
                        End If
                    Next
                    Me.dgManufacturer.BindingContext = New BindingContext
                    dgManufacturer.DataSource = mSuppliers
                    dgManufacturer.Select(rowIndex)
                    dgManufacturer.Refresh()

                    mSupplier = mSuppliers(rowIndex)
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                Else
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
                If mInventoryLocations.Count > 0 Then

                    ' Clinic locations that arrive without a name take a service site's name from
                    ' the local cache. This runs before the sort, so those locations are sorted
                    ' under the filled-in name.
                    For Each location In mInventoryLocations
                        If location.LocationIsClinic AndAlso location.Name = String.Empty Then
                            location.Name = GetLocationName(location.LocationId)
                        End If
                    Next

                    ' Locations are sorted by Name once the clinic names have been filled.
                    mInventoryLocations.Sort(LocationMappingColumn, SortDirection.Ascending)
                    Me.dgManufacturer.BindingContext = New BindingContext
                    dgManufacturer.DataSource = mInventoryLocations
                    dgManufacturer.Select(rowIndex)
                    dgManufacturer.Refresh()

                    mInventoryLocation = mInventoryLocations(rowIndex)
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                Else
                    ' Only location mode clears its current item when the list is empty; the other
                    ' modes keep their last item, with edit and delete disabled.
                    mInventoryLocation = Nothing
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ' return the product name for the product id
    Private Function GetProductName(ByVal productId As Integer, ByVal productListItems As WIC.Inventory.ProductListItems) As String
        ' Looks up a product name by ProductId in the given list and returns the first match's
        ' ProductName, or an empty string when nothing matches. The filtered result is assigned to
        ' the ByVal parameter, so the caller's variable still refers to its full list.
        Dim translator As New Translator
        Dim filters As New Filters ' create filters to narrow data retrieval

        Try
            Dim productName As String = String.Empty

            filters.Add(New Filter("ProductId", OperatorType.Equal, productId), ComparerType.AndComparer)
            productListItems = productListItems.Search(filters)

            If productListItems.Count > 0 Then
                productName = productListItems(0).ProductName
            End If

            Return productName

        Catch ex As Exception
            Throw ex
        Finally
            'clean up
            filters = Nothing
            translator = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds a location's display name with two cached lookups: first the location by LocationId,
    ''' then the service site whose ServiceSiteId is that location's ClinicId and whose AgencyId
    ''' matches. It continues only when exactly one location matches and takes the first service
    ''' site found; in every other case it returns an empty string.
    ''' </summary>
    Private Function GetLocationName(ByVal locationId As Integer) As String
        Dim filters As New Filters ' create filters to narrow data retrieval
        Dim localReferenceData As New LocalCache.LocalReferenceData
        Dim locationListItems As New LocationListItems
        'New Addition for #5699.
        Dim serviceSite As New ServiceSites
        Try

            filters.Add(New Filter("LocationId", OperatorType.Equal, locationId), ComparerType.AndComparer)
            localReferenceData.GetData(LocalReferenceData.TableEnum.Location, WIC.Security.Mapping.LocationListItemMapping.GetMappings, locationListItems, filters, False)
            'New Addition for #5699.
            Dim locationName As String = String.Empty
            If locationListItems.Count = 1 Then

                ' The same Filters object is reused, so it is cleared first; otherwise the
                ' LocationId condition would also apply to the service-site search.
                filters.Clear()
                ' Both conditions are combined with AND, so a site with the right id in another
                ' agency is not taken.
                filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, locationListItems(0).ClinicId), ComparerType.AndComparer)
                filters.Add(New Filter("AgencyId", OperatorType.Equal, locationListItems(0).AgencyId), ComparerType.AndComparer)
                localReferenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSite, filters, False)

                If serviceSite.Count > 0 Then
                    locationName = serviceSite(0).Name
                End If

            End If
            Return locationName
        Catch ex As Exception
            Throw ex
        Finally
            'clean up
            filters = Nothing
            locationListItems = Nothing
            'New Addition for #5699.
            serviceSite = Nothing
            localReferenceData = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Translates a product class code into its description. It loads the ProductClass dictionary
    ''' list from the local cache, matches the code against ExternalID and returns the first match's
    ''' Description, or an empty string when nothing matches. The description lookups below follow
    ''' the same pattern, each with its own dictionary category.
    ''' </summary>
    Private Function GetProductClassDescription(ByVal productClassCode As String) As String
        Dim filters As New Filters
        Dim dictionaryListItems As New DictionaryListItems
        Try
            Dim classDescr As String = String.Empty
            dictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductClass, False, False)
            filters.Add(New Filter("ExternalID", OperatorType.Equal, productClassCode), ComparerType.AndComparer)
            dictionaryListItems = dictionaryListItems.Search(filters)
            If dictionaryListItems.Count > 0 Then
                classDescr = dictionaryListItems(0).Description
            End If

            Return classDescr
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            dictionaryListItems = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns an empty string for a Nothing code before touching the cache. The subclass use and
    ''' subclass type lookups guard the same way; the class, unit of measure and status lookups have
    ''' no such check.
    ''' </summary>
    Private Function GetSubClassDescription(ByVal subclassCode As String) As String
        Dim dictionaryListItems As New DictionaryListItems
        Dim filter As New Filters

        Try
            If subclassCode Is Nothing Then
                Return String.Empty
            End If

            dictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductSubClass, False, False)
            filter.Add(New Filter("ExternalID", OperatorType.Equal, subclassCode), ComparerType.AndComparer)
            dictionaryListItems = dictionaryListItems.Search(filter)
            If dictionaryListItems.Count > 0 Then
                Return dictionaryListItems(0).Description
            End If

            Return String.Empty

        Catch ex As Exception
            Throw ex
        Finally
            filter = Nothing
            dictionaryListItems = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unit of measure codes are looked up in the ProductUOM dictionary category.
    ''' </summary>
    Private Function GetUnitofMeasureDescription(ByVal uomCode As String) As String
        Dim dictionaryListItems As New DictionaryListItems
        Dim filter As New Filters

        Try
            dictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductUOM, False, False)
            filter.Add(New Filter("ExternalID", OperatorType.Equal, uomCode), ComparerType.AndComparer)
            dictionaryListItems = dictionaryListItems.Search(filter)

            If dictionaryListItems.Count > 0 Then
                Return dictionaryListItems(0).Description
            End If

            Return String.Empty

        Catch ex As Exception
            Throw ex
        Finally
            filter = Nothing
            dictionaryListItems = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Subclass use codes are looked up in the ProductClassType dictionary category.
    ''' </summary>
    Private Function GetSubClassUseDescription(ByVal subClassUseCode As String) As String
        Dim dictionaryListItems As New DictionaryListItems
        Dim filter As New Filters

        Try
            If subClassUseCode Is Nothing Then
                Return String.Empty
            End If

            dictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductClassType, False, False)
            filter.Add(New Filter("ExternalID", OperatorType.Equal, subClassUseCode), ComparerType.AndComparer)
            dictionaryListItems = dictionaryListItems.Search(filter)
            If dictionaryListItems.Count > 0 Then
                Return dictionaryListItems(0).Description
            End If

            Return String.Empty

        Catch ex As Exception
            Throw ex
        Finally
            filter = Nothing
            dictionaryListItems = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Subclass type codes are looked up in the ProductSubClassType dictionary category.
    ''' </summary>
    Private Function GetSubClassTypeDescription(ByVal subClassTypeCode As String) As String
        Dim dictionaryListItems As New DictionaryListItems
        Dim filter As New Filters

        Try
            If subClassTypeCode Is Nothing Then
                Return String.Empty
            End If

            dictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductSubClassType, False, False)
            filter.Add(New Filter("ExternalID", OperatorType.Equal, subClassTypeCode), ComparerType.AndComparer)
            dictionaryListItems = dictionaryListItems.Search(filter)
            If dictionaryListItems.Count > 0 Then
                Return dictionaryListItems(0).Description
            End If

            Return String.Empty

        Catch ex As Exception
            Throw ex
        Finally
            filter = Nothing
            dictionaryListItems = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Status codes are looked up in the ProductStatus dictionary category.
    ''' </summary>
    Private Function GetProductStatusDescription(ByVal statusCode As String) As String
        Dim dictionaryListItems As New DictionaryListItems
        Dim filters As New Filters
        Try
            dictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductStatus, False, False)
            filters.Add(New Filter("ExternalID", OperatorType.Equal, statusCode), ComparerType.AndComparer)
            dictionaryListItems = dictionaryListItems.Search(filters)
            If dictionaryListItems.Count > 0 Then
                Return dictionaryListItems(0).Description
            End If

            Return String.Empty
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            dictionaryListItems = Nothing
        End Try
    End Function


    ' Procedure which determines the permissions that the current user 
    '   possesses for this form ~ manufacturer
    Private Sub DetermineUserPermissions()
        'Check permissions needed to edit form
        Dim feature As FeatureTypeEnum
        ' Maps the mode to its security feature and to the text used in denial messages. A mode
        ' outside these six cases leaves feature at its default value and mModeDisplayText
        ' unchanged.
        Select Case mFormMode
            Case ManufacturerTypeEnum.mtProductList
                feature = WIC.Security.FeatureTypeEnum.IBProduct
                mModeDisplayText = "Product"
            Case ManufacturerTypeEnum.mtManufacturerList
                feature = WIC.Security.FeatureTypeEnum.IBManufacturer
                mModeDisplayText = "Manufacturer"
            Case ManufacturerTypeEnum.mtManufacturerBrandList
                feature = WIC.Security.FeatureTypeEnum.IBManufacturerBrand
                mModeDisplayText = "Manufacturer Brand"
            Case ManufacturerTypeEnum.mtManufacturerBrandTypeList
                feature = WIC.Security.FeatureTypeEnum.IBManufacturerBrandType
                mModeDisplayText = "Manufacturer Brand Type"
            Case ManufacturerTypeEnum.mtSuppliersList
                feature = WIC.Security.FeatureTypeEnum.IBSupplier
                mModeDisplayText = "Supplier"
            Case ManufacturerTypeEnum.mtLocationList
                feature = WIC.Security.FeatureTypeEnum.IBLocation
                mModeDisplayText = "Location"
        End Select
        ' The Add level permits the add button, and the Full level is required for edit and
        ' delete. Both are read once per load and not rechecked later.
        mUserHasAddPermission = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, feature)
        mUserHasFullPermission = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, feature)
    End Sub

#End Region


#Region " Event Processing "

    ''' <summary>
    ''' Sets up the form in a fixed order: the help path and icon first; then, for the active mode,
    ''' the help topic, the title and the service call whose XML fills the mode's collection; then
    ''' the table style, the first bind at row 0 and the permission check. Any failure goes to
    ''' HandleException and skips the remaining steps. The cursor is restored in Finally in every
    ''' case.
    ''' </summary>
    Private Sub frmManufacturer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim translator As New Translator
        Cursor = Cursors.WaitCursor

        'set up the help namespace for HTML help 1.x
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                                         WIC.Common.HelpIntegration.GetHelpPath( _
                                            WIC.Common.HelpIntegration.MainExecutableEnum.RALRIVEL, _
                                            WIC.Common.HelpIntegration.MainExecutableModeEnum.Application)

        Try

            Me.Icon = mResourceManager.GetIcon(4139D)

            Dim manufacturer As String
            Dim manufacturerBrand As String
            Dim manufacturerBrandType As String
            Dim product As String
            Dim supplier As String

            ' Each mode sets its own help topic and window title. The title is also the caption of
            ' every message box and error report this form shows.
            If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
                HelpProvider1.SetHelpKeyword(Me, "SO\Manufacturer_List_SCREEN.htm")
                Me.Text = ManufacturerDialogTitle

                ' Each service call returns XML, which the translator reads into the collection
                ' already created for that mode.
                manufacturer = ServiceInstance.InventoryServices().GetManufacturers
                translator.fromXML(manufacturer, CObj(mManufacturers))
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
                HelpProvider1.SetHelpKeyword(Me, "SO\Manufacturer_Brand_List_SCREEN.htm")
                Me.Text = ManufacturerBrandDialogTitle

                manufacturerBrand = ServiceInstance.InventoryServices().GetBrands

                translator.fromXML(manufacturerBrand, CObj(mManufacturerBrands))
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
                HelpProvider1.SetHelpKeyword(Me, "SO\Manufacturer_Brand_Type_List_SCREEN.htm")
                Me.Text = ManufacturerTypeDialogTitle

                manufacturerBrandType = ServiceInstance.InventoryServices().GetBrandTypes

                translator.fromXML(manufacturerBrandType, CObj(mManufacturerBrandTypes))
            ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
                HelpProvider1.SetHelpKeyword(Me, "SO\Product_List_SCREEN.htm")
                Me.Text = ProductDialogTitle
                ' The packaging button is shown only in product mode; BindGrid enables it when a
                ' product is selected.
                btnPackaging.Visible = True
                product = ServiceInstance.InventoryServices().GetProducts

                translator.fromXML(product, CObj(mProducts))
            ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
                HelpProvider1.SetHelpKeyword(Me, "SO\Supplier_List_SCREEN.htm")
                Me.Text = SupplierDialogTitle
                supplier = ServiceInstance.InventoryServices().GetSuppliers

                translator.fromXML(supplier, CObj(mSuppliers))
            ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
                HelpProvider1.SetHelpKeyword(Me, "SO\Location_List_SCREEN.htm")
                Me.Text = LocationDialogTitle

                ' This collection is created here, just before it is filled, rather than with the
                ' form like the other collections.
                mInventoryLocations = New InventoryLocations
                translator.fromXML(ServiceInstance.InventoryServices().GetInventoryLocations, CObj(mInventoryLocations))
            End If

            ' Must come before BindGrid, because in manufacturer mode it creates the mDataTable
            ' that BindGrid fills.
            AddSearchColumnsToDataGrid()

            mRowIndex = 0
            BindGrid(mRowIndex)

            ' Permissions are read last, after the data is bound, so mModeDisplayText is also
            ' empty until this step.
            DetermineUserPermissions()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Requires the Add level on the mode's feature. Without it, the resource message with "#MSG#"
    ''' replaced by text such as "add a Product." is shown and no dialog opens.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not mUserHasAddPermission Then
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "add a " + mModeDisplayText + "."), MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        ' All five detail dialogs are created up front whatever the mode, and all are disposed
        ' together in Finally; only the dialog for the active mode is shown. Location mode creates
        ' and disposes its own dialog instead.
        Dim ManufacturerForm As New frmAddManufacturer
        Dim ManufacturerBrandForm As New frmManufactureBrand
        Dim ManufacturerBrandTypeForm As New frmManufactureBrandType
        Dim ProductForm As New frmProduct
        Dim SupplierForm As New frmSupplier
        Dim translator As New Translator
        Cursor = Cursors.WaitCursor

        Try
            If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
                ManufacturerForm.FormMode = FormModeTypeEnum.EntryMode
                If ManufacturerForm.ShowDialog() = DialogResult.OK Then
                    ' The item returned by the dialog is appended, and BindGrid re-sorts the list,
                    ' so the new item lands in name order. The selection stays at mRowIndex, which
                    ' may now point at a different item.
                    mManufacturers.Add(ManufacturerForm.Manufacturer)
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
                ManufacturerBrandForm.FormMode = FormModeTypeEnum.EntryMode
                If ManufacturerBrandForm.ShowDialog() = DialogResult.OK Then
                    mManufacturerBrands.Add(ManufacturerBrandForm.ManufacturerBrandListItem)
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
                ManufacturerBrandTypeForm.FormMode = FormModeTypeEnum.EntryMode
                If ManufacturerBrandTypeForm.ShowDialog() = DialogResult.OK Then
                    mManufacturerBrandTypes.Add(ManufacturerBrandTypeForm.ManufacturerBrandTypeListItem)
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
                ProductForm.FormMode = FormModeTypeEnum.EntryMode
                If ProductForm.ShowDialog() = DialogResult.OK Then
                    Dim product As String
                    ' Product mode takes no item from the dialog. It reloads the whole product
                    ' list from the service into a new collection and rebinds.
                    mProducts = New ProductListItems

                    product = ServiceInstance.InventoryServices().GetProducts

                    translator.fromXML(product, CObj(mProducts))
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
                SupplierForm.FormMode = FormModeTypeEnum.EntryMode
                If SupplierForm.ShowDialog() = DialogResult.OK Then
                    mSuppliers.Add(SupplierForm.ExternalVendor)
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
                With New frmInventoryLocation
                    .FormMode = FormModeTypeEnum.EntryMode
                    ' The location dialog is given the whole location collection as well as the
                    ' entry mode.
                    .InventoryLocations = mInventoryLocations
                    If .ShowDialog = DialogResult.OK Then
                        mInventoryLocations.Add(.InventoryLocation) ' we are in add mode
                        BindGrid(mRowIndex)
                    End If
                    .Dispose()
                End With
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ManufacturerForm.Dispose()
            ManufacturerBrandForm.Dispose()
            ManufacturerBrandTypeForm.Dispose()
            ProductForm.Dispose()
            SupplierForm.Dispose()
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Requires the Full level on the mode's feature; otherwise the denial message names "edit".
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Not mUserHasFullPermission Then
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "edit a " + mModeDisplayText + "."), MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        Dim ManufacturerForm As New frmAddManufacturer
        Dim ManufacturerBrandForm As New frmManufactureBrand
        Dim ManufacturerBrandTypeForm As New frmManufactureBrandType
        Dim ProductForm As New frmProduct
        Dim SupplierForm As New frmSupplier
        Dim translator As New Translator
        Cursor = Cursors.WaitCursor
        Try
            If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
                ManufacturerForm.FormMode = FormModeTypeEnum.UpdateMode
                ' Manufacturer, brand, brand type, supplier and location modes pass the current
                ' item to the dialog and, on OK, store the dialog's result at mRowIndex. That slot
                ' holds the current item only while mRowIndex and the current-item field agree,
                ' which BindGrid, SelectRow and the cell-change handler keep in step.
                ManufacturerForm.Manufacturer = mManufacturer
                If ManufacturerForm.ShowDialog() = DialogResult.OK Then
                    mManufacturers(mRowIndex) = ManufacturerForm.Manufacturer
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
                ManufacturerBrandForm.FormMode = FormModeTypeEnum.UpdateMode
                ManufacturerBrandForm.ManufacturerBrandListItem = mManufacturerBrand
                If ManufacturerBrandForm.ShowDialog() = DialogResult.OK Then
                    mManufacturerBrands(mRowIndex) = ManufacturerBrandForm.ManufacturerBrandListItem
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
                ManufacturerBrandTypeForm.FormMode = FormModeTypeEnum.UpdateMode
                ManufacturerBrandTypeForm.ManufacturerBrandTypeListItem = mManufacturerBrandType
                If ManufacturerBrandTypeForm.ShowDialog() = DialogResult.OK Then
                    mManufacturerBrandTypes(mRowIndex) = ManufacturerBrandTypeForm.ManufacturerBrandTypeListItem
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
                ProductForm.FormMode = FormModeTypeEnum.UpdateMode
                ' The product dialog receives only the ProductId, and product mode reloads the
                ' full list afterwards, as it does after an add.
                ProductForm.ProductID = mProduct.ProductId
                If ProductForm.ShowDialog() = DialogResult.OK Then
                    Dim product As String
                    mProducts = New ProductListItems
                    product = ServiceInstance.InventoryServices().GetProducts

                    translator.fromXML(product, CObj(mProducts))
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
                SupplierForm.FormMode = FormModeTypeEnum.UpdateMode
                SupplierForm.ExternalVendor = mSupplier
                If SupplierForm.ShowDialog() = DialogResult.OK Then
                    mSuppliers(mRowIndex) = SupplierForm.ExternalVendor
                    BindGrid(mRowIndex)
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
                With New frmInventoryLocation
                    .FormMode = FormModeTypeEnum.UpdateMode
                    .InventoryLocations = mInventoryLocations
                    ' The location dialog receives both the collection and the location being
                    ' edited.
                    .InventoryLocation = mInventoryLocation
                    If .ShowDialog = DialogResult.OK Then
                        mInventoryLocations(mRowIndex) = .InventoryLocation 'we are in update mode; therefore, update the collection
                        BindGrid(mRowIndex)
                    End If
                    .Dispose()
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ManufacturerForm.Dispose()
            ManufacturerBrandForm.Dispose()
            ManufacturerBrandTypeForm.Dispose()
            ProductForm.Dispose()
            SupplierForm.Dispose()
            Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Requires the Full level. Each mode asks for confirmation with No as the default button,
    ''' calls the service's delete for the current item, and removes the item locally only when the
    ''' service's answer allows it.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not mUserHasFullPermission Then
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "delete a " + mModeDisplayText + "."), MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Dim status As String
        Dim brand As String
        Dim brandType As String
        Dim ManufacturerForm As New frmAddManufacturer
        Dim translator As New Translator

        Try
            If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
                ' The resource message has "{Control Name}" replaced by the item's name or
                ' description, so the prompt names what will be deleted.
                If (MsgBox(mResourceManager.GetString(10491D).Replace( _
                  "{Control Name}", mManufacturer.Name), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then
                    status = ServiceInstance.InventoryServices().DeleteManufacturer(mManufacturer.ManufacturerId)

                    ' The service returns a string. If it contains "constraint" in any letter
                    ' case, the item is treated as still in use: a mode-specific message is shown
                    ' and nothing is removed. Any other string counts as success.
                    If status.ToLower.IndexOf("constraint") >= 0 Then
                        MsgBox(mResourceManager.GetString(10489D), MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    Else
                        ' Removes the current item object itself rather than the entry at an
                        ' index.
                        mManufacturers.Remove(mManufacturer)
                        ' After a delete the selection moves up one row, stopping at 0: deleting
                        ' at row 3 rebinds at row 2, and deleting at row 0 rebinds at row 0. When
                        ' the deleted item was the only one, BindGrid finds the list empty and
                        ' disables edit and delete.
                        mRowIndex = IIf(mRowIndex > 0, mRowIndex - 1, 0)
                        BindGrid(mRowIndex)
                    End If
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
                If (MsgBox(mResourceManager.GetString(10491D).Replace( _
                    "{Control Name}", mManufacturerBrand.Description), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then
                    brand = ServiceInstance.InventoryServices().DeleteBrand(mManufacturerBrand.ManufacturerBrandId)

                    If brand.ToLower.IndexOf("constraint") >= 0 Then
                        MsgBox(mResourceManager.GetString(10661D), MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    Else
                        mManufacturerBrands.Remove(mManufacturerBrand)
                        mRowIndex = IIf(mRowIndex > 0, mRowIndex - 1, 0)
                        BindGrid(mRowIndex)
                    End If
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
                If (MsgBox(mResourceManager.GetString(10491D).Replace( _
                  "{Control Name}", mManufacturerBrandType.TypeDescription), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then
                    brandType = ServiceInstance.InventoryServices().DeleteBrandType(mManufacturerBrandType.ManufacturerBrandTypeId)


                    If brandType.ToLower.IndexOf("constraint") >= 0 Then
                        MsgBox(mResourceManager.GetString(10662D), MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    Else
                        mManufacturerBrandTypes.Remove(mManufacturerBrandType)
                        mRowIndex = IIf(mRowIndex > 0, mRowIndex - 1, 0)
                        BindGrid(mRowIndex)
                    End If
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
                If (MsgBox(mResourceManager.GetString(10491D).Replace( _
                  "{Control Name}", mProduct.ProductName), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then
                    Dim product As String = ServiceInstance.InventoryServices().DeleteProduct(mProduct.ProductId)
                    If product.ToLower.IndexOf("constraint") >= 0 Then
                        MsgBox(mResourceManager.GetString(10498D), MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    Else
                        mProducts.Remove(mProduct)
                        mRowIndex = IIf(mRowIndex > 0, mRowIndex - 1, 0)
                        BindGrid(mRowIndex)
                    End If
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
                If (MsgBox(mResourceManager.GetString(10491D).Replace( _
                  "{Control Name}", mSupplier.Name), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then
                    Dim supplier As String = ServiceInstance.InventoryServices().DeleteSupplier(mSupplier.ExternalVendorId)
                    If supplier.ToLower.IndexOf("constraint") >= 0 Then
                        MsgBox(mResourceManager.GetString(10497D), MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    Else
                        mSuppliers.Remove(mSupplier)
                        mRowIndex = IIf(mRowIndex > 0, mRowIndex - 1, 0)
                        BindGrid(mRowIndex)
                    End If
                End If
            ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
                If (MsgBox(mResourceManager.GetString(10491D).Replace( _
                    "{Control Name}", mInventoryLocation.Name), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then

                    Dim isInventoryLocationAllocated As String = String.Empty
                    ' Location mode checks allocation before deleting instead of reading a
                    ' constraint message. The service's XML answer is translated into a string and
                    ' converted with CBool, and any value CBool cannot convert raises an error
                    ' that is reported through HandleException.
                    translator.fromXML(ServiceInstance.InventoryServices().IsInventoryLocationAllocated(mInventoryLocation.InventoryLocationId), isInventoryLocationAllocated)
                    If CBool(isInventoryLocationAllocated) Then
                        MsgBox(mResourceManager.GetString(10524D), MsgBoxStyle.Exclamation, Me.Text)
                    Else
                        ' The delete call's result is not inspected in this mode; the location is
                        ' removed locally right after the call.
                        ServiceInstance.InventoryServices().DeleteInventoryLocation(mInventoryLocation.InventoryLocationId)
                        mInventoryLocations.Remove(mInventoryLocation)
                        mRowIndex = IIf(mRowIndex > 0, mRowIndex - 1, 0)
                        BindGrid(mRowIndex)
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps mRowIndex and the current item in step with the grid's current cell, whatever caused
    ''' the change. It indexes the active collection directly, so it depends on the collection being
    ''' in grid order.
    ''' </summary>
    Private Sub dgManufacturer_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgManufacturer.CurrentCellChanged
        Cursor = Cursors.WaitCursor

        Try
            mRowIndex = dgManufacturer.CurrentCell.RowNumber
            ' While the grid has no data source, as during a rebind or with an empty list, only
            ' mRowIndex is updated and no item lookup happens.
            If dgManufacturer.DataSource IsNot Nothing Then
                dgManufacturer.Select(mRowIndex)
                If mFormMode = ManufacturerTypeEnum.mtManufacturerList Then
                    mManufacturer = mManufacturers(mRowIndex)
                ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandList Then
                    mManufacturerBrand = mManufacturerBrands(mRowIndex)
                ElseIf mFormMode = ManufacturerTypeEnum.mtManufacturerBrandTypeList Then
                    mManufacturerBrandType = mManufacturerBrandTypes(mRowIndex)
                ElseIf mFormMode = ManufacturerTypeEnum.mtProductList Then
                    mProduct = mProducts(mRowIndex)
                ElseIf mFormMode = ManufacturerTypeEnum.mtSuppliersList Then
                    mSupplier = mSuppliers(mRowIndex)
                ElseIf mFormMode = ManufacturerTypeEnum.mtLocationList Then
                    mInventoryLocation = mInventoryLocations(mRowIndex)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Opens the packaging configuration for the current product. It requires the Read level on the
    ''' package feature, which is checked separately from the product permissions read at load.
    ''' </summary>
    Private Sub btnPackaging_Click( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs _
            ) Handles btnPackaging.Click

        If Not ApplicationManager.CurrentStaffMember.HasPermission( _
                AccessLevelTypeEnum.Read, _
                FeatureTypeEnum.IBPackage) Then

            MsgBox( _
                mResourceManager.GetString( _
                    5001D).Replace("#MSG#", _
                    "view Packaging."), MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub

        End If

        Cursor = Cursors.WaitCursor
        Dim ManagePackageConfigurationForm As New frmManagePackageConfiguration

        Try
            With ManagePackageConfigurationForm
                ' The dialog receives the current product's id and name; mProduct is whichever
                ' item BindGrid or the selection handlers last made current.
                .ProductID = mProduct.ProductId
                .Product = mProduct.ProductName
                .ShowDialog()

            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            ManagePackageConfigurationForm.Dispose()
            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Selection changes go through SelectRow, which sets the same current-item field as the
    ''' cell-change handler.
    ''' </summary>
    Private Sub dgManufacturer_SelectionChanged() Handles dgManufacturer.SelectionChanged
        SelectRow()
    End Sub


#End Region

  
End Class
End Namespace
