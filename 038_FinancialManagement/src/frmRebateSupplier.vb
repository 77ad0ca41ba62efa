' Dialog for viewing, adding or editing one rebate supplier across three tabs: contact details,
' manufacturer products and rebate agreements. On load it styles both grids, fills the state and
' status lists from the local dictionary cache, and outside Add mode copies RebateSupplierInfo
' into the controls and grids. Every tab switch goes through TabChange and SaveChanges, which
' validate the contact fields with Verify, ask for confirmation and save the supplier through the
' financial service before letting the user leave. Products and agreements are edited in child
' dialogs that receive the very objects held in RebateSupplierInfo. mSelectedProduct and
' mSelectedAgreement follow the grid by using the row number as an index into those collections,
' so grid rows must stay in collection order.
Imports WIC.FinancialManagement
Imports WIC.FoodInstruments

''' <summary>
''' The caller sets FormMode and, except in Add mode, RebateSupplierInfo before showing the form.
''' The form reads its data from that object and writes edits back into it, so the caller sees any
''' changes after the dialog closes.
''' </summary>
Public Class frmRebateSupplier
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region "Member Variables"
    ''' <summary>
    ''' Selects Add, Edit or View behaviour in the Load handler, TabChange and SaveChanges, so it
    ''' must be set before the form loads.
    ''' </summary>
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mSupplierId As Integer
    ''' <summary>
    ''' Product on the current grid row. It starts as an empty object so the product buttons never
    ''' see Nothing before a grid is bound. DisplayProducts, the selection handler and the
    ''' double-click handler reassign it by row index.
    ''' </summary>
    Private mSelectedProduct As RebateManufacturerProduct = New RebateManufacturerProduct
    ''' <summary>
    ''' Agreement on the current grid row. DisplayAgreements and the selection handler reassign it
    ''' by row index, and the edit, delete and view buttons act on it.
    ''' </summary>
    Private mSelectedAgreement As RebateAgreement = New RebateAgreement
    ''' <summary>
    ''' Index of the tab the user last settled on. SaveChanges switches back to this tab so
    ''' validation errors appear where the data was entered, and then moves on to the requested tab
    ''' once the save is confirmed.
    ''' </summary>
    Private mSelectedIndex As Integer
    ''' <summary>
    ''' Holds the supplier record together with its product and agreement collections. Every
    ''' display, save and grid-selection routine reads this object, and the child dialogs change its
    ''' members in place.
    ''' </summary>
    Private mRebateSupplierInfo As RebateSupplierInfo = New RebateSupplierInfo
    ''' <summary>
    ''' Shared by DisplayProducts and DisplayAgreements, and each call replaces it with a new table.
    ''' Once a table is bound, its grid keeps it even after this field points to the other grid's
    ''' table.
    ''' </summary>
    Private mDataTable As DataTable
    ''' <summary>
    ''' Base food categories loaded in Initialize and used to turn a category id into the text of
    ''' the Commodity column. DisplayAgreements re-sorts this list by Description in place.
    ''' </summary>
    Private mCategories As New BaseFoodCategories
    ''' <summary>
    ''' Created in the Load handler before Initialize, because Verify and every message box look up
    ''' their text here by number.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager
    Private mUtils As WIC.Common.Utilities
#End Region
    ''' <summary>
    ''' Used as the minimum digit count for the federal tax id in Verify, not for any zip check.
    ''' </summary>
    Private Const ZipCodeLength As Integer = 9
    ''' <summary>
    ''' Minimum digit count for telephone and fax in Verify. umeZip_Leave also uses it as the padded
    ''' width of the zip text.
    ''' </summary>
    Private Const TelephoneLength As Integer = 10
#Region "Constants"
    ''' <summary>
    ''' Must equal the TableName given to the products DataTable, or the grid will not apply the
    ''' table style built in AddColumnsToProductsGrid.
    ''' </summary>
    Private Const ProductsMappingName As String = "RebateManufacturerProducts"
    ''' <summary>
    ''' Column names serve both as DataTable column names and as table-style mapping names, so a
    ''' rename must be made in both places.
    ''' </summary>
    Private Const CommodityColumnName As String = "BaseFoodCategoryId"
    Private Const CommodityHeaderText As String = "Commodity"
    Private Const CommodityColumnWidth As Integer = 100
    Private Const ProductNameColumnName As String = "ProductDescription"
    Private Const ProductNameHeaderText As String = "Product Name"
    Private Const ProductNameColumnWidth As Integer = 300
    Private Const UnitOfMeasureColumnName As String = "UOMCode"
    Private Const UnitOfMeasureHeaderText As String = "Unit of Measure"
    Private Const UnitOfMeasureColumnWidth As Integer = 100
    Private Const UPCColumnName As String = "UPC"
    Private Const UPCHeaderText As String = "UPC"
    Private Const UPCColumnWidth As Integer = 100
    Private Const ProductIdColumnName As String = "ProductId"
    Private Const ProductIdHeaderText As String = "Product ID"
    Private Const ProductIdColumnWidth As Integer = 100
    ''' <summary>
    ''' Must equal the TableName of the agreements DataTable so that AddColumnsToAgreementsGrid's
    ''' style binds to it.
    ''' </summary>
    Private Const AgreementsMappingName As String = "RebateAgreements"
    Private Const AgreementCommodityColumnName As String = "BaseFoodCategoryId"
    Private Const AgreementCommodityHeaderText As String = "Commodity"
    Private Const AgreementCommodityColumnWidth As Integer = 100
    Private Const AgreementTitleColumnName As String = "AgreementTitle"
    Private Const AgreementTitleHeaderText As String = "Agreement Title"
    Private Const AgreementTitleColumnWidth As Integer = 150
    Private Const EffectiveDateColumnName As String = "EffectiveDate"
    Private Const EffectiveDateHeaderText As String = "Effective Date"
    Private Const EffectiveDateColumnWidth As Integer = 100
    Private Const ExpirationDateColumnName As String = "ExpirationDate"
    Private Const ExpirationDateHeaderText As String = "Expiration Date"
    Private Const ExpirationDateColumnWidth As Integer = 100
    Private Const MidTermColumnName As String = "IsAdjustment"
    Private Const MidTermHeaderText As String = "        Mid-term"
    Private Const MidTermColumnWidth As Integer = 100
    Private Const AgreementIdColumnName As String = "AgreementId"
    Private Const AgreementIdHeaderText As String = "Agreement ID"
    Private Const AgreementIdColumnWidth As Integer = 100
#End Region
    ''' <summary>
    ''' Window titles given to the child product and agreement dialogs.
    ''' </summary>
    Const AddProductTitle As String = "Add Product"
    Const EditProductTitle As String = "Edit Product"
    Const AddAgreementTitle As String = "Add Rebate Agreement"
    Const EditAgreementTitle As String = "Edit Rebate Agreement"
    Const CloseCaption As String = "Close"
    ''' <summary>
    ''' Fragments inserted in place of "#MSG#" in resource message 5001 when the user lacks
    ''' permission for an action.
    ''' </summary>
    Const ViewProduct As String = "view product."
    Const DeleteProduct As String = "delete product."
    Const DeleteAgreement As String = "delete rebate agreement."
    Const ViewAgreement As String = "view rebate agreement."
    Const AddAgreement As String = "add rebate agreement."
    Const EditAgreement As String = "edit rebate agreement."
    Const AddProductPermission As String = "add product."

#Region "Properties"
    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal Value As Integer)
            mSupplierId = Value
        End Set
    End Property
    Public Property SelectedProduct() As RebateManufacturerProduct
        Get
            Return mSelectedProduct
        End Get
        Set(ByVal Value As RebateManufacturerProduct)
            mSelectedProduct = Value
        End Set
    End Property
    Public Property SelectedAgreement() As RebateAgreement
        Get
            Return mSelectedAgreement
        End Get
        Set(ByVal Value As RebateAgreement)
            mSelectedAgreement = Value
        End Set
    End Property
    ''' <summary>
    ''' Read in the Load handler. Add leaves the fields empty, View locks the controls, and any
    ''' other value shows the data for editing.
    ''' </summary>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' In Edit and View mode this must already hold a supplier and non-null product and agreement
    ''' collections, because the Display routines read their Count and fields without checking for
    ''' Nothing.
    ''' </summary>
    Public Property RebateSupplierInfo() As RebateSupplierInfo
        Get
            Return mRebateSupplierInfo
        End Get
        Set(ByVal Value As RebateSupplierInfo)
            mRebateSupplierInfo = Value
        End Set
    End Property
#Region "Procedures"
    ''' <summary>
    ''' Loads the status and state lists before assigning the state profile's code, because
    ''' SelectedValue can only match an item once the combo has a DataSource.
    ''' </summary>
    Private Sub Initialize()
        Me.Cursor = Cursors.WaitCursor
        LoadStatus()
        LoadState()

        Dim lObjLocalCache As WIC.LocalCache.LocalReferenceData
        Dim lStateProfile As New WIC.Utilities.StateProfileDetail

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim stateProfileXml As String

        With translator
            ' The state profile arrives as XML and is deserialized into lStateProfile by the
            ' translator.
            stateProfileXml = WIC.ServiceAgents.ServiceInstance.SystemServices.GetStateProfile()
            .fromXML(stateProfileXml, lStateProfile)
        End With

        ' Defaults the state to the profile's own state. In Edit and View mode,
        ' DisplayRebateSuppliers later replaces it with the supplier's state.
        cboState.SelectedValue = lStateProfile.StateCode

        lObjLocalCache = New WIC.LocalCache.LocalReferenceData
        ' Fills mCategories from the local reference cache using the base food category mapping.
        ' DisplayProducts and DisplayAgreements depend on this list to resolve commodity names.
        lObjLocalCache.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.BaseFoodCategories,
                          WIC.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings(),
                          mCategories, Nothing, False)
        lObjLocalCache = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The state list uses ExternalID both as value and as display text, sorted ascending, so the
    ''' user picks the state code itself.
    ''' </summary>
    Private Sub LoadState()
        Try
            Dim lObjStates As New WIC.LocalCache.DictionaryListItems
            lObjStates = WIC.LocalCache.Dictionary.GetList( _
                            WIC.LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)
            lObjStates.Sort("ExternalID", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With cboState
                ' A fresh BindingContext gives the combo its own currency manager, so its
                ' selection does not move with other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = lObjStates
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
            End With
            ' Set the State list on the combo box to be blank to start with
            cboState.SelectedIndex = -1
        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Has no local handler, so a cache failure here propagates through Initialize to the Load
    ''' handler.
    ''' </summary>
    Private Sub LoadStatus()
        Dim lObjStatus As WIC.LocalCache.DictionaryListItems = New WIC.LocalCache.DictionaryListItems

        lObjStatus = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.RebateSupplierStatus, False, False)

        With cboStatus
            .BindingContext = New BindingContext()
            .DataSource = lObjStatus
            .ValueMember = "ExternalID"
            ' Shows the description but stores the ExternalID code, which is what the supplier's
            ' StatusCode is matched against and written back as.
            .DisplayMember = "Description"
        End With
        lObjStatus = Nothing
        '' Set the Status list on the combo box to be blank to start with
        cboStatus.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Copies every supplier field into its control. State and status are set through
    ''' SelectedValue, so the stored codes must match ExternalID values in the loaded lists.
    ''' </summary>
    Private Sub DisplayRebateSuppliers()
        txtRebateSuplierId.Text = RebateSupplierInfo.RebateSupplier.SupplierId
        txtSupplierName.Text = RebateSupplierInfo.RebateSupplier.SupplierName
        txtBillingAddress.Text = RebateSupplierInfo.RebateSupplier.Address1
        txtBillingAddress2.Text = RebateSupplierInfo.RebateSupplier.Address2
        txtCity.Text = RebateSupplierInfo.RebateSupplier.City
        cboState.SelectedValue = RebateSupplierInfo.RebateSupplier.StateCode
        ' The raw stored digits are assigned, and the masked edit applies its own formatting for
        ' display.
        umeZip.Text = RebateSupplierInfo.RebateSupplier.ZipCode
        txtContactSalutation.Text = RebateSupplierInfo.RebateSupplier.ContactSalutation
        txtFirstName.Text = RebateSupplierInfo.RebateSupplier.ContactFirstName
        txtLastName.Text = RebateSupplierInfo.RebateSupplier.ContactLastName
        txtEmailAddress.Text = RebateSupplierInfo.RebateSupplier.EmailAddress
        umeTelephone.Text = RebateSupplierInfo.RebateSupplier.Telephone
        umeFax.Text = RebateSupplierInfo.RebateSupplier.FaxNumber
        cboStatus.SelectedValue = RebateSupplierInfo.RebateSupplier.StatusCode
        umeFederalIdNumber.Text = RebateSupplierInfo.RebateSupplier.FederalTaxId
        txtRemarks.Text = RebateSupplierInfo.RebateSupplier.Remarks
    End Sub
    ''' <summary>
    ''' Rebuilds the products table from RebateManufacturerProducts in collection order, without
    ''' sorting, so grid row N is collection item N. dgProducts_SelectionChanged and
    ''' dgProducts_DoubleClick depend on that match.
    ''' </summary>
    Private Sub DisplayProducts()
        Dim lRebateManufacturerProduct As RebateManufacturerProduct
        Dim i As Integer
        Dim lDataRow As DataRow

        ' Unbinds first. When the collection is empty the grid stays unbound, and
        ' btnDeleteProduct_Click tests for that Nothing DataSource.
        dgProducts.DataSource = Nothing
        dgProducts.AllowSorting = False

        If RebateSupplierInfo.RebateManufacturerProducts.Count > 0 Then
            mDataTable = New DataTable
            mDataTable.TableName = ProductsMappingName
            ' These column names must match those styled in AddColumnsToProductsGrid, and the
            ' positions 0 to 4 used for the row values below.
            mDataTable.Columns.Add(New DataColumn(CommodityColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(ProductNameColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(UnitOfMeasureColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(UPCColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(ProductIdColumnName, Type.GetType("System.String")))
            If Not RebateSupplierInfo.RebateManufacturerProducts Is Nothing Then
                For Each lRebateManufacturerProduct In RebateSupplierInfo.RebateManufacturerProducts
                    lDataRow = mDataTable.NewRow()
                    With lRebateManufacturerProduct
                        ' Linear search for the product's category id. If no category matches,
                        ' column 0 is left unset for that row.
                        For i = 0 To mCategories.Count - 1
                            If mCategories(i).BaseFoodCategoryId.Equals(lRebateManufacturerProduct.BaseFoodCategoryId) Then
                                lDataRow(0) = mCategories(i).Description
                                Exit For
                            End If
                        Next
                        lDataRow(1) = .ProductDescription
                        ' Converts the stored unit-of-measure code into its dictionary description
                        ' for display.
                        lDataRow(2) = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.UnitOfMeasure, lRebateManufacturerProduct.UOMCode, False)
                        lDataRow(3) = .UPC
                        lDataRow(4) = .ProductId
                    End With
                    mDataTable.Rows.Add(lDataRow)
                Next
            End If

            dgProducts.BindingContext = New BindingContext()
            dgProducts.DataSource = mDataTable

            ' Selects the first row and points mSelectedProduct at item 0, so the view, edit and
            ' delete buttons work before the user clicks a row.
            dgProducts.Select(0)
            mSelectedProduct = RebateSupplierInfo.RebateManufacturerProducts(0)

            dgProducts.Refresh()
            ' The add button is enabled here, but the empty branch leaves it unchanged so a
            ' product can still be added to an empty list.
            btnAddProduct.Enabled = True
            btnProductDetails.Enabled = True
            btnEditProduct.Enabled = True
            btnDeleteProduct.Enabled = True
        Else
            btnEditProduct.Enabled = False
            btnProductDetails.Enabled = False
            btnDeleteProduct.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Sorts the agreements collection itself by title before building rows, which keeps grid row N
    ''' equal to collection item N. For example, agreements titled "B" then "A" become "A", "B", and
    ''' row 0 maps to "A". Any caller that re-sorts the collection must call this again.
    ''' </summary>
    Private Sub DisplayAgreements()
        Dim lRebateAgreement As RebateAgreement
        Dim i As Integer
        Dim lDataRow As DataRow

        dgAgreements.DataSource = Nothing
        dgAgreements.AllowSorting = False

        If RebateSupplierInfo.RebateAgreements.Count > 0 Then
            ' Sorts the shared category list by description. That changes only the order of the
            ' lookup loop, not which description is found.
            mCategories.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            RebateSupplierInfo.RebateAgreements.Sort(AgreementTitleColumnName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            mDataTable = New DataTable
            mDataTable.TableName = AgreementsMappingName
            mDataTable.Columns.Add(New DataColumn(CommodityColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(AgreementTitleColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(EffectiveDateColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(ExpirationDateColumnName, Type.GetType("System.String")))
            mDataTable.Columns.Add(New DataColumn(MidTermColumnName, Type.GetType("System.Boolean")))
            mDataTable.Columns.Add(New DataColumn(AgreementIdColumnName, Type.GetType("System.String")))
            For Each lRebateAgreement In RebateSupplierInfo.RebateAgreements
                lDataRow = mDataTable.NewRow()
                With lRebateAgreement
                    For i = 0 To mCategories.Count - 1
                        If mCategories(i).BaseFoodCategoryId.Equals(lRebateAgreement.BaseFoodCategoryId) Then
                            lDataRow(0) = mCategories(i).Description
                            Exit For
                        End If
                    Next
                    lDataRow(1) = .AgreementTitle
                    ' Dates are written as month/day/four-digit-year strings into string-typed
                    ' columns.
                    lDataRow(2) = .EffectiveDate.ToString("MM/dd/yyyy")
                    lDataRow(3) = .ExpirationDate.ToString("MM/dd/yyyy")
                    ' Boolean value shown by the checkbox column added in
                    ' AddColumnsToAgreementsGrid.
                    lDataRow(4) = .IsAdjustment
                    lDataRow(5) = .AgreementId
                End With
                mDataTable.Rows.Add(lDataRow)
            Next

            dgAgreements.BindingContext = New BindingContext()
            dgAgreements.DataSource = mDataTable

            dgAgreements.Select(0)
            ' Keeps mSelectedAgreement in step with the selected first row, which is the first
            ' item after the title sort.
            mSelectedAgreement = RebateSupplierInfo.RebateAgreements(0)

            dgAgreements.Refresh()
            btnAddAgreement.Enabled = True
            btnEditAgreement.Enabled = True
            btnAgreementDetails.Enabled = True
            btnDeleteAgreement.Enabled = True
        Else
            btnEditAgreement.Enabled = False
            btnDeleteAgreement.Enabled = False
            btnAgreementDetails.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Runs after the tab has already changed. Moving onto the contact tab saves nothing. Add mode
    ''' hands off to SaveChanges, which decides whether to prompt. Edit mode copies the controls
    ''' into the supplier and saves only when PropertyValuesHaveChanged reports an edit.
    ''' </summary>
    Private Sub TabChange()
        Dim lblnIsCOntactChanged As Boolean = False
        If Not tabRebateSupplier.SelectedTab Is tpContact Then
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                If Not tabRebateSupplier.SelectedTab Is tpContact Then
                    SaveChanges()
                End If
            ElseIf mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                If RebateSupplierInfo.RebateAgreements.Count > 0 Then
                    ' Compares five contact fields (first name, city, zip, telephone and first
                    ' address line) against the stored supplier, using trimmed text and raw masked
                    ' digits. Or evaluates all five comparisons. A difference is only flagged when
                    ' agreements exist, because it is used to offer updating the latest agreement.
                    If Not RebateSupplierInfo.RebateSupplier.ContactFirstName.Equals(txtFirstName.Text.Trim) Or _
                       Not RebateSupplierInfo.RebateSupplier.City.Equals(txtCity.Text.Trim) Or _
                       Not RebateSupplierInfo.RebateSupplier.ZipCode.Equals(umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)) Or _
                       Not RebateSupplierInfo.RebateSupplier.Telephone.Equals(umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)) Or _
                       Not RebateSupplierInfo.RebateSupplier.Address1.Equals(txtBillingAddress.Text.Trim) Then
                        lblnIsCOntactChanged = True
                    End If
                End If
                ' Must run before the PropertyValuesHaveChanged test below, since the supplier
                ' object only sees the edits once they are copied into it.
                GetEditControlValues()
                If RebateSupplierInfo.RebateSupplier.PropertyValuesHaveChanged Then
                    SaveChanges(lblnIsCOntactChanged)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the supplier on a tab change. It remembers the target tab, switches back to
    ''' mSelectedIndex, runs Verify, and asks Yes/No. Yes saves and moves to the target, while No
    ''' returns the user to the contact tab (Edit) or the previous tab (Add). A Verify failure
    ''' escapes through the rethrow, leaving the previous tab showing.
    ''' </summary>
    Private Sub SaveChanges(Optional ByVal IsContactChanged As Boolean = False)

        Dim lintSelectedIndex As Integer
        Dim lStrXmlString As String = String.Empty
        Dim lintResponse As Integer
        Dim lbolAllClear As Boolean = False

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                If Not tabRebateSupplier.SelectedTab Is tpContact Then
                    ' Edit mode prompts only when the user is moving to a tab other than contact
                    ' and the supplier reports changed values.
                    If tabRebateSupplier.SelectedTab.Name <> "tpContact" And RebateSupplierInfo.RebateSupplier.PropertyValuesHaveChanged Then
                        lintSelectedIndex = tabRebateSupplier.SelectedIndex

                        ' This programmatic tab change does not re-enter TabChange, because
                        ' tabRebateSupplier_SelectedIndexChanged detaches itself before calling
                        ' it.
                        tabRebateSupplier.SelectedIndex = mSelectedIndex

                        ' Throws FormVerificationException when any rule fails, so nothing below
                        ' runs and the user stays on the tab being left.
                        Verify()

                        lintResponse = MessageBox.Show(mResourceManager.GetString(10521), tpContact.Text, _
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If lintResponse = DialogResult.Yes Then

                            ' IsContactChanged is true only when TabChange found a contact
                            ' difference while agreements exist.
                            If IsContactChanged Then
                                If MsgBox(mResourceManager.GetString(10425), MsgBoxStyle.Exclamation Or _
                                     MsgBoxStyle.DefaultButton2 Or Microsoft.VisualBasic.MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                                    Dim lXmlString As String
                                    ' Sorting by AgreementId in descending order puts the highest
                                    ' id at index 0. For example, ids 4, 9, 7 become 9, 7, 4, and
                                    ' agreement 9 is taken. DisplayAgreements then re-sorts by
                                    ' title and rebinds, which keeps the grid aligned, while
                                    ' lLatestAgreement still refers to agreement 9.
                                    RebateSupplierInfo.RebateAgreements.Sort(AgreementIdColumnName, DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                                    Dim lLatestAgreement As RebateAgreement = RebateSupplierInfo.RebateAgreements(0)
                                    DisplayAgreements()
                                    With lLatestAgreement
                                        ' Copies the contact fields from the controls onto that
                                        ' agreement, including fax, which is not part of the
                                        ' comparison in TabChange.
                                        .ContactFirstName = txtFirstName.Text
                                        .BillToAddress1 = txtBillingAddress.Text
                                        .BillToCity = txtCity.Text
                                        .BillToZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                                        .Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                                        .FaxNumber = umeFax.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
                                    End With

                                    lLatestAgreement.Verify()
                                    lXmlString = String.Empty
                                    translator.toXML(lLatestAgreement, lXmlString)
                                    ' The agreement is saved as XML before the supplier, so
                                    ' declining the second prompt skips only the agreement update
                                    ' and the supplier is still saved.
                                    WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreement(lXmlString)
                                End If
                            End If
                            translator = New DRALENIA.BPDS.DataAccess.Translator
                            translator.toXML(RebateSupplierInfo.RebateSupplier, lStrXmlString)
                            translator = New DRALENIA.BPDS.DataAccess.Translator
                            ' The XML returned by SaveRebateSupplier is deserialized back into the
                            ' same supplier object, so the form then holds what the service
                            ' returned.
                            translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateSupplier(lStrXmlString), RebateSupplierInfo.RebateSupplier)
                            tabRebateSupplier.SelectedIndex = lintSelectedIndex
                            mSelectedIndex = tabRebateSupplier.SelectedIndex
                        Else
                            ' Declining in Edit mode sends the user to the contact tab. The copied
                            ' edits stay in the supplier object without being saved.
                            tabRebateSupplier.SelectedTab = tpContact
                        End If
                    End If
                End If
            ElseIf mFormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                ' In Add mode the controls are copied into the supplier on every tab change,
                ' before the check below.
                GetControlValues()
                ' Prompts only when the tab really moved and the supplier is new or changed, so
                ' IsNew alone is enough to trigger a save prompt.
                If (tabRebateSupplier.SelectedIndex <> mSelectedIndex) And (RebateSupplierInfo.RebateSupplier.IsNew Or RebateSupplierInfo.RebateSupplier.PropertyValuesHaveChanged) Then
                    lintSelectedIndex = tabRebateSupplier.SelectedIndex

                    tabRebateSupplier.SelectedIndex = mSelectedIndex

                    Verify()

                    ' The message box caption is the name of the tab being returned to, not the
                    ' contact tab.
                    lintResponse = MessageBox.Show(mResourceManager.GetString(10521), tabRebateSupplier.TabPages(mSelectedIndex).Text, _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If lintResponse = DialogResult.Yes Then
                        translator = New DRALENIA.BPDS.DataAccess.Translator
                        translator.toXML(RebateSupplierInfo.RebateSupplier, lStrXmlString)
                        translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateSupplier(lStrXmlString), RebateSupplierInfo.RebateSupplier)
                        tabRebateSupplier.SelectedIndex = lintSelectedIndex
                        mSelectedIndex = tabRebateSupplier.SelectedIndex
                    Else
                        tabRebateSupplier.SelectedIndex = mSelectedIndex
                    End If
                End If
            End If
            ' Records whichever tab ended up selected, whether that is the target or the tab the
            ' user was sent back to.
            mSelectedIndex = tabRebateSupplier.SelectedIndex
        Catch lObjException As Exception
            ' Rethrown so the tab handler reports the error. The Finally block still resets the
            ' cursor.
            Throw lObjException
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Gathers every failed check into one Rules list instead of stopping at the first. Each rule
    ''' holds a resource message with the field label substituted and the control's Tag as its
    ''' identifier. If any rule was added, the Finally block throws FormVerificationException, which
    ''' callers rely on to stop a save.
    ''' </summary>
    Private Sub Verify()
        Dim lRules As New DRALENIA.BPDS.Rules

        Try
            lRules.Clear()
            'Remove halos before adding new ones
            ClearHalo()

            If txtSupplierName.Text.Trim = String.Empty Then
                lRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                            mResourceManager.GetString(10032).Replace("{Control Label}", lblSupplierName.Text), _
                                             "", CType(txtSupplierName.Tag, String)))
            End If
            If txtBillingAddress.Text.Trim = String.Empty Then
                lRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                            mResourceManager.GetString(10032).Replace("{Control Label}", lblBillingAddress.Text), _
                                             "", CType(txtBillingAddress.Tag, String)))
            End If
            If txtCity.Text.Trim = String.Empty Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            mResourceManager.GetString(10024).Replace("{Control Label}", lblCity.Text), _
                            "", CType(txtCity.Tag, String))
            End If
            ' With nothing selected, SelectedValue is Nothing, and Visual Basic treats a
            ' comparison of Nothing with an empty string as equal, so an unselected state fails
            ' this check.
            If cboState.SelectedValue = String.Empty Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            mResourceManager.GetString(10041).Replace("{Control Label}", lblState.Text), _
                            "", CType(cboState.Tag, String))
            End If
            ' The zip is required. When more than five raw digits are present, the extension must
            ' have four digits. For example, a Text of "12345-67" loses its hyphen to "1234567",
            ' Substring(5, 8 - 6) gives "67", and its length 2 adds an error. "12345-6789" gives
            ' "6789" and passes.
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            mResourceManager.GetString(10032).Replace("{Control Label}", lblZIP.Text), _
                            "", CType(umeZip.Tag, String))
            Else
                If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 5 Then
                    If umeZip.Text.Replace("-", "").Substring(5, umeZip.Text.Length - 6).Length < 4 Then
                        lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                    mResourceManager.GetString(10202).Replace("{control label}", lblZIP.Text), _
                                     "", CType(umeZip.Tag, String))

                    End If
                End If
            End If
            If txtFirstName.Text.Trim = String.Empty Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            mResourceManager.GetString(10024).Replace("{Control Label}", lblFirstName.Text), _
                            "", CType(txtFirstName.Tag, String))
            End If
            If txtLastName.Text.Trim = String.Empty Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", lblLastName.Text), "", CType(txtLastName.Tag, String))
            End If

            ' The email address is optional and is validated only when something was typed.
            If txtEmailAddress.Text <> String.Empty Then
                If Not WIC.Common.Utilities.IsEmailAddressValid(txtEmailAddress.Text) Then
                    ' The control's Tag supplies both the label text in the message and the rule's
                    ' identifier.
                    lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10507).Replace("{Control Label}", CStr(txtEmailAddress.Tag)), "", CType(txtEmailAddress.Tag, String))
                End If
            End If

            ' The telephone is required. From 1 to 9 digits gives a format error, 0 digits gives a
            ' required-field error, and 10 or more passes. For example, "555123" has 6 digits and
            ' is rejected.
            If umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim().Replace("-", "").Trim().Length > 0 And umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim().Replace("-", "").Trim().Length < TelephoneLength Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            mResourceManager.GetString(10202).Replace("{control label}", lblTelephone.Text), _
                             "", CType(umeTelephone.Tag, String))
            ElseIf umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim().Replace("-", "").Trim().Length = 0 Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            mResourceManager.GetString(10024).Replace("{Control Label}", lblTelephone.Text), _
                            "", CType(umeTelephone.Tag, String))
            End If

            ' Fax is optional. Empty passes, and 1 to 9 digits is rejected against the same
            ' ten-digit minimum.
            If umeFax.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim().Replace("-", "").Trim().Length > 0 And umeFax.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim().Replace("-", "").Trim().Length < TelephoneLength Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            mResourceManager.GetString(10202).Replace("{control label}", lblFax.Text), _
                             "", CType(umeFax.Tag, String))
            End If

            ' Status is required, and an index of -1 means nothing was picked.
            If cboStatus.SelectedIndex = -1 Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", lblStatus.Text), "", CType(cboStatus.Tag, String))
            End If
            'Federal id number is min 9-digit, max 9-digit
            If umeFederalIdNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim().Replace("-", "").Trim().Length > 0 And _
                umeFederalIdNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim().Replace("-", "").Trim().Length < ZipCodeLength Then
                ' Uses ZipCodeLength (9) as the minimum for the federal tax id. Blank passes,
                ' while 8 digits adds a format error.
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                           mResourceManager.GetString(10202).Replace("{control label}", lblFederalIDNumber.Text), _
                                            "", CType(umeFederalIdNumber.Tag, String))
            End If

        Catch lObjException As Exception
            ' An exception raised while checking becomes one more error rule, so it still blocks
            ' the save through the same exception type.
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lObjException.Message, "", "")
        Finally
            ' Throwing from Finally means rules gathered in the Try block and a caught exception
            ' both reach the caller the same way. With no rules, Verify returns normally.
            If lRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(lRules)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Copies every control into the supplier for Add mode and the OK button. Zip, telephone and
    ''' fax are stored as raw digits, but the federal tax id is taken from the control's Text. It
    ''' differs from GetEditControlValues only in not copying SupplierId.
    ''' </summary>
    Private Sub GetControlValues()
        RebateSupplierInfo.RebateSupplier.SupplierName = txtSupplierName.Text
        RebateSupplierInfo.RebateSupplier.Address1 = txtBillingAddress.Text
        RebateSupplierInfo.RebateSupplier.Address2 = txtBillingAddress2.Text
        RebateSupplierInfo.RebateSupplier.City = txtCity.Text
        RebateSupplierInfo.RebateSupplier.StateCode = cboState.SelectedValue
        RebateSupplierInfo.RebateSupplier.ZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
        RebateSupplierInfo.RebateSupplier.ContactSalutation = txtContactSalutation.Text
        RebateSupplierInfo.RebateSupplier.ContactFirstName = txtFirstName.Text
        RebateSupplierInfo.RebateSupplier.ContactLastName = txtLastName.Text
        RebateSupplierInfo.RebateSupplier.EmailAddress = txtEmailAddress.Text
        RebateSupplierInfo.RebateSupplier.Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
        RebateSupplierInfo.RebateSupplier.FaxNumber = umeFax.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
        RebateSupplierInfo.RebateSupplier.StatusCode = cboStatus.SelectedValue
        RebateSupplierInfo.RebateSupplier.FederalTaxId = umeFederalIdNumber.Text
        RebateSupplierInfo.RebateSupplier.Remarks = txtRemarks.Text
    End Sub

    ''' <summary>
    ''' Builds a read-only, unsorted style keyed to ProductsMappingName. The Load handler calls it
    ''' before DisplayProducts so the style is in place when the table is bound.
    ''' </summary>
    Private Sub AddColumnsToProductsGrid()
        Dim lobjException As Exception

        Try
            Dim lTableStyle As New DataGridTableStyle
            '' this method only effects the datagrid if the
            '' grid's ReadOnlyas defined at the grid level
            '' is set to true in table Style allows us to modify values
            '' for specified column names from the datagrid
            lTableStyle.AllowSorting = False
            lTableStyle.RowHeadersVisible = False
            lTableStyle.ReadOnly = True
            '' map style object to our table
            '' We must Add table style before column style

            lTableStyle.MappingName = ProductsMappingName
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, CommodityColumnName, CommodityHeaderText, CommodityColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, ProductNameColumnName, ProductNameHeaderText, ProductNameColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, UnitOfMeasureColumnName, UnitOfMeasureHeaderText, UnitOfMeasureColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, UPCColumnName, UPCHeaderText, UPCColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            ' The product id is styled right-aligned, unlike the text columns.
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, ProductIdColumnName, ProductIdHeaderText & " " & ChrW(3), ProductIdColumnWidth, "", HorizontalAlignment.Right, False)
            dgProducts.TableStyles.Add(lTableStyle)
            dgProducts.AllowNavigation = False
        Catch lobjException
            ' Style errors are reported here instead of being rethrown, so the form still loads
            ' with an unstyled grid.
            HandleException(lobjException, Me.Text)

        End Try


    End Sub

    ''' <summary>
    ''' Clears the existing table styles first, so a repeated call does not add a second style with
    ''' the same mapping name.
    ''' </summary>
    Private Sub AddColumnsToAgreementsGrid()
        Dim lTableStyle As New DataGridTableStyle
        Dim lException As Exception

        Try
            dgAgreements.TableStyles.Clear()
            '' this method only effects the datagrid if the
            '' grid's ReadOnlyas defined at the grid level
            '' is set to true in table Style allows us to modify values
            '' for specified column names from the datagrid
            lTableStyle.RowHeadersVisible = False
            lTableStyle.ReadOnly = True
            lTableStyle.AllowSorting = False
            '' map style object to our table
            '' We must Add table style before column style
            lTableStyle.MappingName = AgreementsMappingName

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, CommodityColumnName, CommodityHeaderText, AgreementCommodityColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, AgreementTitleColumnName, AgreementTitleHeaderText, AgreementTitleColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, EffectiveDateColumnName, EffectiveDateHeaderText, EffectiveDateColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, ExpirationDateColumnName, ExpirationDateHeaderText, ExpirationDateColumnWidth, "MM/dd/yyyy", HorizontalAlignment.Center, False)
            ' The Mid-term column is a checkbox bound to the Boolean IsAdjustment column of the
            ' agreements table.
            WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(lTableStyle, MidTermColumnName, MidTermHeaderText, MidTermColumnWidth, True)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, AgreementIdColumnName, AgreementIdHeaderText & " " & ChrW(3), AgreementIdColumnWidth, "", HorizontalAlignment.Right, False)
            dgAgreements.TableStyles.Add(lTableStyle)
            dgAgreements.AllowNavigation = False
        Catch lException
            HandleException(lException, Me.Text)
        Finally
            lTableStyle = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Edit-mode copy of the controls into the supplier, used by TabChange. Unlike GetControlValues
    ''' it also writes SupplierId from the text box, converting the text to the property's type.
    ''' </summary>
    Private Sub GetEditControlValues()
        RebateSupplierInfo.RebateSupplier.SupplierId = txtRebateSuplierId.Text.ToString
        RebateSupplierInfo.RebateSupplier.SupplierName = txtSupplierName.Text
        RebateSupplierInfo.RebateSupplier.Address1 = txtBillingAddress.Text
        RebateSupplierInfo.RebateSupplier.Address2 = txtBillingAddress2.Text
        RebateSupplierInfo.RebateSupplier.City = txtCity.Text
        RebateSupplierInfo.RebateSupplier.StateCode = cboState.SelectedValue
        RebateSupplierInfo.RebateSupplier.ZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
        RebateSupplierInfo.RebateSupplier.ContactSalutation = txtContactSalutation.Text
        RebateSupplierInfo.RebateSupplier.ContactFirstName = txtFirstName.Text
        RebateSupplierInfo.RebateSupplier.ContactLastName = txtLastName.Text
        RebateSupplierInfo.RebateSupplier.EmailAddress = txtEmailAddress.Text
        RebateSupplierInfo.RebateSupplier.Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
        RebateSupplierInfo.RebateSupplier.FaxNumber = umeFax.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
        RebateSupplierInfo.RebateSupplier.StatusCode = cboStatus.SelectedValue
        RebateSupplierInfo.RebateSupplier.FederalTaxId = umeFederalIdNumber.Text
        RebateSupplierInfo.RebateSupplier.Remarks = txtRemarks.Text
    End Sub

#End Region

#Region "Events"
    ''' <summary>
    ''' Validates first, so a failed Verify goes to HandleException and the dialog stays open. It
    ''' then copies the controls into the supplier and saves only if the supplier is new or changed.
    ''' The dialog result is OK after a save and Cancel when there was nothing to save.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Verify()
            GetControlValues()
            If RebateSupplierInfo.RebateSupplier.IsNew Or RebateSupplierInfo.RebateSupplier.PropertyValuesHaveChanged Then
                Dim lXmlString As String = ""
                translator.toXML(RebateSupplierInfo.RebateSupplier, lXmlString)

                translator = New DRALENIA.BPDS.DataAccess.Translator
                ' The service's returned XML is read back into the supplier, so the caller sees
                ' the saved state through RebateSupplierInfo.
                translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateSupplier(lXmlString), RebateSupplierInfo.RebateSupplier)

                Me.DialogResult = DialogResult.OK
            Else
                Me.DialogResult = DialogResult.Cancel
            End If
        Catch lobjException As Exception
            HandleException(lobjException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes by disposing the form without saving anything. Data already saved by earlier
    ''' tab-change prompts stays saved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Dispose()
        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Detaches itself while it runs, because SaveChanges sets SelectedIndex in code and would
    ''' otherwise re-enter this handler. The Finally block reattaches it even when saving fails.
    ''' </summary>
    Private Sub tabRebateSupplier_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabRebateSupplier.SelectedIndexChanged
        RemoveHandler tabRebateSupplier.SelectedIndexChanged, AddressOf tabRebateSupplier_SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Try
            TabChange()
            ' Reads the tab again after TabChange, since SaveChanges may have moved the selection.
            mSelectedIndex = tabRebateSupplier.SelectedIndex
            If tabRebateSupplier.SelectedTab Is tpContact Then
                ' Points F1 help at the page for the tab now showing.
                HelpProvider1.SetHelpKeyword(Me, "FinMgt\Contact_SCREEN.htm")
            ElseIf tabRebateSupplier.SelectedTab Is tpAgreements Then
                HelpProvider1.SetHelpKeyword(Me, "FinMgt\Agreements_SCREEN.htm")
            ElseIf tabRebateSupplier.SelectedTab Is tpProducts Then
                HelpProvider1.SetHelpKeyword(Me, "FinMgt\Products_SCREEN.htm")
            End If

        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        Finally
            AddHandler tabRebateSupplier.SelectedIndexChanged, AddressOf tabRebateSupplier_SelectedIndexChanged

            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Order matters here. The resource manager must exist before Initialize, and grid styles must
    ''' be added before the Display routines bind tables. Data is shown only outside Add mode. View
    ''' mode locks the controls, hides OK, turns Cancel into a Close button that acts as the accept
    ''' button, and disables every change button.
    ''' </summary>
    Private Sub frmRebateSupplier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.InformationDesk, WIC.Common.HelpIntegration.MainExecutableModeEnum.None)
        Try
            mResourceManager = New WIC.Common.ResourceManager
            Initialize()
            AddColumnsToProductsGrid()
            AddColumnsToAgreementsGrid()
            If Not FormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                DisplayRebateSuppliers()
                DisplayProducts()
                DisplayAgreements()
                If FormMode = WIC.Windows.Common.FormModeTypeEnum.View Then
                    WIC.Windows.Common.GuiUtils.LockAllChildControls(Me)
                    ' The four masked edit controls are set read-only here as well as by
                    ' LockAllChildControls.
                    umeFax.ReadOnly = True
                    umeFederalIdNumber.ReadOnly = True
                    umeTelephone.ReadOnly = True
                    umeZip.ReadOnly = True
                    btnOK.Visible = False
                    btnCancel.Text = CloseCaption
                    btnAddAgreement.Enabled = False
                    btnEditAgreement.Enabled = False
                    btnDeleteAgreement.Enabled = False
                    btnAddProduct.Enabled = False
                    btnEditProduct.Enabled = False
                    btnDeleteProduct.Enabled = False
                    btnAddProduct.Enabled = False
                    Me.AcceptButton = btnCancel
                End If
            Else
                ' A new supplier has no products or agreements yet, so only the add buttons stay
                ' available.
                btnEditProduct.Enabled = False
                btnDeleteProduct.Enabled = False
                btnProductDetails.Enabled = False
                btnDeleteAgreement.Enabled = False
                btnEditAgreement.Enabled = False
                btnAgreementDetails.Enabled = False
            End If
            ' Starts tracking from the first tab, which SaveChanges uses as the tab to return to.
            mSelectedIndex = 0
        Catch lObjException As Exception
            Throw lObjException
        End Try

    End Sub
    ''' <summary>
    ''' Setting Handled to True drops the key, so only special characters and characters accepted
    ''' for bank names reach the supplier name.
    ''' </summary>
    Private Sub txtSupplierName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupplierName.KeyPress
        Try
            e.Handled = Not (WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsBankNameCharacter(AscW(e.KeyChar)))
        Catch lobjexception As Exception
            HandleException(lobjexception, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Shared filter for both address lines and remarks, keeping only characters that
    ''' IsAddressValid accepts.
    ''' </summary>
    Private Sub Address_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBillingAddress.KeyPress, txtBillingAddress2.KeyPress, txtRemarks.KeyPress
        Try
            e.Handled = Not (WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar)))
        Catch lobjexception As Exception
            HandleException(lobjexception, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Needs Edit permission. The new product is pre-filled with the supplier id and passed to
    ''' frmProduct. It is added to the collection only when the dialog returns OK and the product is
    ''' no longer new, and lSelProduct is the object added.
    ''' </summary>
    Private Sub btnAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProduct.Click
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                Dim lProductForm As frmProduct = New frmProduct
                Dim lSelProduct As RebateManufacturerProduct = New RebateManufacturerProduct
                With lProductForm
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                    lSelProduct.SupplierId = RebateSupplierInfo.RebateSupplier.SupplierId
                    .SelectedProduct = lSelProduct
                    .Text = AddProductTitle
                End With

                If lProductForm.ShowDialog = DialogResult.OK Then
                    If Not lProductForm.SelectedProduct.IsNew Then
                        If RebateSupplierInfo.RebateManufacturerProducts Is Nothing Then
                            RebateSupplierInfo.RebateManufacturerProducts = New RebateManufacturerProducts
                        End If
                        RebateSupplierInfo.RebateManufacturerProducts.Add(lSelProduct)
                        DisplayProducts()
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", AddProductPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch lobjException As Exception
            HandleException(lobjException, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Also handles grid double-clicks. The product dialog receives mSelectedProduct itself and
    ''' edits it in place, and the grid is rebuilt when the product is saved or changed.
    ''' </summary>
    Private Sub btnEditProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditProduct.Click, dgProducts.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                Dim lProductForm As frmProduct = New frmProduct
                With lProductForm
                    .SelectedProduct = mSelectedProduct
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit
                    .Text = EditProductTitle
                End With

                If lProductForm.ShowDialog = DialogResult.OK Then
                    If Not mSelectedProduct.IsNew Or mSelectedProduct.PropertyValuesHaveChanged Then
                        DisplayProducts()
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", EditProductTitle), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch lobjException As Exception
            HandleException(lobjException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Needs Edit permission, then asks the service whether the product is in use before offering
    ''' the delete. After a confirmed delete the product leaves the collection and the grid is
    ''' rebuilt. The first row is reselected only while products remain, because an empty list
    ''' leaves the grid unbound.
    ''' </summary>
    Private Sub btnDeleteProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteProduct.Click
        Dim lSerializedString As String = ""
        Me.Cursor = Cursors.WaitCursor

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                If Not mSelectedProduct Is Nothing Then
                    ' A product still in use is never sent for deletion, and message 10427 is
                    ' shown instead.
                    If Not WIC.ServiceAgents.ServiceInstance.FinancialServices.IsProductInUse(mSelectedProduct.ProductId) Then
                        If MsgBox(mResourceManager.GetString(10428), MsgBoxStyle.Question Or _
                         MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                            translator.toXML(mSelectedProduct, lSerializedString)
                            WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteRebateManufacturerProduct(lSerializedString)
                            RebateSupplierInfo.RebateManufacturerProducts.Remove(mSelectedProduct)
                            DisplayProducts()
                            If dgProducts.DataSource IsNot Nothing Then
                                dgProducts.Select(0)
                                mSelectedProduct = RebateSupplierInfo.RebateManufacturerProducts(0)
                            End If
                        End If
                    Else
                        MsgBox(mResourceManager.GetString(10427), MsgBoxStyle.Exclamation, Me.Text)
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", DeleteProduct), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Needs only View permission, and the dialog is read-only, so nothing is refreshed afterwards.
    ''' </summary>
    Private Sub btnProductDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProductDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                Dim lProductForm As New frmProduct
                lProductForm.SelectedProduct = mSelectedProduct
                lProductForm.FormMode = WIC.Windows.Common.FormModeTypeEnum.View
                lProductForm.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", ViewProduct), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' The dialog receives the new agreement and the supplier's whole agreement collection. Its
    ''' DialogResult is not checked; a non-zero AgreementId after it closes is taken to mean the
    ''' agreement was saved, so a cancelled dialog leaves 0 and nothing is added.
    ''' </summary>
    Private Sub btnAddAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAgreement.Click
        Dim lRebateAgreement As RebateAgreement

        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                Dim lRebateAgreementForm As New frmRebateAgreement
                lRebateAgreement = New RebateAgreement
                lRebateAgreement.SupplierId = RebateSupplierInfo.RebateSupplier.SupplierId
                With lRebateAgreementForm
                    .SelectedRebateAgreement = lRebateAgreement
                    .RebateAgreements = RebateSupplierInfo.RebateAgreements
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                    .Text = AddAgreementTitle
                End With
                lRebateAgreementForm.ShowDialog()
                If Not lRebateAgreementForm.SelectedRebateAgreement.AgreementId = 0 Then
                    RebateSupplierInfo.RebateAgreements.Add(lRebateAgreementForm.SelectedRebateAgreement)
                    DisplayAgreements()
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", AddAgreement), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Also handles grid double-clicks. mSelectedAgreement is edited in place by the dialog, and
    ''' DisplayAgreements re-sorts and rebinds the grid afterwards.
    ''' </summary>
    Private Sub btnEditAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAgreement.Click, dgAgreements.DoubleClick
        Dim lObjRebateAgreement As New frmRebateAgreement()
        Me.Cursor = Cursors.WaitCursor

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                With lObjRebateAgreement
                    .SelectedRebateAgreement = mSelectedAgreement
                    .Text = EditAgreementTitle
                    .RebateAgreements = RebateSupplierInfo.RebateAgreements
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit
                End With
                If lObjRebateAgreement.ShowDialog = DialogResult.OK Then
                    If Not mSelectedAgreement.IsNew Or mSelectedAgreement.PropertyValuesHaveChanged Then
                        DisplayAgreements()
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", EditAgreementTitle), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch lobjException As Exception
            HandleException(lobjException, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Asks for confirmation before checking with the service whether the agreement is in use, the
    ''' reverse of the product delete. The supplier's rebate schedule for this agreement is deleted
    ''' before the agreement itself. Then the agreement is removed locally and the grid is rebuilt,
    ''' which reselects the first row.
    ''' </summary>
    Private Sub btnDeleteAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAgreement.Click
        Dim lSerializedString As String = ""
        Me.Cursor = Cursors.WaitCursor

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                If Not mSelectedAgreement Is Nothing Then
                    If MsgBox(mResourceManager.GetString(10431), MsgBoxStyle.Question Or _
                    MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then

                        If Not WIC.ServiceAgents.ServiceInstance.FinancialServices.IsAgreementInUse(mSelectedAgreement.AgreementId) Then

                            WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteRebateSchedule(RebateSupplierInfo.RebateSupplier.SupplierId, mSelectedAgreement.AgreementId)

                            translator.toXML(mSelectedAgreement, lSerializedString)
                            WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteRebateAgreement(lSerializedString)
                            RebateSupplierInfo.RebateAgreements.Remove(mSelectedAgreement)
                            DisplayAgreements()
                        Else
                            MsgBox(mResourceManager.GetString(10520), MsgBoxStyle.Exclamation, Me.Text)
                        End If
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", DeleteAgreement), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Needs only View permission. Unlike add and edit, this call does not give the dialog the
    ''' agreements collection.
    ''' </summary>
    Private Sub btnAgreementDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgreementDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.SupplierandProductManagement) Then
                Dim lRebateAgreementForm As New frmRebateAgreement
                lRebateAgreementForm.SelectedRebateAgreement = mSelectedAgreement
                lRebateAgreementForm.FormMode = WIC.Windows.Common.FormModeTypeEnum.View
                lRebateAgreementForm.ShowDialog()
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", ViewAgreement), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch lObjException As Exception
            HandleException(lObjException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Maps the current row number straight to a collection index, which holds because
    ''' DisplayProducts adds rows in collection order.
    ''' </summary>
    Private Sub dgProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgProducts.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not dgProducts.DataSource Is Nothing Then
                mSelectedProduct = RebateSupplierInfo.RebateManufacturerProducts(dgProducts.CurrentCell.RowNumber)
            End If
        Catch lObjexception As Exception
            HandleException(lObjexception, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub isValidValue(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress, txtContactSalutation.KeyPress, txtCity.KeyPress, txtLastName.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))
        Catch lobjexception As Exception
            HandleException(lobjexception, Me.Text)
        End Try
    End Sub
    Private Sub txtEmailAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmailAddress.KeyPress
        Try
            e.Handled = Not (WIC.Common.Utilities.IsEmailCharacter(AscW(e.KeyChar)))
        Catch lobjexception As Exception
            HandleException(lobjexception, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' When exactly five raw digits were entered, the text is right-padded with "0" to
    ''' TelephoneLength (10) characters, which fills the extension before Verify's four-digit check.
    ''' </summary>
    Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        Try
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                umeZip.Text = umeZip.Text.ToString.PadRight(TelephoneLength, "0"c)
            End If
        Catch lobjException As Exception
            HandleException(lobjException, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Row number equals collection index only because DisplayAgreements sorted the collection by
    ''' title before building the table. A re-sort without rebinding would pick the wrong agreement.
    ''' </summary>
    Private Sub dgAgreements_SelectionChanged() Handles dgAgreements.SelectionChanged
        mSelectedAgreement = RebateSupplierInfo.RebateAgreements(dgAgreements.CurrentCell.RowNumber)
    End Sub

    ''' <summary>
    ''' Relies on DisplayProducts keeping grid rows in the collection's order.
    ''' </summary>
    Private Sub dgProducts_SelectionChanged() Handles dgProducts.SelectionChanged
        mSelectedProduct = RebateSupplierInfo.RebateManufacturerProducts(dgProducts.CurrentCell.RowNumber)
    End Sub
#End Region
End Class
