' Runs a modal dialog that adds or edits one inventory product, which is either a breastfeeding
' item or a food item. On load it fills every lookup combo from the dictionary cache or the
' inventory service. In Update mode it then fetches the product by ProductID as XML, translates it
' into mProduct and copies it onto the controls. Changing the class combo reloads the sub-class
' list and switches which group of controls is enabled. OK runs Verify, copies the controls back
' onto mProduct and saves it through the service as XML, and the side buttons open child dialogs
' whose results are reloaded and selected.
Namespace WIC.Windows.Inventory
Partial Public Class frmProduct

#Region " Constructor "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Fields "

    ''' <summary>
    ''' Used as the window caption, which is also passed to HandleException as the title of any
    ''' error shown.
    ''' </summary>
    Private Const Title As String = "Product"
    ''' <summary>
    ''' Status given to each newly added product in btnOK_Click; a product loaded in Update mode
    ''' keeps the status it came with.
    ''' </summary>
    Private Const ProductStatusCode As String = "A"
    ''' <summary>
    ''' Sub-class code that, under the breastfeeding class, enables the use and type combos and
    ''' makes Verify require them.
    ''' </summary>
    Private Const SubClassBreastPump As String = "P"
    ''' <summary>
    ''' These class codes are compared with cboClass.SelectedValue, which holds the ExternalID of
    ''' the chosen class, and they pick the breastfeeding or the food branch throughout the form.
    ''' </summary>
    Private Const ProductClassBreastfeeding As String = "BF"
    Private Const ProductClassFood As String = "FD"
    ''' <summary>
    ''' Set by the caller before the form is shown; Load and btnOK_Click test it for Update and Add,
    ''' so it must be set before Load runs.
    ''' </summary>
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Filled from the service in Update mode and created fresh on OK in Add mode; after a save it
    ''' holds the translated service response.
    ''' </summary>
    Private mProduct As WIC.Inventory.Product
    ''' <summary>
    ''' Read only in Update mode, where Load passes it to GetProduct.
    ''' </summary>
    Private mProductID As Integer
    Private mUtil As WIC.Common.Utilities
    ''' <summary>
    ''' Supplies the permission-denied message text for the three add buttons.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager()

#End Region

#Region " Public Properties "

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' After the dialog returns OK, this holds the product as translated back from the SaveProduct
    ''' response, or the unsaved object if nothing needed saving.
    ''' </summary>
    Public Property Product() As WIC.Inventory.Product
        Get
            Return mProduct
        End Get
        Set(ByVal Value As WIC.Inventory.Product)
            mProduct = Value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            Return mProductID
        End Get
        Set(ByVal Value As Integer)
            mProductID = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Binds the class combo to the cached product-class dictionary, keyed by ExternalID so that
    ''' SelectedValue compares against the BF and FD codes. Setting DataSource raises
    ''' cboClass_SelectedValueChanged, and SelectedIndex -1 leaves no class chosen. An empty list
    ''' leaves the combo unbound. Clearing the local variable in Finally drops only this reference;
    ''' the combo keeps the list through DataSource.
    ''' </summary>
    Private Sub LoadProductClasses()
        Dim oProductList As New WIC.LocalCache.DictionaryListItems
        Try
            oProductList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductClass, False, False)
            If oProductList.Count > 0 Then
                'sort by description
                oProductList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboClass
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = oProductList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oProductList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds cboSubClass to a list chosen by the class code. BF uses the cached sub-class
    ''' dictionary keyed by ExternalID, and FD uses the base food categories keyed by
    ''' BaseFoodCategoryId. Any other value, including no selection, leaves the combo as it is.
    ''' Callers that then set SelectedValue must call this first, because a value that is absent
    ''' from the bound list selects nothing.
    ''' </summary>
    Private Sub LoadProductSubClasses(ByVal type As String)
        Try
            If type = ProductClassBreastfeeding Then
                'bf product
                Dim oProductList As New WIC.LocalCache.DictionaryListItems
                oProductList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductSubClass, False, False)
                oProductList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductSubClass, False, False)
                If oProductList.Count > 0 Then
                    'sort by description
                    oProductList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    'remove the event handler
                    RemoveHandler cboSubClass.SelectedIndexChanged, AddressOf cboSubClass_SelectedIndexChanged
                    ' The SelectedIndexChanged handler is detached around the rebind because
                    ' clearing and resetting DataSource raises that event. The handler would
                    ' otherwise disable and clear the use and type combos that
                    ' EnableDisableControls has just set up for the class.
                    With cboSubClass
                        .DataSource = Nothing
                        .ValueMember = "ExternalID"
                        .DisplayMember = "Description"
                        .DataSource = oProductList
                        .SelectedIndex = -1
                    End With
                    'add the event handler again
                    AddHandler cboSubClass.SelectedIndexChanged, AddressOf cboSubClass_SelectedIndexChanged
                End If
                oProductList = Nothing
                'food
            ElseIf type = ProductClassFood Then
                ' ref.GetData fills baseFoodList in place using the category mapping, and the list
                ' is then sorted and bound in the same way as the breastfeeding list.
                Dim ref As New WIC.LocalCache.LocalReferenceData
                Dim baseFoodList As New WIC.FoodInstruments.BaseFoodCategories
                '21=BaseFoodCategory
                ref.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.BaseFoodCategory, WIC.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings, baseFoodList, Nothing, False)
                If baseFoodList.Count > 0 Then
                    baseFoodList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    'remove the event handler
                    RemoveHandler cboSubClass.SelectedIndexChanged, AddressOf cboSubClass_SelectedIndexChanged
                    With cboSubClass
                        .DataSource = Nothing
                        ' Food sub-classes bind on BaseFoodCategoryId, so SetValues and
                        ' btnOK_Click move mProduct.BaseFoodCategoryId through cboSubClass instead
                        ' of SubClass.
                        .ValueMember = "BaseFoodCategoryId"
                        .DisplayMember = "Description"
                        .DataSource = baseFoodList
                        .SelectedIndex = -1
                    End With
                    'add the event handler again
                    AddHandler cboSubClass.SelectedIndexChanged, AddressOf cboSubClass_SelectedIndexChanged
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Binds the unit-of-measure combo from the cached dictionary by ExternalID; btnOK_Click stores
    ''' that value as UnitOfMeasure for both classes.
    ''' </summary>
    Private Sub LoadProductUnitofMeasure()
        Dim oProductList As New WIC.LocalCache.DictionaryListItems
        Try
            oProductList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductUnitOfMeasure, False, False)
            If oProductList.Count > 0 Then
                'sort by description
                oProductList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboUnits
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = oProductList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oProductList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the WIC-equivalent unit combo. EnableDisableControls calls this each time the food
    ''' class is chosen, and each call resets the selection to -1, so SetValues must assign
    ''' WicEquivalentUOM after it.
    ''' </summary>
    Private Sub LoadWicUomList()
        Dim oWicUomList As New WIC.LocalCache.DictionaryListItems
        Try
            oWicUomList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.WicEquivalentUOM, False, False)
            If oWicUomList.Count > 0 Then
                'sort by description
                oWicUomList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboWicUom
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = oWicUomList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oWicUomList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the sub-class use combo; its value matters only for the breast pump sub-class, where
    ''' Verify requires it.
    ''' </summary>
    Private Sub LoadSubClassUses()
        Dim oDictionaryList As New WIC.LocalCache.DictionaryListItems
        Try
            oDictionaryList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductSubClassUse, False, False)
            If oDictionaryList.Count > 0 Then
                'sort by description
                oDictionaryList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                ' Giving the combo its own BindingContext keeps its current position separate from
                ' the form's shared context.
                cboSubClassUse.BindingContext = New BindingContext ' Resolves multiple scrollbar issue with combo box
                With cboSubClassUse
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = oDictionaryList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oDictionaryList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the sub-class type combo in the same way as LoadSubClassUses, including the separate
    ''' BindingContext.
    ''' </summary>
    Private Sub LoadSubClassTypes()
        Dim oDictionaryList As New WIC.LocalCache.DictionaryListItems
        Try
            oDictionaryList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProductSubClassType, False, False)
            If oDictionaryList.Count > 0 Then
                'sort by description
                oDictionaryList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                cboSubClassType.BindingContext = New BindingContext ' Resolves multiple scrollbar issue with combo box
                With cboSubClassType
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = oDictionaryList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oDictionaryList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fetches manufacturers from the inventory service as XML, translates them into a
    ''' Manufacturers collection and binds them by ManufacturerId, which btnOK_Click converts to
    ''' Integer. btnManfacturer_Click calls this again after an add, which replaces the list and
    ''' clears the selection until the caller reselects.
    ''' </summary>
    Private Sub LoadManufacturers()
        Dim oManufacturerList As New WIC.Inventory.Manufacturers
        Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            oTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.InventoryServices().GetManufacturers(), oManufacturerList)
            If oManufacturerList.Count > 0 Then
                'sort by name
                oManufacturerList.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboManufacturer
                    .ValueMember = "ManufacturerId"
                    .DisplayMember = "Name"
                    .DataSource = oManufacturerList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oManufacturerList = Nothing
            oTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same service-to-XML-to-combo path for all brands, keyed by ManufacturerBrandId;
    ''' the list is not filtered by the selected manufacturer.
    ''' </summary>
    Private Sub LoadManufacturerBrands()
        Dim oManufacturerBrandList As New WIC.Inventory.ManufacturerBrandListItems
        Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            oTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.InventoryServices().GetBrands(), oManufacturerBrandList)
            If oManufacturerBrandList.Count > 0 Then
                'sort by description
                oManufacturerBrandList.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboBrands
                    .ValueMember = "ManufacturerBrandId"
                    .DisplayMember = "Description"
                    .DataSource = oManufacturerBrandList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oManufacturerBrandList = Nothing
            oTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same path for brand types, which are sorted and displayed by TypeDescription and
    ''' keyed by ManufacturerBrandTypeId.
    ''' </summary>
    Private Sub LoadManufacturerBrandTypes()
        Dim oManufacturerBrandTypeList As New WIC.Inventory.ManufacturerBrandTypeListItems
        Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            oTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.InventoryServices().GetBrandTypes(), oManufacturerBrandTypeList)
            If oManufacturerBrandTypeList.Count > 0 Then
                'sort by description
                oManufacturerBrandTypeList.Sort("TypeDescription", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboBrandTypes
                    .ValueMember = "ManufacturerBrandTypeId"
                    .DisplayMember = "TypeDescription"
                    .DataSource = oManufacturerBrandTypeList
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oManufacturerBrandTypeList = Nothing
            oTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies the loaded mProduct onto the controls in Update mode. Assigning
    ''' cboClass.SelectedValue first raises cboClass_SelectedValueChanged, and the explicit calls
    ''' here repeat that work so the lists are in place before any dependent value is assigned.
    ''' Those assignments must follow EnableDisableControls, because it resets the use, type and WIC
    ''' unit combos to -1. A stored value that is not in a bound list leaves that combo with no
    ''' selection.
    ''' </summary>
    Private Sub SetValues()
        Try
            With mProduct
                cboClass.SelectedValue = .ProductClass 'FD or BF
                Call EnableDisableControls()
                'if BF
                If cboClass.SelectedValue = ProductClassBreastfeeding Then
                    LoadProductSubClasses(cboClass.SelectedValue)
                    ' Assigning the sub-class fires cboSubClass_SelectedIndexChanged, which
                    ' enables use and type only for the breast pump code, so use and type are
                    ' assigned after it.
                    cboSubClass.SelectedValue = .SubClass
                    ' A Nothing code assigns the empty value, which matches no item and leaves the
                    ' combo blank.
                    If Not .SubClassUseCode Is Nothing Then
                        cboSubClassUse.SelectedValue = .SubClassUseCode
                    Else
                        cboSubClassUse.SelectedValue = ""
                    End If
                    If Not .SubClassTypeCode Is Nothing Then
                        cboSubClassType.SelectedValue = .SubClassTypeCode
                    Else
                        cboSubClassType.SelectedValue = ""
                    End If
                ElseIf cboClass.SelectedValue = ProductClassFood Then
                    LoadProductSubClasses(cboClass.SelectedValue)
                    cboSubClass.SelectedValue = .BaseFoodCategoryId
                    cboWicUom.SelectedValue = .WicEquivalentUOM
                    ' ToString uses the current culture, and btnOK_Click parses the text back with
                    ' Convert.ToDecimal under the same culture.
                    txtWicPkgUnits.Text = .WicEquivalentPkgUnits.ToString()
                End If
                ' Manufacturer, brand, brand type and unit apply to both classes and are set last.
                cboManufacturer.SelectedValue = .ManufacturerId
                cboBrands.SelectedValue = .ManufacturerBrandId
                cboBrandTypes.SelectedValue = .ManufacturerBrandTypeId
                cboUnits.SelectedValue = .UnitOfMeasure
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Collects every missing-field failure into one Rules collection instead of stopping at the
    ''' first one. Each failure carries a message with the control's label substituted in, plus the
    ''' control's Tag string. Finally throws FormVerificationException whenever any rule was added,
    ''' so btnOK_Click's Catch receives it and the save never runs. An unexpected exception during
    ''' the checks becomes one more failure rule.
    ''' </summary>
    Private Sub Verify()
        Dim oRules As New DRALENIA.BPDS.Rules
        Dim resourceMgr As New WIC.Common.ResourceManager
        Try
            ClearHalo()
            ' Combos are checked by their displayed Text, so a combo with no item selected counts
            ' as empty.
            If cboClass.Text.Equals(String.Empty) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblClass.Text), "", CType(cboClass.Tag, String))
            End If
            If cboSubClass.Text.Equals(String.Empty) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblSubClass.Text), "", CType(cboSubClass.Tag, String))
            End If
            'bf verify
            If cboClass.SelectedValue = ProductClassBreastfeeding Then
                ' Use and type are required only when the sub-class equals the breast pump code;
                ' for other sub-classes they stay optional and disabled.
                If cboSubClass.SelectedValue = SubClassBreastPump And cboSubClassUse.Text.Equals(String.Empty) Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblSubClassUse.Text), "", CType(cboSubClassUse.Tag, String))
                End If
                If cboSubClass.SelectedValue = SubClassBreastPump And cboSubClassType.Text.Equals(String.Empty) Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblSubClassType.Text), "", CType(cboSubClassType.Tag, String))
                End If
                'food verify
            ElseIf cboClass.SelectedValue = ProductClassFood Then
                ' For food, the base food category, the WIC unit and the package units are
                ' required, and the combos are tested by SelectedIndex -1.
                If cboSubClass.SelectedIndex = -1 Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblSubClass.Text), "", CType(cboSubClass.Tag, String))
                End If
                If cboWicUom.SelectedIndex = -1 Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblWicUom.Text), "", CType(cboWicUom.Tag, String))
                End If
                ' Only emptiness is checked here; whether the text parses as a decimal is left to
                ' btnOK_Click.
                If txtWicPkgUnits.Text.Length = 0 Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10024D).Replace("{Control Label}", lblWicPkgUnits.Text), "", CType(txtWicPkgUnits.Tag, String))
                End If
            End If
            If cboManufacturer.Text.Equals(String.Empty) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblManufacturer.Text), "", CType(cboManufacturer.Tag, String))
            End If
            If cboBrands.Text.Equals(String.Empty) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblBrand.Text), "", CType(cboBrands.Tag, String))
            End If
            If cboBrandTypes.Text.Equals(String.Empty) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblType.Text), "", CType(cboBrandTypes.Tag, String))
            End If
            If cboUnits.Text.Equals(String.Empty) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, resourceMgr.GetString(10122D).Replace("{Control Label}", lblUnitofMeasure.Text), "", CType(cboUnits.Tag, String))
            End If
        Catch ex As Exception
            oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
            ' Because the throw is in Finally, it happens after resourceMgr is released and
            ' whether or not the Try block ended with an exception.
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Sets the help path and icon, fills every lookup combo, then branches on FormMode. Update
    ''' mode loads the product by ProductID and shows it via SetValues. Any other mode preloads the
    ''' breastfeeding sub-class list, so the sub-class combo has items before a class is chosen.
    ''' Errors go to HandleException, and the cursor is restored on every path.
    ''' </summary>
    Private Sub frmProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help path is resolved relative to the application base directory.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WicWin, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
        Dim oXML As String
        Dim oResourceManager As New WIC.Common.ResourceManager()

        Try
            Me.Icon = oResourceManager.GetIcon(4139D)
            Me.Text = Title
            ' The lookups load before SetValues because assigning SelectedValue selects only an
            ' item that is already in a bound list.
            LoadProductClasses()
            LoadSubClassUses()
            LoadSubClassTypes()
            LoadManufacturers()
            LoadManufacturerBrands()
            LoadManufacturerBrandTypes()
            LoadProductUnitofMeasure()
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Update Then
                Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
                mProduct = New WIC.Inventory.Product
                oXML = WIC.ServiceAgents.ServiceInstance.InventoryServices().GetProduct(ProductID)
                oTranslator.fromXML(oXML, mProduct)
                SetValues()
            Else
                LoadProductSubClasses(ProductClassBreastfeeding)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Validates, copies the controls onto mProduct and saves. Verify throws on any missing field,
    ''' which skips everything below and keeps the dialog open with the errors shown by
    ''' HandleException. In Add mode a new Product is created with status A; in Update mode the
    ''' loaded instance is changed in place. Only the fields of the chosen class are written, so
    ''' fields of the other class keep the values the object already had.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim oXML As String
            Verify()
            'if NOT update
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                mProduct = New WIC.Inventory.Product
                mProduct.Status = ProductStatusCode
            End If
            'add/update -- set values
            With mProduct
                .ProductClass = CType(cboClass.SelectedValue, String)
                .ManufacturerId = CType(cboManufacturer.SelectedValue, Integer)
                .ManufacturerBrandId = CType(cboBrands.SelectedValue, Integer)
                .ManufacturerBrandTypeId = CType(cboBrandTypes.SelectedValue, Integer)
                .UnitOfMeasure = CType(cboUnits.SelectedValue, String)
                'Breast Feeding
                If cboClass.SelectedValue = ProductClassBreastfeeding Then
                    .SubClass = CType(cboSubClass.SelectedValue, String)
                    .SubClassUseCode = CType(cboSubClassUse.SelectedValue, String)
                    .SubClassTypeCode = CType(cboSubClassType.SelectedValue, String)
                ElseIf (cboClass.SelectedValue = ProductClassFood) Then
                    .BaseFoodCategoryId = CType(cboSubClass.SelectedValue, String)
                    .WicEquivalentUOM = CType(cboWicUom.SelectedValue, String)
                    ' Text that the key filter accepts but that is not a number, such as "1.2.3"
                    ' or ".", makes Convert.ToDecimal throw here. The exception lands in the
                    ' Catch, so the dialog stays open.
                    .WicEquivalentPkgUnits = Convert.ToDecimal(txtWicPkgUnits.Text)
                End If
            End With
            'save
            If mProduct.IsNew Or mProduct.PropertyValuesHaveChanged Then
                oXML = String.Empty
                oTranslator.toXML(mProduct, oXML)
                oXML = WIC.ServiceAgents.ServiceInstance.InventoryServices().SaveProduct(oXML)
                ' The saved XML is translated back into mProduct, so the caller reads the
                ' service's copy through the Product property.
                oTranslator.fromXML(oXML, mProduct)
            End If
            ' Setting DialogResult closes the modal dialog and returns OK from ShowDialog; any
            ' exception above skips this line.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Disposing the form ends it without calling Verify or the service.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the add-manufacturer dialog only for staff with update access to the BrMaint feature;
    ''' otherwise it shows the permission message built from a resource string with #MSG# replaced.
    ''' On OK the manufacturer list is reloaded so the new row appears, and that manufacturer is
    ''' selected by its ID. Finally disposes the child form on every path.
    ''' </summary>
    Private Sub btnManfacturer_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnManfacturer.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oAddManufacturerForm As New frmAddManufacturer()
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.BrMaint) Then    '15CMGF-315
                With oAddManufacturerForm
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                    If .ShowDialog() = DialogResult.OK Then
                        LoadManufacturers()
                        cboManufacturer.SelectedValue = .Manufacturer.ManufacturerId
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "add a Manufacturer."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                oAddManufacturerForm.Dispose()
                Exit Sub
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            oAddManufacturerForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Requires create access to the ProductMenu feature. With no manufacturer selected, the brand
    ''' dialog opens in Add mode. Otherwise it opens in Update mode with a list item that carries
    ''' only the selected ManufacturerId. After OK the brand list is reloaded and the brand returned
    ''' by the dialog is selected.
    ''' </summary>
    Private Sub btnBrand_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnBrand.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oFActTypes As New frmManufactureBrand()
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.ProductMenu) Then   '15CMGF-316
                With oFActTypes
                    If cboManufacturer.SelectedIndex = -1 Then
                        .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                    Else
                        .FormMode = WIC.Windows.Common.FormModeTypeEnum.Update
                        Dim manufacturerBrandListItem As New WIC.Inventory.ManufacturerBrandListItem
                        With manufacturerBrandListItem
                            .ManufacturerId = CType(cboManufacturer.SelectedValue, Integer)
                        End With
                        .ManufacturerBrandListItem = manufacturerBrandListItem
                    End If
                    If .ShowDialog() = DialogResult.OK Then
                        LoadManufacturerBrands()
                        cboBrands.SelectedValue = .ManufacturerBrandListItem.ManufacturerBrandId
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "add/edit a Manufacturer Brand."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                oFActTypes.Dispose()
                Exit Sub
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            oFActTypes.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Requires create access to BrandTypeMaint. The brand type dialog always opens in Add mode,
    ''' and on OK the brand-type list is reloaded and the returned type is selected.
    ''' </summary>
    Private Sub btnBrandType_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnBrandType.Click
        Me.Cursor = Cursors.WaitCursor

        Dim oFactType As New frmManufactureBrandType()
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.BrandTypeMaint) Then '15CMGF-317
                With oFactType
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                    If .ShowDialog() = DialogResult.OK Then
                        LoadManufacturerBrandTypes()
                        cboBrandTypes.SelectedValue = .ManufacturerBrandTypeListItem.ManufacturerBrandTypeId
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "add/edit a Manufacturer Brand Type."), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                oFactType.Dispose()
                Exit Sub
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            oFactType.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Enables the use and type combos only when the sub-class is the breast pump code. Any other
    ''' value, including a food category ID or no selection, disables and clears both. Stepping
    ''' through index 0 needs each list to hold at least one item, since SelectedIndex 0 on an empty
    ''' combo throws ArgumentOutOfRangeException. LoadProductSubClasses detaches this handler while
    ''' it rebinds.
    ''' </summary>
    Private Sub cboSubClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubClass.SelectedIndexChanged
        If cboSubClass.SelectedValue <> SubClassBreastPump Then
            cboSubClassUse.Enabled = False
            cboSubClassUse.SelectedIndex = 0 'force index to a valid value
            cboSubClassUse.SelectedIndex = -1
            cboSubClassType.Enabled = False
            cboSubClassType.SelectedIndex = 0 'force index to a valid value
            cboSubClassType.SelectedIndex = -1
        Else
            cboSubClassType.Enabled = True
            cboSubClassUse.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches the form between the breastfeeding and food layouts based on
    ''' cboClass.SelectedValue. Breastfeeding enables use and type, then disables and clears the WIC
    ''' fields. Food relabels the sub-class, disables and clears use and type, enables the WIC
    ''' fields and reloads the WIC unit list. Any stored values must be assigned afterwards. With no
    ''' class selected, neither branch runs and the controls keep their state.
    ''' </summary>
    Private Sub EnableDisableControls()
        'Enable or disable the combo/labels
        If cboClass.SelectedValue = ProductClassBreastfeeding Then
            lblSubClass.Text = "Sub-class"
            lblSubClassType.Enabled = True
            cboSubClassType.Enabled = True
            cboSubClassType.SelectedIndex = -1
            lblSubClassUse.Enabled = True
            cboSubClassUse.Enabled = True
            cboSubClassUse.SelectedIndex = -1
            'enable or disable WicUom & WicPkgUnit
            lblWicUom.Enabled = False
            cboWicUom.Enabled = False
            cboWicUom.SelectedIndex = -1
            lblWicPkgUnits.Enabled = False
            txtWicPkgUnits.Enabled = False
            txtWicPkgUnits.Text = ""
        ElseIf cboClass.SelectedValue = ProductClassFood Then
            lblSubClass.Text = "Base Food Category"
            lblSubClassType.Enabled = False
            cboSubClassType.Enabled = False
            cboSubClassType.SelectedIndex = -1
            lblSubClassUse.Enabled = False
            cboSubClassUse.Enabled = False
            cboSubClassUse.SelectedIndex = -1
            'enable or disable WicUom & WicPkgUnit
            lblWicUom.Enabled = True
            cboWicUom.Enabled = True
            lblWicPkgUnits.Enabled = True
            txtWicPkgUnits.Enabled = True
            'load WicUoms
            Call LoadWicUomList()
        End If
    End Sub

    ''' <summary>
    ''' Fires whenever the class changes, including when LoadProductClasses binds the list and when
    ''' SetValues assigns the stored class. It reloads the sub-class list before switching the
    ''' layout so that the two stay matched.
    ''' </summary>
    Private Sub cboClass_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClass.SelectedValueChanged
        LoadProductSubClasses(cboClass.SelectedValue)
        Call EnableDisableControls()
    End Sub

    ''' <summary>
    ''' Only typed digits, '.' and Backspace are accepted, and the number of '.' characters is not limited.
    ''' MaxLength 6 caps the text, e.g. "9999.9".
    ''' </summary>
    Private Sub txtWicPkgUnits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWicPkgUnits.KeyPress
        ' Setting Handled to True discards the character, so it never reaches the text box; the
        ' value is parsed only when OK is pressed.
        If Not (Char.IsDigit(e.KeyChar)) And Not (e.KeyChar = ".") And Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = True
        End If
    End Sub

#End Region

End Class
End Namespace
