' Dialog for adding one UPC record, editing one, or applying shared changes to several at once,
' with an extra panel of EBT fields used only when AnyEbtClinics is true. The caller sets
' AddEditMode, AnyEbtClinics and, for edits, UPCs before the form loads. Load runs Initialize,
' which lays out the window, fills the lookup lists from the service agents and, for a single
' edit, copies the first UPC into the controls. Save validates the input (Verify, or only the date
' order in multi-edit), then GetInfo writes the control values back into every UPC in the
' collection and the dialog closes with OK. The category, subcategory and product-status handlers
' keep the dependent lists, the dates and the MAR calculation method in step.
Option Strict Off
Option Explicit On

Imports DRALENIA.BPDS
Imports WIC.LocalCache
Imports System.IO
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Common.Utilities

Imports WIC.LocalCache.Dictionary
Imports WIC.LocalCache.Dictionary.DictionaryCategoryEnum

Partial Public Class frmUPC
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    ''' <summary>
    ''' Display/value pair used as a bound combo item, with DisplayMember "Display" and ValueMember
    ''' "Value"; the subcategory and unit-of-measure lists are built from it in
    ''' cboCategory_SelectedIndexChanged.
    ''' </summary>
    Public Class AddValue
        Private mDisplay As String
        Private mValue As String

        Public Sub New(ByVal Display As String, ByVal Value As String)
            mDisplay = Display
            mValue = Value
        End Sub

        Public ReadOnly Property Display() As String
            Get
                Return mDisplay
            End Get
        End Property

        Public ReadOnly Property Value() As String
            Get
                Return mValue
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Selects the form's behaviour everywhere: Add enables the UPC field and the calculation
    ''' method, EditSingle loads and saves one record, and EditMultiple swaps the checkboxes for
    ''' "leave unchanged / yes / no" combos and writes to every UPC.
    ''' </summary>
    Public Enum AddEditEnum
        Add
        EditSingle
        EditMultiple
    End Enum
#Region "Property Declarations"
    ''' <summary>
    ''' Records being edited; only item 0 is shown in EditSingle, all items are written in
    ''' EditMultiple, and GetInfo creates a one-item collection when this is Nothing (the Add case).
    ''' </summary>
    Private mUPCs As UPCs

    ''' <summary>
    ''' Must be set before Load for EditSingle, because LoadDropDownControls and Initialize read
    ''' Item(0); after an OK close the caller reads the updated records back from here.
    ''' </summary>
    Public Property UPCs() As UPCs
        Get
            Return mUPCs
        End Get
        Set(ByVal Value As UPCs)
            mUPCs = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before Load; AdjustWindowForEbtClinics, LoadDropDownControls and Initialize all
    ''' branch on it.
    ''' </summary>
    Private mAddEditMode As AddEditEnum

    Public Property AddEditMode() As AddEditEnum
        Get
            Return mAddEditMode
        End Get
        Set(ByVal Value As AddEditEnum)
            mAddEditMode = Value
        End Set
    End Property

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "  Declarations  "
    ''' <summary>
    ''' Validation results collected by Verify and thrown inside a FormVerificationException;
    ''' cleared at the start of each check so an earlier Save attempt leaves nothing behind.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Active distribution items, with a blank item inserted at index 0 as the "none" choice for
    ''' cboDistributionItem.
    ''' </summary>
    Private mFoodDistributionItems As New FooddistributionItems
    Private mAnyEbtClinics As Boolean
    ''' <summary>
    ''' Dataset of most-common MAR calculation methods per category/subcategory, loaded only in Add
    ''' mode and read by cboSubcategory_SelectionChangeCommitted.
    ''' </summary>
    Private mMostCommonCalcMethod As dsEBTMARCalculationMethod
    ''' <summary>
    ''' Category/subcategory rows; its DataSet table "EbtCatSubcats" is filtered by category to
    ''' build the subcategory and unit-of-measure lists.
    ''' </summary>
    Private mCats As EbtCategories
    Private mAvailSubCats As EbtSubCategories
    ''' <summary>
    ''' True until Load has finished Initialize; while true, product-status changes neither run
    ''' SetScreenBasedOnProductStatus from the event nor overwrite the stored dates.
    ''' </summary>
    Private mInitialLoad As Boolean = True
    ''' <summary>
    ''' Set once the user picks a calculation method themselves, so later subcategory choices no
    ''' longer replace it with the most common method.
    ''' </summary>
    Private mUserChangedCalcMethod As Boolean = False

#End Region

#Region "  Properties  "
    Public Property AnyEbtClinics() As Boolean
        Get
            Return mAnyEbtClinics
        End Get
        Set(ByVal Value As Boolean)
            mAnyEbtClinics = Value
        End Set
    End Property
    Private mInitialMarValue As Double
    ''' <summary>
    ''' Holds the MAR value entered in Add mode; GetInfo copies it from the text box so the caller
    ''' can read it after the dialog closes.
    ''' </summary>
    Public Property InitialMarValue() As Double
        Get
            Return mInitialMarValue
        End Get
        Set(ByVal value As Double)
            mInitialMarValue = value
        End Set
    End Property
#End Region

#Region "  Methods  "
    ''' <summary>
    ''' Order matters: the layout is adjusted and the lists are bound before values are assigned,
    ''' because SelectedValue assignments below only find entries that are already in the bound
    ''' lists.
    ''' </summary>
    Private Sub Initialize()

        AdjustWindowForEbtClinics()
        LoadDropDownControls()

        ' The calculation method can only be chosen when adding; GetInfo also checks this
        ' visibility before reading it.
        lblCalcMethod.Visible = (mAddEditMode = AddEditEnum.Add)
        cboCalcMethod.Visible = lblCalcMethod.Visible

        If mAddEditMode = AddEditEnum.Add Then
            'set fields for add
            umeUPC.Enabled = True

            chkAllowableInWIC.Checked = True

            If AnyEbtClinics = True Then
                cboCategory.SelectedIndex = -1
                cboSubcategory.SelectedIndex = -1
                cboUnitOfMeasure.SelectedIndex = -1
                lbAplType.SelectedValue = "1"
            End If

            ' Builds the calculation-method combo from the dictionary, mapping each description to
            ' its ExternalID; Dictionary.Add throws on a repeated description, so descriptions in
            ' this category must be unique.
            Dim availableCalcMethods As DictionaryListItems = GetList(DictionaryCategoryEnum.EBTMARCalculationMethod, False, False)
            ' MAR Calculation Method for EBT
            Dim ItemsList As New Dictionary(Of String, String)()
            For Each availableCalcMethod As DictionaryListItem In availableCalcMethods
                ItemsList.Add(availableCalcMethod.Description, availableCalcMethod.ExternalID)
            Next

            cboCalcMethod.DataSource = New BindingSource(ItemsList, Nothing)
            cboCalcMethod.DisplayMember = "Key"
            cboCalcMethod.ValueMember = "Value"
            cboCalcMethod.SelectedIndex = -1

            ' The service returns XML text; CheckForException examines it before it is parsed into
            ' the typed dataset used for automatic method selection.
            Dim value As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().GetMARCalculationMethods(False)
            Dim translator As New DataSetTranslator()
            translator.CheckForException(value)
            ' Convert text to stream
            Dim reader As New StringReader(value)
            mMostCommonCalcMethod = New dsEBTMARCalculationMethod()
            mMostCommonCalcMethod.ReadXml(reader)

        Else
            If mAddEditMode = AddEditEnum.EditMultiple Then
                If AnyEbtClinics = True Then
                    ' Joins the codes for display only, e.g. codes 123 and 456 become "123, 456";
                    ' this read-only list stands in for the hidden single UPC box.
                    Dim assignedString As String = ""
                    For Each UPC As UPC In mUPCs
                        If assignedString = "" Then
                            assignedString = UPC.UpcCd
                        Else
                            assignedString = assignedString & ", " & UPC.UpcCd
                        End If
                    Next
                    txtUpcNumbers.Text = assignedString

                    ' Index 0 of each multi-edit combo means "do not update", so by default a
                    ' multi-edit changes none of these flags.
                    cboCategory.SelectedIndex = -1
                    cboSubcategory.SelectedIndex = -1
                    cboUnitOfMeasure.SelectedIndex = -1
                    cboMultiEditApplyToBroadband.SelectedIndex = 0
                    cboMultiEditPrescriptionRequired.SelectedIndex = 0
                    cboMultiEditRebateItem.SelectedIndex = 0
                    cboMultiEditAllowManualAuthorization.SelectedIndex = 0
                    cboMultiEditAllowableInWic.SelectedIndex = 0
                    cboMultiEditIsPlu.SelectedIndex = 0

                    ' The per-record checkboxes are disabled because their values are carried by
                    ' the multi-edit combos instead.
                    chkApplyToBroadband.Enabled = False
                    chkPrescriptionRequired.Enabled = False
                    chkManuallyAuthorized.Enabled = False
                    chkRebateItem.Enabled = False

                    umeInitialMarValue.Visible = False
                    lblInitialMarValue.Visible = False
                    lbAplType.SelectedIndex = 0

                End If
            Else
                'set fields for edit
                umeUPC.Enabled = False

                ' Single edit: only the first record is loaded into the controls.
                If Not mUPCs Is Nothing Then
                    With mUPCs.Item(0)

                        umeUPC.Text = .UpcCd
                        txtDescription.Text = .UpcDescription
                        umePackageSize.Text = .UpcPackageSizeUnits
                        umeQuantity.Text = .Quantity
                        chkIsPlu.Checked = .IsPLU
                        chkAllowableInWIC.Checked = .IsAllowable

                        ' Comparing to Nothing checks for the default value, so an unset date or a
                        ' zero distribution item leaves the control at its current value.
                        If .StartDate <> Nothing Then uccStartDate.Value = .StartDate
                        If .EndDate <> Nothing Then uccEndDate.Value = .EndDate
                        If .DistributionItemID <> Nothing Then cboDistributionItem.SelectedValue = .DistributionItemID

                        If AnyEbtClinics = True Then
                            'Ebt fields
                            cboCategory.SelectedValue = .FoodCategory
                            cboSubcategory.SelectedValue = .FoodSubcategory
                            cboBenefitUnit.SelectedValue = .BenefitUnit
                            txtUpcLength.Text = .UpcLength
                            cboPriceType.SelectedValue = .PriceType
                            umeItemPrice.Text = .ItemPrice
                            txtShortDescription.Text = .ShortDescription
                            cboProductStatus.SelectedValue = .ProductStatus
                            ' A record without APL types defaults to type "1"; otherwise each
                            ' comma-separated code is assigned to the list box in turn.
                            If String.IsNullOrEmpty(.APLTypes) Then
                                lbAplType.SelectedValue = "1"
                            Else
                                For Each APLType As String In .APLTypes.Split(",")
                                    lbAplType.SelectedValue = APLType
                                Next
                            End If

                            ' The rebate flag is stored as the string "1" or "0", not as a
                            ' Boolean.
                            If .IsRebateItem = "1" Then
                                chkRebateItem.Checked = True
                            Else
                                chkRebateItem.Checked = False
                            End If
                            chkPrescriptionRequired.Checked = .IsPrescriptionRequired
                            chkApplyToBroadband.Checked = .PurchaseIndicator
                            chkManuallyAuthorized.Checked = .IsManuallyAuthorized
                            cboUnitOfMeasure.SelectedValue = .UnitOfMeasureCd

                            umeInitialMarValue.Visible = False
                            lblInitialMarValue.Visible = False

                            ' Called while mInitialLoad is still true, so it only enables or
                            ' disables the date controls and leaves the loaded dates alone.
                            SetScreenBasedOnProductStatus()
                        Else
                            ' WIC only field
                            txtUofM.Text = .UnitOfMeasureCd
                        End If

                    End With
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Binds every lookup list; each list gets a blank first entry so that no selection or an empty
    ''' choice is possible, and each combo gets its own BindingContext so its current position is
    ''' not shared with other controls.
    ''' </summary>
    Private Sub LoadDropDownControls()

        Dim loader As DRALENIA.BPDS.DataAccess.Translator
        Dim filters As DRALENIA.BPDS.DataAccess.Filters

        Dim results As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().GetFoodDistributionItems()
        loader = New DRALENIA.BPDS.DataAccess.Translator
        ' Fills mFoodDistributionItems from the service's XML, then sorts by description and
        ' applies an IsActive = True filter before binding.
        loader.fromXML(results, CType(mFoodDistributionItems, DRALENIA.BPDS.BusinessObjectCollection))

        filters = New DRALENIA.BPDS.DataAccess.Filters
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive", DRALENIA.BPDS.DataAccess.OperatorType.Equals, True), DRALENIA.BPDS.DataAccess.ComparerType.And)
        mFoodDistributionItems.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        mFoodDistributionItems.Search(filters)

        Dim newItem As New WIC.FoodInstruments.FoodDistributionItem
        mFoodDistributionItems.Insert(0, newItem)
        With cboDistributionItem
            .BindingContext = New BindingContext
            .DataSource = mFoodDistributionItems
            .DisplayMember = "Description"
            .ValueMember = "DistributionItemId"
            .SelectedIndex = -1
        End With

        If AnyEbtClinics = True Then
            'load ref code drop downs
            Dim availableCategories As dsFoodInstruments = Instance.FoodInstrumentServiceAgent().GetEbtCatSubcatDataset(False)

            Dim newCatRow As dsFoodInstruments.EbtCatSubcatsRow

            ' A placeholder row with category "00", subcategory "000" and blank text fields is
            ' inserted at row 0 before the combo is filled, giving a blank first choice.
            mCats = New EbtCategories(availableCategories)
            newCatRow = CType(availableCategories.EbtCatSubcats.NewRow(), dsFoodInstruments.EbtCatSubcatsRow)
            newCatRow.Cat = "00"
            newCatRow.Subcat = "000"
            newCatRow.CatDescription = ""
            newCatRow.SubcatDescription = ""
            newCatRow.CatDisplay = ""
            newCatRow.SubcatDisplay = ""
            newCatRow.Display = ""
            newCatRow.UoM = ""
            newCatRow.Active = ""
            newCatRow.Mapped = ""
            newCatRow.Flag = ""
            newCatRow.ShortDesc = ""
            newCatRow.IssuedTo = ""
            mCats.DataSet.Tables("EbtCatSubcats").Rows.InsertAt(newCatRow, 0)
            mCats.Fill(cboCategory)
            cboCategory.SelectedIndex = -1

            Dim availableBenefitUnits As New DictionaryListItems
            availableBenefitUnits = GetList(DictionaryCategoryEnum.EBTBenefitUnit, False, False)
            ' This one empty item becomes the blank first entry of the benefit-unit, price-type
            ' and product-status lists; the same object is inserted into all three.
            Dim dictBenefitUnit As New DictionaryListItem
            If availableBenefitUnits.Count > 0 Then availableBenefitUnits.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            availableBenefitUnits.Insert(0, dictBenefitUnit)
            With cboBenefitUnit
                .BindingContext = New BindingContext
                .DataSource = availableBenefitUnits
                .DisplayMember = "Description"
                .ValueMember = "ExternalID"
                .SelectedIndex = -1
            End With


            Dim availablePriceTypes As New DictionaryListItems
            availablePriceTypes = GetList(DictionaryCategoryEnum.EBTPriceType, False, False)
            If availablePriceTypes.Count > 0 Then availablePriceTypes.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            availablePriceTypes.Insert(0, dictBenefitUnit)
            With cboPriceType
                .BindingContext = New BindingContext
                .DataSource = availablePriceTypes
                .DisplayMember = "Description"
                .ValueMember = "ExternalID"
                .SelectedIndex = -1
            End With

            Dim availableProductStatus As New DictionaryListItems
            availableProductStatus = GetList(DictionaryCategoryEnum.EBTProductStatus, False, False)
            'remove items that aren't accessible based on mAddEditMode
            If mAddEditMode = AddEditEnum.EditSingle Then
                ' Walks backwards so RemoveAt does not shift entries that have not been checked
                ' yet.
                For i As Integer = availableProductStatus.Count - 1 To 0 Step -1
                    If mUPCs.Item(0).ProductStatus = "A" Then
                        If availableProductStatus.Item(i).ExternalID = "R" Or availableProductStatus.Item(i).ExternalID = "P" Then
                            availableProductStatus.RemoveAt(i)
                        End If
                    ElseIf mUPCs.Item(0).ProductStatus = "P" Then
                        ' Status = Pending
                        If availableProductStatus.Item(i).ExternalID = "D" Then
                            availableProductStatus.RemoveAt(i)
                        End If
                    End If
                Next
            End If
            If availableProductStatus.Count > 0 Then availableProductStatus.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            availableProductStatus.Insert(0, dictBenefitUnit)
            With cboProductStatus
                .BindingContext = New BindingContext
                .DataSource = availableProductStatus
                .DisplayMember = "Description"
                .ValueMember = "ExternalID"
                .SelectedIndex = -1
            End With


            Dim availableAplTypes As New DictionaryListItems
            availableAplTypes = GetList(DictionaryCategoryEnum.APLType, False, False)
            ' The APL list has no blank entry; its multi-select mode lets a record carry several
            ' types, which GetInfo joins with commas.
            availableAplTypes.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With lbAplType
                .BindingContext = New BindingContext
                .DataSource = availableAplTypes
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
                .SelectionMode = SelectionMode.MultiSimple
            End With

        End If


    End Sub

    ''' <summary>
    ''' With EBT clinics the EBT panel is shown and the shared controls are moved into a tighter
    ''' column beside it; without them the panel is hidden, the buttons move up and the form shrinks
    ''' to 370 pixels high.
    ''' </summary>
    Private Sub AdjustWindowForEbtClinics()
        If mAnyEbtClinics = True Then
            'bring ebt panel to front
            pnlEBT.Visible = True
            pnlEBT.BringToFront()
            lblUoM.Visible = False
            txtUofM.Visible = False

            'adjust the Y location for controls from the first panel
            lblPackageSize.Top = 69
            umePackageSize.Top = 70

            lblQuantity.Top = 96
            umeQuantity.Top = 97

            chkIsPlu.Top = 124
            chkAllowableInWIC.Top = 151

            lblEffectiveDate.Top = 177
            uccStartDate.Top = 178

            lblExpirationDate.Top = 204
            uccEndDate.Top = 205

            lblFoodDistItem.Top = 232
            cboDistributionItem.Top = 233

            ' Multi-edit replaces the single UPC and description inputs with the UPC list, and
            ' puts the multi-edit combos at the same heights (124 and 151) as the PLU and
            ' allowable checkboxes they replace.
            If AddEditMode = AddEditEnum.EditMultiple Then
                umeUPC.Visible = False
                txtDescription.Visible = False
                txtUpcNumbers.Visible = True
                lblUpcCode.Text = "UPCs"
                lblDescription.Visible = False
                panelEditMultiple.Visible = True
                panelEditMultiple.BringToFront()
                panelEditMultiple.Top = 460
                chkAllowableInWIC.Visible = False
                chkIsPlu.Visible = False
                lblMultiEditIsAllowable.Visible = True
                lblMultiEditIsPlu.Visible = True
                cboMultiEditAllowableInWic.Visible = True
                cboMultiEditIsPlu.Visible = True
                lblMultiEditIsPlu.Top = 124
                cboMultiEditIsPlu.Top = 124
                lblMultiEditIsAllowable.Top = 151
                cboMultiEditAllowableInWic.Top = 151

                'disable several controls
                txtUpcLength.Enabled = False
                txtShortDescription.Enabled = False
                umePackageSize.Enabled = False
                umeQuantity.Enabled = False
                umeItemPrice.Enabled = False

            End If
        Else
            pnlEBT.Visible = False
            btnSave.Top = 300
            btnCancel.Top = 300
            Me.Height = 370
        End If
    End Sub

    ''' <summary>
    ''' Collects every broken rule before reporting, so the user sees all problems in one exception;
    ''' only when the list is empty does it call GetInfo to copy the values into the records.
    ''' </summary>
    Private Sub Verify()
            ClearHalo()
            mBrokenRules.Clear()
            'Text fields
            If txtDescription.Text.Trim.Length = 0 Then
                ' Resource string 10032 holds a "{Control Label}" placeholder that is replaced
                ' with the field's label text; the control's Tag is passed along with the rule.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblDescription.Text), "", CStr(txtDescription.Tag))
            End If
            'Numberic fields
            If umeQuantity.Text.Replace(".", "").Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblQuantity.Text), "", CStr(umeQuantity.Tag))
            ElseIf Convert.ToDouble(umeQuantity.Text) = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "Quantity must be greater than 0.", "", CStr(umeQuantity.Tag))
            End If
            If umePackageSize.Text.Replace(".", "").Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblPackageSize.Text), "", CStr(umePackageSize.Tag))
            ElseIf Convert.ToDouble(umePackageSize.Text) = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "Package Size must be greater than 0.", "", CStr(umePackageSize.Tag))
            End If
            'Date fields
            If (Not uccEndDate.Value Is DBNull.Value And Not uccStartDate.Value Is DBNull.Value) Then
                If uccEndDate.Value < uccStartDate.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "Start Date must be less than or equal to the End Date.", "", CStr(uccStartDate.Tag))
                End If
            End If

            If uccEndDate.Value Is DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblExpirationDate.Text), "", CStr(uccEndDate.Tag))
            End If
            If uccStartDate.Value Is DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblEffectiveDate.Text), "", CStr(uccStartDate.Tag))
            End If

            ' PBI 13085, restrict the UPC to be numeric
            If Not IsNumeric(umeUPC.Text) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "UPC must be numeric.", "", CStr(umeUPC.Tag))
            ElseIf umeUPC.Text.Contains(".") Or umeUPC.Text.Contains(",") Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "UPC code cannot contain decimals or commas.", "", CStr(umeUPC.Tag))
            End If

            ' EBT mode requires every EBT field, including at least one APL type; WIC-only mode
            ' requires just the free-text unit of measure.
            If AnyEbtClinics Then
                'ComboBox fields
                If cboCategory.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblCategory.Text), "", CStr(cboCategory.Tag))
                End If
                If cboSubcategory.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblSubcategory.Text), "", CStr(cboSubcategory.Tag))
                End If
                If cboBenefitUnit.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblBenefitUnit.Text), "", CStr(cboBenefitUnit.Tag))
                End If
                'TextBox fields
                If txtUpcLength.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblUpcLength.Text), "", CStr(txtUpcLength.Tag))
                ElseIf Not IsNumeric(txtUpcLength.Text) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "UPC Length must be numeric.", "", CStr(txtUpcLength.Tag))
                End If
                'Combobox fields
                If cboPriceType.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblPriceType.Text), "", CStr(cboPriceType.Tag))
                End If
                'UltraMaskEdit field
                If umeItemPrice.Text.Replace(".", "").Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblItemPrice.Text), "", CStr(umeItemPrice.Tag))
                End If
                'TextBox fields
                If txtShortDescription.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblShortDescription.Text), "", CStr(txtShortDescription.Tag))
                End If
                'ComboBox fields
                If cboProductStatus.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblProductStatus.Text), "", CStr(cboProductStatus.Tag))
                End If
                'UOM field
                If cboUnitOfMeasure.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblUoM.Text), "", CStr(cboUnitOfMeasure.Tag))
                End If

                ' initial mar value field required and greater than 0 if user is adding... Work Item 10675
                If AddEditMode = AddEditEnum.Add Then
                    If umeInitialMarValue.Text.Replace(".", "").Trim.Length = 0 Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblInitialMarValue.Text), "", CStr(umeInitialMarValue.Tag))
                    Else
                        If Convert.ToDouble(umeInitialMarValue.Text) = 0 Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "Initial MAR Value must be greater than 0.", "", CStr(umeInitialMarValue.Tag))
                        End If
                    End If
                End If


                If lbAplType.SelectedItems.Count = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAplType.Text), "", CStr(lbAplType.Tag))
                End If
            Else
                ' WIC only field
                If txtUofM.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, mResourceManager.GetString(10032D).Replace("{Control Label}", lblUoM.Text), "", CStr(txtUofM.Tag))
                End If
            End If

            ' The check-digit step runs only when the UPC is at least 4 characters and no other
            ' rule has failed, because for a PLU it rewrites the UPC text itself.
            If (mAddEditMode = AddEditEnum.Add) Then
                ' Validate the UPC - check minimum length, then the check digit (but only if the code meets the length check)
                If umeUPC.Text.Trim().Length < 4 Then ' WI 15298
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "UPC code must be 4 digits or more.", "", CStr(umeUPC.Tag))
                ElseIf mBrokenRules.Count = 0 Then

                    ' for PLUs, add the check digit
                    ' TFS 21806 - otherwise validate the check digit
                    If chkIsPlu.Checked Then
                        ' For a PLU the check digit is appended, then the code is left-padded with
                        ' zeros to 16 characters and prefixed with "1", giving a 17-character code
                        ' that GetInfo stores as UpcCd.
                        umeUPC.Text = WIC.Common.Utilities.AddCheckDigit(umeUPC.Text)
                        ' 21806 - pad with 0 to 16 characters and prepend a "1"
                        umeUPC.Text = "1" & umeUPC.Text.PadLeft(16, "0")
                    Else
                        ' For a non-PLU, any non-empty string returned by GetCheckDigit is treated
                        ' as a failed check.
                        Dim sCheckDigit As String = WIC.Common.Utilities.GetCheckDigit(umeUPC.Text)
                        If sCheckDigit.Length > 0 Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "Invalid UPC check digit.", "", CStr(umeUPC.Tag))
                        End If
                    End If

                End If
            End If

            ' Throwing skips the rest of btnSave_Click, so the dialog stays open with the rules
            ' reported through HandleException.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            Else
                GetInfo()
            End If
    End Sub

    ''' <summary>
    ''' Copies control values into every UPC in mUPCs. In Add and single-edit modes the UPC code,
    ''' size and quantity are taken from the form; in multi-edit each flag is written only when its
    ''' combo is not at index 0, and the Update* flag records whether it should be applied.
    ''' </summary>
    Private Sub GetInfo()

        ' Add mode arrives with no collection, so a single new record is created to receive the
        ' values.
        If mUPCs Is Nothing Then
            mUPCs = New UPCs
            Dim Item As New UPC
            mUPCs.Add(Item)
        End If
        For Each UPC As UPC In mUPCs
            With UPC
                If AddEditMode <> AddEditEnum.EditMultiple Then
                    .UpcCd = umeUPC.Text
                    If AddEditMode = AddEditEnum.Add AndAlso cboCalcMethod.Visible Then .EbtMarCalculationMethod = cboCalcMethod.SelectedValue.ToString()
                    .UpcPackageSizeUnits = umePackageSize.Text
                    .Quantity = umeQuantity.Text
                End If

                .UpcDescription = txtDescription.Text

                ' Multi-edit zeroes size, quantity and price on every record; index 1 of each
                ' tri-state combo means yes and any later index means no.
                If AddEditMode = AddEditEnum.EditMultiple Then
                    'clear numeric values
                    .UpcPackageSizeUnits = 0
                    .Quantity = 0
                    .ItemPrice = 0

                    If cboMultiEditAllowableInWic.SelectedIndex = 0 Then
                        'do not update
                        .UpdateAllowable = False
                    Else
                        .UpdateAllowable = True
                        If cboMultiEditAllowableInWic.SelectedIndex = 1 Then
                            .IsAllowable = True
                        Else
                            .IsAllowable = False
                        End If
                    End If

                    If cboMultiEditIsPlu.SelectedIndex = 0 Then
                        'do not update
                        .UpdatePLU = False
                    Else
                        .UpdatePLU = True
                        If cboMultiEditIsPlu.SelectedIndex = 1 Then
                            .IsPLU = True
                        Else
                            .IsPLU = False
                        End If
                    End If
                Else
                    .IsPLU = chkIsPlu.Checked
                    .IsAllowable = chkAllowableInWIC.Checked

                End If

                If Not (uccStartDate.Value Is DBNull.Value) Then
                    .StartDate = CDate(uccStartDate.Value)
                Else
                    .StartDate = Nothing
                End If
                If Not (uccEndDate.Value Is DBNull.Value) Then
                    .EndDate = CDate(uccEndDate.Value)
                Else
                    .EndDate = Nothing
                End If

                ' With no distribution item selected the ID is stored as 0, the same value
                ' Initialize treats as unset.
                If cboDistributionItem.SelectedIndex <> -1 Then
                    .DistributionItemID = cboDistributionItem.SelectedValue
                Else
                    .DistributionItemID = 0
                End If

                If AnyEbtClinics Then
                    'Ebt fields
                    .FoodCategory = cboCategory.SelectedValue
                    .FoodSubcategory = cboSubcategory.SelectedValue
                    .BenefitUnit = cboBenefitUnit.SelectedValue
                    .PriceType = cboPriceType.SelectedValue
                    .ShortDescription = txtShortDescription.Text
                    .ProductStatus = cboProductStatus.SelectedValue
                    .UnitOfMeasureCd = cboUnitOfMeasure.SelectedValue
                    ' The selected APL codes are joined with commas and the trailing comma
                    ' trimmed, e.g. codes 1 and 3 become "1,3"; with none selected the value stays
                    ' empty.
                    .APLTypes = String.Empty
                    If lbAplType.SelectedItems.Count <> 0 Then
                        For Each APLType As WIC.LocalCache.DictionaryListItem In lbAplType.SelectedItems
                            .APLTypes = .APLTypes & APLType.ExternalID & ","
                        Next
                        If .APLTypes.EndsWith(",") Then
                            .APLTypes = .APLTypes.Substring(0, .APLTypes.Length - 1)
                        End If
                    End If
                    If AddEditMode = AddEditEnum.Add Then
                        mInitialMarValue = umeInitialMarValue.Text
                    End If

                    ' The broadband and rebate flags are stored as 1/0 and "1"/"0" respectively;
                    ' multi-edit uses the same tri-state combo pattern as the WIC flags above.
                    If (AddEditMode = AddEditEnum.EditMultiple) Then
                        If cboMultiEditApplyToBroadband.SelectedIndex = 0 Then
                            'do not update
                            .UpdateBroadband = False
                        Else
                            .UpdateBroadband = True
                            If cboMultiEditApplyToBroadband.SelectedIndex = 1 Then
                                .PurchaseIndicator = 1
                            Else
                                .PurchaseIndicator = 0
                            End If
                        End If
                        If cboMultiEditAllowManualAuthorization.SelectedIndex = 0 Then
                            'do not update
                            .UpdateManualAuth = False
                        Else
                            .UpdateManualAuth = True
                            If cboMultiEditAllowManualAuthorization.SelectedIndex = 1 Then
                                .IsManuallyAuthorized = True
                            Else
                                .IsManuallyAuthorized = False
                            End If
                        End If
                        If cboMultiEditPrescriptionRequired.SelectedIndex = 0 Then
                            'do not update
                            .UpdatePrescriptionRequired = False
                        Else
                            .UpdatePrescriptionRequired = True
                            If cboMultiEditPrescriptionRequired.SelectedIndex = 1 Then
                                .IsPrescriptionRequired = True
                            Else
                                .IsPrescriptionRequired = False
                            End If
                        End If
                        If cboMultiEditRebateItem.SelectedIndex = 0 Then
                            'do not update
                            .UpdateRebateItems = False
                        Else
                            .UpdateRebateItems = True
                            If cboMultiEditRebateItem.SelectedIndex = 1 Then
                                .IsRebateItem = "1"
                            Else
                                .IsRebateItem = "0"
                            End If
                        End If
                    Else
                        .UpcLength = txtUpcLength.Text
                        .ItemPrice = umeItemPrice.Text
                        If chkRebateItem.Checked Then
                            .IsRebateItem = "1"
                        Else
                            .IsRebateItem = "0"
                        End If
                        .IsPrescriptionRequired = chkPrescriptionRequired.Checked
                        If chkApplyToBroadband.Checked Then
                            .PurchaseIndicator = 1
                        Else
                            .PurchaseIndicator = 0
                        End If
                        .IsManuallyAuthorized = chkManuallyAuthorized.Checked
                    End If
                Else
                    'WIC only field
                    .UnitOfMeasureCd = txtUofM.Text
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Enables or locks the start/end dates for the selected product status. While mInitialLoad is
    ''' true it only changes Enabled, so the stored dates survive loading; afterwards it also
    ''' rewrites the dates. Statuses other than A, D, R and P change nothing.
    ''' </summary>
    Public Sub SetScreenBasedOnProductStatus()

        If mAddEditMode = AddEditEnum.Add Then 'skip any actions if it is an add operation
            Exit Sub
        End If

        Dim selectedValue As String = cboProductStatus.SelectedValue.ToString
        Select Case selectedValue
            Case "A"
                uccStartDate.Enabled = True
                uccEndDate.Enabled = True
                ' Status "A" restarts the record today when the status differs from the stored one
                ' (or there is no stored record), and sets the end date to a fixed value.
                If Not mInitialLoad Then
                    If mUPCs Is Nothing Then
                        uccStartDate.Value = DateTime.Today
                    Else
                        If mUPCs.Item(0).ProductStatus <> cboProductStatus.SelectedValue Then
                            uccStartDate.Value = DateTime.Today
                        End If
                    End If
                    uccEndDate.Value = "12/31/2030"
                End If
            Case "D"
                uccStartDate.Enabled = False
                uccEndDate.Enabled = False
                ' Statuses "D" and "R" end the record today, and pull the start date back to today
                ' if it would otherwise fall after the end.
                If Not mInitialLoad Then
                    uccEndDate.Value = DateTime.Today
                    If uccStartDate.Value IsNot DBNull.Value Then
                        If uccStartDate.Value > uccEndDate.Value Then
                            uccStartDate.Value = DateTime.Today
                        End If
                    End If
                End If
            Case "R"
                uccStartDate.Enabled = False
                uccEndDate.Enabled = False
                If Not mInitialLoad Then
                    uccEndDate.Value = DateTime.Today
                    If uccStartDate.Value IsNot DBNull.Value Then
                        If uccStartDate.Value > uccEndDate.Value Then
                            uccStartDate.Value = DateTime.Today
                        End If
                    End If
                End If
            Case "P"
                uccStartDate.Enabled = False
                uccEndDate.Enabled = False
                ' Status "P" fixes both dates to set values while the controls are locked.
                If Not mInitialLoad Then
                    uccStartDate.Value = "01/01/2030"
                    uccEndDate.Value = "12/31/2030"
                End If
        End Select

    End Sub
#End Region

#Region "  Control Procedures  "
    ''' <summary>
    ''' Runs Initialize, then sets the title and initial focus for the mode; mInitialLoad is cleared
    ''' last so that handlers fired while values were being assigned did not apply their post-load
    ''' behaviour.
    ''' </summary>
    Private Sub frmFoodItemWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        HelpProvider1.SetHelpKeyword(Me, "/RefUtil/UPC_SCREEN.htm")
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)

            Initialize()
            If mAddEditMode = AddEditEnum.Add Then
                'set fields for add
                Text = "Add UPC"
                umeUPC.Focus()
            ElseIf mAddEditMode = AddEditEnum.EditSingle Then
                'set fields for edit
                Text = "Edit UPC"
                txtDescription.Focus()
            Else
                'setup fields for editing multiple
                Text = "Edit Multiple UPCs"
                umePackageSize.Focus()
                umePackageSize.SelectAll()
            End If
            mInitialLoad = False

        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub uccStartDate_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles uccStartDate.KeyDown
        Try
            ' 15518 - ignore Up/Down while the date is empty
            If (uccStartDate.Value Is DBNull.Value) And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
                'Then just ignore the keypress.
                e.Handled = True ' This stops OnKeyDown - an event whose default action is to adjust the calendar's date up or down.
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    Private Sub uccEndDate_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles uccEndDate.KeyDown
        Try
            ' 15518 - ignore Up/Down while the date is empty
            If (uccEndDate.Value Is DBNull.Value) And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
                'Then just ignore the keypress.
                e.Handled = True
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    Private Sub frmFoodItemWizard_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Drops the form's rule list and resource manager when the window closes.
            mBrokenRules = Nothing
            mResourceManager = Nothing
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Multi-edit skips Verify, so the required-field and UPC checks do not apply; only the date
    ''' order is checked before GetInfo. Any exception leaves the dialog open, since DialogResult
    ''' and Close are reached only on success.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If AddEditMode = AddEditEnum.EditMultiple Then
                'only one thing needs to be verified
                mBrokenRules.Clear()
                If (Not uccEndDate.Value Is DBNull.Value And Not uccStartDate.Value Is DBNull.Value) Then
                    If uccEndDate.Value < uccStartDate.Value Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, "Start Date must be less than or equal to the End Date.", "", CStr(uccStartDate.Tag))
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    End If
                End If
                GetInfo()
            Else
                Verify()
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the subcategory and unit-of-measure lists for the chosen category. A SelectedValue
    ''' that is not a string (for example a bound row object) is ignored, and with no category
    ''' selected both lists are unbound.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        Try
            If cboCategory.SelectedIndex <> -1 Then
                Dim holdtype As String = cboCategory.SelectedValue.GetType.ToString.ToLower
                If cboCategory.SelectedValue.GetType.ToString.ToLower = "system.string" Then

                    Dim view As DataView = mCats.DataSet.Tables("EbtCatSubcats").DefaultView
                    ' The filter uses the category code directly, so only rows with that exact Cat
                    ' value are listed.
                    view.RowFilter = "Cat = '" & cboCategory.SelectedValue & "'"
                    cboSubcategory.DataSource = Nothing
                    If view.Count > 0 Then
                        Dim dataSubcats As New ArrayList
                        Dim dataUomCds As New ArrayList
                        ' Both lists start with a blank entry; the units list is de-duplicated by
                        ' scanning existing values, e.g. rows with units "OZ", "OZ", "LB" give "",
                        ' "OZ", "LB", and a row with a blank unit matches the leading blank entry.
                        dataSubcats.Add(New AddValue("", ""))
                        dataUomCds.Add(New AddValue("", ""))
                        Dim found As Boolean
                        For i As Integer = 0 To view.Count - 1
                            dataSubcats.Add(New AddValue(CType(view(i).Item("SubcatDisplay"), String), CType(view(i).Item("Subcat"), String)))
                            found = False
                            For j As Integer = 0 To dataUomCds.Count - 1
                                If dataUomCds(j).value = view(i).Item("UoM") Then
                                    found = True
                                    Exit For
                                End If
                            Next
                            If Not found Then
                                'add entry
                                dataUomCds.Add(New AddValue(view(i).Item("UoM").ToString, view(i).Item("UoM").ToString))
                            End If
                        Next

                        cboSubcategory.DataSource = dataSubcats
                        cboSubcategory.DisplayMember = "Display"
                        cboSubcategory.ValueMember = "Value"
                        cboSubcategory.SelectedIndex = -1

                        cboUnitOfMeasure.DataSource = dataUomCds
                        cboUnitOfMeasure.DisplayMember = "Display"
                        cboUnitOfMeasure.ValueMember = "Value"
                        cboUnitOfMeasure.SelectedIndex = -1
                    End If
                End If
            Else
                cboSubcategory.DataSource = Nothing
                cboUnitOfMeasure.DataSource = Nothing
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    Private Sub cboProductStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProductStatus.SelectedIndexChanged
        Try
            If Not mInitialLoad Then
                SetScreenBasedOnProductStatus()
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised for user selections rather than programmatic ones, so
    ''' loading a record does not trigger this automatic choice of calculation method.
    ''' </summary>
    Private Sub cboSubcategory_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSubcategory.SelectionChangeCommitted
        ' bug 13058 defect - set calculation method; Work Item 10675
        If mAddEditMode = AddEditEnum.Add AndAlso Not mUserChangedCalcMethod Then
            ' Proceeds only when both combos hold real string codes and the most-common dataset
            ' has rows; otherwise method "1" is chosen.
            If cboCategory.SelectedValue.GetType.ToString.ToLower = "system.string" AndAlso cboSubcategory.SelectedValue.GetType.ToString.ToLower = "system.string" AndAlso mMostCommonCalcMethod IsNot Nothing AndAlso mMostCommonCalcMethod.MostCommonCalculationMethod IsNot Nothing AndAlso mMostCommonCalcMethod.MostCommonCalculationMethod.Rows.Count > 0 Then

                Dim data As New DataView(mMostCommonCalcMethod.MostCommonCalculationMethod)

                If cboCategory.Items.Count > 0 Then

                    ' Looks first for rows with this category; with none, method "1" is used.
                    ' Otherwise it narrows to category plus subcategory, falls back to category
                    ' only if that finds nothing, and takes the first remaining row's
                    ' MARCalcMethod.
                    data.RowFilter = "Cat = '" & cboCategory.SelectedValue.ToString & "'"

                    If data.Count = 0 Then
                        ' still no rows - we give up
                        cboCalcMethod.SelectedValue = "1"
                    Else
                        If cboSubcategory.Items.Count > 0 Then

                            data.RowFilter &= " AND Subcat = '" & cboSubcategory.SelectedValue.ToString() & "'"
                            'try looking at cat/subcat
                            If data.Count = 0 Then
                                'look at cat only
                                data.RowFilter = "Cat = '" & cboCategory.SelectedValue.ToString & "'"
                            End If
                            'set combo
                            cboCalcMethod.SelectedValue = data.Item(0)("MARCalcMethod")
                        End If

                    End If
                End If
            Else
                cboCalcMethod.SelectedValue = "1" ' default to product first
            End If
        End If
    End Sub

    ''' <summary>
    ''' Once the user has picked a method, automatic selection in
    ''' cboSubcategory_SelectionChangeCommitted stops for the rest of the dialog.
    ''' </summary>
    Private Sub cboCalcMethod_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCalcMethod.SelectionChangeCommitted
        ' bug 13058 defect
        mUserChangedCalcMethod = True
    End Sub

    ''' <summary>
    ''' Selecting the whole masked value on click and on focus lets a typed number replace it rather
    ''' than insert into the mask.
    ''' </summary>
    Private Sub SelectAllonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePackageSize.Click, umeQuantity.Click, umeItemPrice.Click
        With CType(sender, WIC.Windows.Common.UltraMaskedEditControl)
            .SelectAll()
        End With
    End Sub
    Private Sub umePackageSize_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePackageSize.GotFocus
        With CType(sender, WIC.Windows.Common.UltraMaskedEditControl)
            .SelectAll()
        End With
    End Sub

    Private Sub umeItemPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeItemPrice.GotFocus
        With CType(sender, WIC.Windows.Common.UltraMaskedEditControl)
            .SelectAll()
        End With
    End Sub

    Private Sub umeQuantity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeQuantity.GotFocus
        With CType(sender, WIC.Windows.Common.UltraMaskedEditControl)
            .SelectAll()
        End With
    End Sub

#End Region

End Class
