' Holds the first page of a three-page food item wizard. It loads master and reference data from
' service agents and the local cache, binds it to combo boxes and, when FoodItemInfo already holds
' a food item, copies that item into the controls. Load runs SetMasterValuesToControls, which
' fills mFoodItemMasters and then calls InitializeForm. Only after that does Load set mParent and
' mFormLoaded, which the Next, Previous and Cancel buttons and the unit-of-measure label depend
' on. Change handlers keep dependent controls enabled, disabled or cleared. Next runs Verify,
' which throws on any broken rule, then MoveFormDataToBO, before asking the parent for page 2.
Imports DRALENIA
Imports WIC
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Windows.Common

Public Class frmFoodItemWizardStep1
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'To handle Mnemonics on forms with control boxes. Which we heave to have. We have to suppor the help button in the corner. Fun Fun!
    Public Class MnemonicButton
        Inherits Button
        Protected Overrides Function ProcessMnemonic(ByVal inputChar As Char) As Boolean
            ' Returning True marks the key as consumed; returning False lets other controls try
            ' the mnemonic.
            If Me.CanSelect And Control.IsMnemonic(inputChar, Me.Text) Then
                Me.PerformClick()
                Return True
            End If
            Return False
        End Function
    End Class
    ''' <summary>
    ''' Emptied at the start of each Verify run and refilled by every failed check; if it is not
    ''' empty at the end, it is thrown inside a FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New ResourceManager
    Private mWicStatuses As New WicStatuses
    Private mDataTable As DataTable
    Private mDataTableItemPurchaseSize As DataTable
    ''' <summary>
    ''' Filled from service XML in Load.
    ''' </summary>
    Private mFoodDistributionItems As New FooddistributionItems
    ''' <summary>
    ''' The hosting wizard, taken from ParentForm near the end of Load; it must be set before
    ''' Verify, MoveFormDataToBO or any of the navigation buttons runs.
    ''' </summary>
    Private mParent As frmFoodItemWizard
    ''' <summary>
    ''' Set only after the base category combo is bound and cleared, so the SelectedIndexChanged
    ''' events raised by the binding itself skip the category logic.
    ''' </summary>
    Private mBaseFoodCategoriesLoaded As Boolean = False

#Region "Constants  for Form"
    ''' <summary>
    ''' The "n" is replaced with One in Load, which gives "Food Item Wizard (1 of 3)".
    ''' </summary>
    Private Const FormTitle As String = "Food Item Wizard (n of 3)"
    ''' <summary>
    ''' One to Four fill the food instrument number list; One also fills in the page number in the
    ''' title.
    ''' </summary>
    Private Const One As String = "1", Two As String = "2", Three As String = "3", Four As String = "4"
    Private Const TextN As String = "n"

    Private Const FinishCaption As String = "Finish"
    Private Const NextCaption As String = "&Next >"

    Private Const AllowedColumnName As String = "Allowed"
    Private Const AllowedColumnHeading As String = "Allowed"
    Private Const AllowedColumnWidth As Integer = 50
    Private Const CategoryColumnName As String = "Category"
    Private Const CategoryColumnHeading As String = "Category"
    Private Const CategoryColumnWidth As Integer = 150
    Private Const InitialQtyColumnName As String = "InitialQty"
    Private Const InitialQtyColumnHeading As String = "Initial Quantity" & vbCrLf & "on Food Prescription"
    Private Const InitialQtyColumnWidth As Integer = 125
    Private Const MaxQtyColumnName As String = "MaxQty"
    Private Const MaxQtyColumnHeading As String = "Max. Quantity" & vbCrLf & "on Food Prescription"
    Private Const MaxQtyColumnWidth As Integer = 110
    Private Const EnhancedMaxQtyColumnName As String = "EnhancedMaxQty"
    Private Const EnhancedMaxQtyColumnHeading As String = "Max. Quantity" & vbCrLf & "on Food Prescription" & vbCrLf & "(exclusively breastfeeding)"
    Private Const EnhancedMaxQtyColumnWidth As Integer = 130
    Private Const PartiallyBFMaxQtyColumnName As String = "PartiallyBFMaxQty"
    Private Const PartiallyBFMaxQtyColumnHeading As String = "Max. Quantity" & vbCrLf & "on Food Prescription" & vbCrLf & "(PBF <= max)"
    Private Const PartiallyBFMaxQtyColumnWidth As Integer = 130
    Private Const PartiallyBFMoreThanMaxQtyColumnName As String = "MomOfMultiplesMaxQty"
    Private Const PartiallyBFMoreThanMaxQtyColumnHeading As String = "Max. Quantity" & vbCrLf & "on Food Prescription" & vbCrLf & "(PBF > max)"
    Private Const PartiallyBFMoreThanMaxQtyColumnWidth As Integer = 130
    Private Const NonBFMaxQtyColumnName As String = "NonBFMaxQty"
    Private Const NonBFMaxQtyColumnHeading As String = "Max. Quantity" & vbCrLf & "on Food Prescription" & vbCrLf & "(non-breastfeeding)"
    Private Const NonBFMaxQtyColumnWidth As Integer = 130
    Private Const MaxQtyOnCheckColumnName As String = "MaxQtyOnCheck"
    Private Const MaxQtyOnCheckColumnHeading As String = "Max. Quantity on Check"
    Private Const MaxQtyOnCheckColumnWidth As Integer = 175
    ''' <summary>
    ''' Description of the extra milk substitution entry that InitializeForm appends after the types
    ''' from the service.
    ''' </summary>
    Private Const NoItem As String = "[None]"
    Private Const DistributionColumnName As String = "Distribution"
    Private Const DistributionColumnHeading As String = "Food Distribution Item"
    Private Const DistributionColumnWidth As Integer = 200
    Private Const QuantityColumnName As String = "Quantity"
    Private Const QuantityColumnHeading As String = "Quantity"
    Private Const QuantityColumnWidth As Integer = 100
    Private Const LinkageTypeColumnName As String = "LinkageType"
    Private Const LinkageTypeColumnHeading As String = "Link Type"
    Private Const LinkageTypeColumnWidth As Integer = 100
    Private Const LinkedDistributionColumnName As String = "LinkedDistribution"
    Private Const LinkedDistributionColumnHeading As String = "Linked Distribution"
    Private Const LinkedDistributionColumnWidth As Integer = 100
    Private Const ConversionFactorColumnName As String = "ConversionFactor"
    Private Const ConversionFactorColumnHeading As String = "Conversion Factor"
    Private Const ConversionFactorColumnWidth As Integer = 150
#End Region

    ''' <summary>
    ''' In Browse mode a change of base category does not clear the item's purchase sizes, formula
    ''' fields or purchase size table.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' RefreshUOMDescLabel exits at once until this is True, so the change events raised while
    ''' combos are bound during Load do not build the label.
    ''' </summary>
    Private mFormLoaded As Boolean = False

    ''' <summary>
    ''' The form mode is only stored here; the controls are filled later, in Load.
    ''' </summary>
    Public Sub New(ByVal formMode As FormModeTypeEnum)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mFormMode = formMode
    End Sub
    Private mFoodItemInfo As FoodItemInfo
    ''' <summary>
    ''' Set this before the form loads to edit an existing item; InitializeForm reads it to fill the
    ''' controls, and MoveFormDataToBO creates a new instance if it is still Nothing.
    ''' </summary>
    Public Property FoodItemInfo() As FoodItemInfo
        Get
            Return mFoodItemInfo
        End Get
        Set(ByVal value As FoodItemInfo)
            mFoodItemInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Created if needed and filled by SetMasterValuesToControls; InitializeForm reads its
    ''' BaseFoodCategories, so it must be loaded first.
    ''' </summary>
    Private mFoodItemMasters As FoodItemMasters

    Private Sub InitializeForm()
        ' Detached so that binding and setting the distribution rule below do not run the handler,
        ' which clears and disables the food instrument number; it is attached again at the end of
        ' this method.
        RemoveHandler cboDistributionRule.SelectedIndexChanged, AddressOf Me.cboDistributionRule_SelectedIndexChanged

        If mFoodItemMasters.BaseFoodCategories.Count > 0 Then
            ' Only non-empty lists are sorted.
            mFoodItemMasters.BaseFoodCategories.Sort("SortValue")
        End If

        'Bugzilla 9393
        Dim validBaseFoodCategories As DataSet = New DataSet
        ' The allowed base categories come back from the service as a DataSet; the first column of
        ' the first table is read as a list of id strings.
        validBaseFoodCategories = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetValidBaseFoodCategoryLimits
        Dim validBaseFoodCategoryList = (From R In validBaseFoodCategories.Tables(0).Rows _
                                Let R1 = CType(R, DataRow) _
                                Select Id = R1.Item(0).ToString).ToList

        Dim newBaseFoodCategoriesToAdd = New BaseFoodCategories

        ' Only master categories whose id is in the allowed list are kept; the result is re-sorted
        ' by Description, so Description sets the order of the combo.
        For Each foodCategory As BaseFoodCategory In mFoodItemMasters.BaseFoodCategories
            If validBaseFoodCategoryList.Contains(foodCategory.BaseFoodCategoryId) Then
                newBaseFoodCategoriesToAdd.Add(foodCategory)
            End If
        Next foodCategory

        newBaseFoodCategoriesToAdd.Sort("Description")

        With cboBaseFoodCategory
            ' Binding and clearing the selection raise SelectedIndexChanged before
            ' mBaseFoodCategoriesLoaded is set, so the category handler ignores those events.
            .DataSource = newBaseFoodCategoriesToAdd
            .DisplayMember = "Description"
            .ValueMember = "BaseFoodCategoryId"
            .SelectedIndex = -1
            mBaseFoodCategoriesLoaded = True
        End With

        Dim DictionaryListItems As New LocalCache.DictionaryListItems
        DictionaryListItems = LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.DistributionRule)
        With cboDistributionRule
            ' Each combo gets its own BindingContext, so it keeps its own current position and
            ' selecting in one list does not move another.
            .BindingContext = New BindingContext
            .DataSource = DictionaryListItems
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
        End With

        ' The new instance is replaced at once by the list from the cache; each combo is bound to
        ' the list returned by its own GetList call.
        DictionaryListItems = New LocalCache.DictionaryListItems
        DictionaryListItems = LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.UnitOfMeasure)
        ' Bug 28344 - Added to make it easier to search long lists in combo boxes
        If DictionaryListItems.Count > 0 Then
            DictionaryListItems.Sort("SortValue")
        End If
        With cboUOM
            .BindingContext = New BindingContext
            .DataSource = DictionaryListItems
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
        End With

        DictionaryListItems = New LocalCache.DictionaryListItems
        DictionaryListItems = LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.RebateContract)
        With cboRebateContract
            .BindingContext = New BindingContext
            .DataSource = DictionaryListItems
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
        End With

        ' The list is a blank entry at index 0 followed by "1" to "4"; Verify treats index 0 the
        ' same as no selection.
        cboFoodInstrumentNumber.Items.Clear()
        With cboFoodInstrumentNumber.Items
            .Add("")
            .Add(One)
            .Add(Two)
            .Add(Three)
            .Add(Four)
        End With

        ' These start disabled; the edit branch below and the check box handlers turn them on when
        ' the data calls for it.
        Me.umeNumberInCase.Enabled = False
        Me.cboRebateContract.Enabled = False
        Me.cboFoodInstrumentNumber.Enabled = False

        DictionaryListItems = New LocalCache.DictionaryListItems
        DictionaryListItems = LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProrationRuleCentsWeight)

        With cboProrationRule
            .BindingContext = New BindingContext
            .DataSource = DictionaryListItems
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
            .Enabled = False
        End With

        'It will be better place some where else , but since there is lot of form rewrite and we don;t want to touch the forms(in current ticketst) this seem to be easy, simple and correct place
        If cboBaseFoodCategory.SelectedIndex = -1 Then
            chkHasRebateContract.Enabled = False
        End If

        If mFoodItemInfo IsNot Nothing AndAlso mFoodItemInfo.FoodItem IsNot Nothing Then
            ' The combo is disabled before its value is set. The SelectedIndexChanged raised by
            ' the next line then sees a disabled combo, which keeps the existing purchase sizes
            ' and formula fields from being cleared.
            cboBaseFoodCategory.Enabled = False
            cboBaseFoodCategory.SelectedValue = mFoodItemInfo.FoodItem.BaseFoodCategoryId
            txtDescription.Text = mFoodItemInfo.FoodItem.Description
            If mFoodItemInfo.FoodItem.IsPack Then
                chkMultipleItems.Checked = True
                umeNumberInCase.Text = mFoodItemInfo.FoodItem.NumberInPack
                umeNumberInCase.Enabled = True
            End If
            If mFoodItemInfo.FoodItem.IsActive Then
                chkActive.Checked = True
            End If
            ' A date equal to Nothing (the default Date) is treated as unset and leaves the
            ' control blank.
            If mFoodItemInfo.FoodItem.EffectiveDate <> Nothing Then
                uccEffectiveDate.Value = mFoodItemInfo.FoodItem.EffectiveDate
            End If
            If mFoodItemInfo.FoodItem.ExpirationDate <> Nothing Then
                uccExpirationDate.Value = mFoodItemInfo.FoodItem.ExpirationDate
            End If
            ' Checking Prorate raises its handler, which enables Minimum Proration; the minimum
            ' proration handler then enables the quantity and rule controls before they are filled
            ' below.
            If mFoodItemInfo.FoodItem.CanBeProrated = True Then
                chkProrate.Checked = True
            Else
                chkMinimumProration.Checked = False
                chkMinimumProration.Enabled = False
            End If
            If mFoodItemInfo.FoodItem.UseMinimumProrationQty = True Then
                chkMinimumProration.Checked = True
            End If
            ' A zero is copied as written because the all-# pattern prints no digits for zero;
            ' other values are formatted to at most two decimals, so 3.456 shows as 3.46.
            If mFoodItemInfo.FoodItem.MinimumProrationQty <> "" AndAlso IsNumeric(mFoodItemInfo.FoodItem.MinimumProrationQty) Then
                If CDbl(mFoodItemInfo.FoodItem.MinimumProrationQty) = 0 Then
                    umeMinimumProrateQty.Text = mFoodItemInfo.FoodItem.MinimumProrationQty
                Else
                    Me.umeMinimumProrateQty.Text = Format(CDbl(mFoodItemInfo.FoodItem.MinimumProrationQty), "####.##")
                End If
            End If
            If mFoodItemInfo.FoodItem.ProrationRule <> String.Empty Then
                cboProrationRule.SelectedValue = mFoodItemInfo.FoodItem.ProrationRule
            End If
            If mFoodItemInfo.FoodItem.DistributionRuleCode <> String.Empty Then
                cboDistributionRule.SelectedValue = mFoodItemInfo.FoodItem.DistributionRuleCode
            End If
            ' The instrument number is shown for any rule, but the combo is only enabled for
            ' distribution rule 3.
            cboFoodInstrumentNumber.Text = mFoodItemInfo.FoodItem.CheckNumber
            If Val(mFoodItemInfo.FoodItem.DistributionRuleCode) = Three Then
                cboFoodInstrumentNumber.Enabled = True
            End If
            If mFoodItemInfo.FoodItem.UnitOfMeasure <> String.Empty Then
                cboUOM.SelectedValue = mFoodItemInfo.FoodItem.UnitOfMeasure
            End If
            ' A zero container quantity or formula yield leaves its box blank, which Verify then
            ' reports as a missing value.
            If mFoodItemInfo.FoodItem.ContainerUnitOfMeasureQuantity <> 0 Then
                uneContainerFormulationUnits.Text = Format(mFoodItemInfo.FoodItem.ContainerUnitOfMeasureQuantity, "####.##")
            End If
            If mFoodItemInfo.FoodItem.FormulaYield <> 0 Then
                umeFormulaYield.Text = Format(mFoodItemInfo.FoodItem.FormulaYield, "####.##")
            End If
            ' Formula yield can only be edited when the selected category is Formula.
            umeFormulaYield.Enabled = (cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Formula)

            If mFoodItemInfo.FoodItem.RebateContractCode <> String.Empty Then
                chkHasRebateContract.Checked = True
                cboRebateContract.SelectedValue = mFoodItemInfo.FoodItem.RebateContractCode
                cboRebateContract.Enabled = True
            End If


            ' Only formula items show the medical prescription check box.
            If mFoodItemInfo.FoodItem.BaseFoodCategoryId = Enums.BaseFoodCategory.Formula Then
                chkNeedsRx.Visible = True
                chkNeedsRx.Enabled = True
                chkNeedsRx.Checked = mFoodItemInfo.FoodItem.RequiresMedicalRx
            Else
                chkNeedsRx.Visible = False
                chkNeedsRx.Enabled = False
            End If

            chkHasRebateContract.Enabled = True 'CheckBox has Enabled as default per design and usability specs, which was changed during progress
            cboRebateContract.Enabled = chkHasRebateContract.Checked

        End If

        ' Runs for both new and existing items. If Minimum Proration ends up unchecked, this
        ' clears the minimum quantity and the proration rule.
        EnableDisableProrationControls()


        Dim strMilkSubstitutionTypes As String

        ' The milk substitution types come from the service as XML and are read into the
        ' collection by the Translator.
        strMilkSubstitutionTypes = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetAllMilkSubstitutionTypes

        Dim MilkSubstitutionTypes As New WIC.FoodInstruments.MilkSubstitutionTypes

        Dim tran As New BPDS.DataAccess.Translator
        tran.fromXML(strMilkSubstitutionTypes, MilkSubstitutionTypes)
        tran = Nothing

        ' The added entry has only a description, so it gives the user an explicit "none" choice
        ' in the list.
        Dim noneMilkSubstitutionType As New WIC.FoodInstruments.MilkSubstitutionType
        noneMilkSubstitutionType.Description = NoItem  'This is needed so that it gets converted to an empty string which will make XML smaller.
        MilkSubstitutionTypes.Add(noneMilkSubstitutionType)


        With cboMilkSubstitution
            .BindingContext = New BindingContext
            .DataSource = MilkSubstitutionTypes
            .DisplayMember = "Description"
            .ValueMember = "MilkSubstitutionTypeId"
            .SelectedIndex = -1
        End With

        ' For an existing item, its stored substitution type is selected in the combo.
        If mFoodItemInfo IsNot Nothing Then
            cboMilkSubstitution.SelectedValue = mFoodItemInfo.FoodItem.MilkSubstitutionType
        End If

        ' Attached again only now, so from here on user changes to the distribution rule enable or
        ' clear the instrument number.
        AddHandler cboDistributionRule.SelectedIndexChanged, AddressOf Me.cboDistributionRule_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The masters XML is read into the existing mFoodItemMasters, or into a new one. Age
    ''' categories are then replaced with a fresh collection from the local cache. InitializeForm
    ''' must come last because it reads these masters.
    ''' </summary>
    Private Sub SetMasterValuesToControls()
        Dim xmlString As String
        Dim LocalReferenceData As LocalCache.LocalReferenceData
        Dim tran As New BPDS.DataAccess.Translator

        xmlString = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodItemMasters()

        If mFoodItemMasters Is Nothing Then
            mFoodItemMasters = New FoodItemMasters
        End If

        tran.fromXML(xmlString, mFoodItemMasters)

        LocalReferenceData = New LocalCache.LocalReferenceData
        mFoodItemMasters.AgeCategories = New AgeCategories
        LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Age_Category, WIC.Common.Mapping.AgeCategoryMapping.GetMappings, mFoodItemMasters.AgeCategories, Nothing)

        InitializeForm()
    End Sub

    ''' <summary>
    ''' Called on every base category change after binding. It enables the rebate contract check
    ''' box, keeps the rebate combo in step with it, and allows milk substitution only for Milk or
    ''' Cheese. For any other category the substitution combo is disabled and cleared.
    ''' </summary>
    Private Sub EnableDisableControls()
        'Enable or disable controls based on whether or not a rebate contract is selected, or if cbo= Cheese or Milk
        chkHasRebateContract.Enabled = True 'CheckBox has Enabled as default per design and usability specs, which was changed during progress
        cboRebateContract.Enabled = chkHasRebateContract.Checked

        'Milk Substitution
        Dim boolCanHaveMilkSubstitution As Boolean
        boolCanHaveMilkSubstitution = (cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Milk Or cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Cheese)
        cboMilkSubstitution.Enabled = boolCanHaveMilkSubstitution
        ClearCboIfDisabled(cboMilkSubstitution)
    End Sub
    ''' <summary>
    ''' Applies the chain Prorate, then Minimum Proration, then the minimum quantity and proration
    ''' rule. Unchecking Prorate unchecks Minimum Proration, which raises its handler and calls this
    ''' method again, and that pass clears and disables the quantity and the rule.
    ''' </summary>
    Private Sub EnableDisableProrationControls()

        If chkProrate.Checked Then
            chkMinimumProration.Enabled = True
        Else
            chkMinimumProration.Checked = False
            chkMinimumProration.Enabled = False
        End If

        If chkMinimumProration.Checked = True Then
            umeMinimumProrateQty.Enabled = True
            cboProrationRule.Enabled = True
        Else
            umeMinimumProrateQty.Text = String.Empty
            umeMinimumProrateQty.Enabled = False
            cboProrationRule.SelectedValue = -1
            cboProrationRule.SelectedValue = -1 'Second selection solves change value event 
            cboProrationRule.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Clearing the selection of a disabled combo keeps a stale choice out of MoveFormDataToBO and
    ''' out of the label.
    ''' </summary>
    Private Sub ClearCboIfDisabled(ByVal CBO As ComboBox)
        'Clear selected mIndex if not enabled.
        If CBO.Enabled = False Then
            CBO.SelectedIndex = -1
            CBO.SelectedIndex = -1 'Second selection solves change value event 
        End If
    End Sub
    ''' <summary>
    ''' A box that holds nothing but mask periods or blanks counts as empty. Any other value must
    ''' parse and be strictly greater than MustBeGreaterThan. With the bound 1 used for number in
    ''' case, 1 fails and 2 passes. The default Decimal.MinValue lets any parsed value through.
    ''' </summary>
    Private Overloads Sub CheckUMEDecimal(ByVal ume As UltraMaskedEditControl, ByVal lblForDescription As Label, Optional ByVal MustBeGreaterThan As Decimal = Decimal.MinValue)
        If ume.Text.Replace(".", "").Trim.Length = 0 Then
            AddRule(ResourceManager.StandardMessageEnum.ValueMustBeEntered, lblForDescription, ume)
        Else
            Dim tryDec As Decimal
            If Decimal.TryParse(ume.Value, tryDec) Then 'ume.Value returns 0 if the data entered is still all blank
                If tryDec <= MustBeGreaterThan Then
                    Dim ErrorDescription As String = "The " & lblForDescription.Text & " must be greater than " & MustBeGreaterThan.ToString & "."
                    ' This message is built here instead of from the resource file, so it can
                    ' include the bound.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ErrorDescription, "", CStr(ume.Tag))
                End If
            Else
                AddRule(ResourceManager.StandardMessageEnum.ValueMustBeEntered, lblForDescription, ume)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a "must select a value" rule, labelled with the label's text, when nothing is selected.
    ''' </summary>
    Private Overloads Sub CheckCbo(ByVal lblForDescription As Label, ByVal cbo As ComboBox)
        If cbo.SelectedIndex = -1 Then
            AddRule(ResourceManager.StandardMessageEnum.MustSelectAvalue, lblForDescription, cbo)
        End If
    End Sub
    ''' <summary>
    ''' Same check, for controls that have no label; the caller passes the wording.
    ''' </summary>
    Private Overloads Sub CheckCbo(ByVal TextForDescription As String, _
                                    ByVal cbo As ComboBox)
        If cbo.SelectedIndex = -1 Then
            AddRule(ResourceManager.StandardMessageEnum.MustSelectAvalue, TextForDescription, cbo)
        End If
    End Sub
    Private Overloads Sub AddRule(ByVal msgEnum As ResourceManager.StandardMessageEnum, _
                                  ByVal lblForDescription As Label, _
                                  ByVal ctlInError As Control)
        AddRule(msgEnum, lblForDescription.Text, ctlInError)
    End Sub
    ''' <summary>
    ''' The resource message has a "{Control Label}" placeholder that is replaced with the
    ''' description. The control's Tag must be set, because Tag.ToString names the control that is
    ''' in error.
    ''' </summary>
    Private Overloads Sub AddRule(ByVal msgEnum As ResourceManager.StandardMessageEnum, _
                                  ByVal TextForDescription As String, _
                                  ByVal ctlInError As Control)
        Dim errorDescription As String = mResourceManager.GetString(msgEnum)
        errorDescription = errorDescription.Replace("{Control Label}", TextForDescription)
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorDescription, "", ctlInError.Tag.ToString)

    End Sub

    ''' <summary>
    ''' Clears the parent's error marks and the previous rules, then runs every check so that all
    ''' errors are collected at once. Fields that are only needed in some cases are checked only
    ''' while their controls are enabled or their check box is checked. The method throws once at
    ''' the end if any rule failed.
    ''' </summary>
    Private Sub Verify()
        Dim errorDescription As String
        mParent.ClearHalo()

        mBrokenRules.Clear()

        CheckCbo(lblBaseFoodCategory, cboBaseFoodCategory)

        If cboMilkSubstitution.Enabled AndAlso cboMilkSubstitution.SelectedIndex = -1 Then
            errorDescription = mResourceManager.GetString(ResourceManager.StandardMessageEnum.MustSelectAvalue)
            errorDescription = errorDescription.Replace("{Control Label}", lblMilkSubstitution.Text)
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorDescription, "", CStr(cboMilkSubstitution.Tag))
        End If

        If txtDescription.Text.Trim.Length = 0 Then
            AddRule(ResourceManager.StandardMessageEnum.ValueMustBeEntered, lblDescription, txtDescription)
        End If

        CheckCbo(lblDistributionRule, cboDistributionRule)
        ' Index 0 is the blank entry, so it counts as no selection.
        If cboFoodInstrumentNumber.Enabled AndAlso (cboFoodInstrumentNumber.SelectedIndex = -1 Or _
            cboFoodInstrumentNumber.SelectedIndex = 0) Then
            AddRule(ResourceManager.StandardMessageEnum.MustSelectAvalue, lblFoodInstrumentNumber, cboFoodInstrumentNumber)
        End If

        CheckCbo(lblUOM, cboUOM)

        ' The container quantity must be greater than 0.
        CheckUMEDecimal(uneContainerFormulationUnits, lblQuantityInContainer, 0)


        If cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Formula AndAlso umeFormulaYield.Enabled Then
            CheckUMEDecimal(umeFormulaYield, lblFormulaYield, 0)
        End If

        If chkMultipleItems.Checked Then
            CheckUMEDecimal(umeNumberInCase, lblNumberInCase, Decimal.One)
        End If

        ' The dates are compared only when both are set; an expiration date on the effective date
        ' passes.
        If uccExpirationDate.Value IsNot System.DBNull.Value And uccEffectiveDate.Value IsNot System.DBNull.Value Then
            If uccExpirationDate.Value < uccEffectiveDate.Value Then
                errorDescription = "Expiration Date must be greater than or equal to the Effective Date."
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorDescription, "", CStr(uccExpirationDate.Tag))
            End If
        End If

        If chkHasRebateContract.Checked Then
            CheckCbo("Rebate Contract", cboRebateContract)
        End If

        ' The minimum quantity has no lower bound here; it only has to be entered and numeric.
        If umeMinimumProrateQty.Enabled Then
            CheckUMEDecimal(umeMinimumProrateQty, lblMinimumProrateQty)
        End If
        If cboProrationRule.Enabled Then
            CheckCbo(lblProrationRule, cboProrationRule)
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Run only after Verify has passed. It copies the controls onto FoodItemInfo.FoodItem. It also
    ''' reports to the parent whether the container quantity, formula yield or milk substitution
    ''' changed from the item's earlier values. For example, a container quantity moving from 12 to
    ''' 16 sets ConvRatioChanged to True.
    ''' </summary>
    Private Sub MoveFormDataToBO()
        If mFoodItemInfo Is Nothing Then
            mFoodItemInfo = New FoodItemInfo
        End If
        With FoodItemInfo.FoodItem
            Dim UOMChanged As Boolean = False

            .BaseFoodCategoryId = CStr(cboBaseFoodCategory.SelectedValue)
            .Description = txtDescription.Text
            .IsPack = chkMultipleItems.Checked
            If chkMultipleItems.Checked Then
                ' Val turns the masked text into a number; for a blank box this gives 0.
                .NumberInPack = CInt(Val(umeNumberInCase.Text))
            Else
                .NumberInPack = 0
            End If
            .IsActive = chkActive.Checked

            If uccEffectiveDate.Value IsNot System.DBNull.Value Then
                .EffectiveDate = CDate(uccEffectiveDate.Value)

            Else
                .EffectiveDate = Nothing
            End If
            If uccExpirationDate.Value IsNot System.DBNull.Value Then
                .ExpirationDate = CDate(uccExpirationDate.Value)
            Else
                .ExpirationDate = Nothing
            End If

            .RequiresMedicalRx = chkNeedsRx.Checked

            .CanBeProrated = chkProrate.Checked

            .UseMinimumProrationQty = chkMinimumProration.Checked

            .MinimumProrationQty = umeMinimumProrateQty.Text

            ' No selection is stored as an empty string.
            If cboProrationRule.SelectedIndex = -1 Then
                .ProrationRule = ""
            Else
                .ProrationRule = CType(cboProrationRule.SelectedValue, String)
            End If

            .DistributionRuleCode = CStr(cboDistributionRule.SelectedValue)
            ' Val of the blank entry is 0, so an item without an instrument number stores "0".
            .CheckNumber = CStr(Val(cboFoodInstrumentNumber.Text))

            .UnitOfMeasure = CStr(cboUOM.SelectedValue)
            If Convert.ToDouble(.ContainerUnitOfMeasureQuantity) <> Val(uneContainerFormulationUnits.Text) Then
                UOMChanged = True
            End If
            ' A blank formula yield box, as for non-formula items, is stored as 0.
            .ContainerUnitOfMeasureQuantity = CDec(Val(uneContainerFormulationUnits.Text))
            If Convert.ToDouble(.FormulaYield) <> Val(umeFormulaYield.Text) Then
                UOMChanged = True
            End If
            .FormulaYield = CDec(Val(umeFormulaYield.Text))

            ' While the combo is disabled the earlier code is kept; the rebate check box handler
            ' clears that code when the box is unchecked.
            If cboRebateContract.Enabled Then
                .RebateContractCode = CStr(cboRebateContract.SelectedValue)
            End If
            If .MilkSubstitutionType <> GetValIfEnabled(cboMilkSubstitution) Then
                UOMChanged = True
            End If
            .MilkSubstitutionType = GetValIfEnabled(cboMilkSubstitution)
            mParent.ConvRatioChanged = UOMChanged
        End With
    End Sub
    ''' <summary>
    ''' A disabled combo always yields an empty string, whatever was selected before.
    ''' </summary>
    Private Function GetValIfEnabled(ByVal CBO As ComboBox) As String
        If CBO.Enabled = False Then
            Return ""
        End If
        Return CStr(CBO.SelectedValue)
    End Function

    ''' <summary>
    ''' Sets up F1 help and the icon, loads distribution items and WIC statuses, titles the form as
    ''' page 1 and fills the controls. Only then does it link the parent and set mFormLoaded, so the
    ''' first label refresh sees a fully bound form.
    ''' </summary>
    Private Sub frmFoodItemWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Dim help As New HelpProvider
            ' Help opens the file found under the application folder, by topic id.
            help.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicFoodInstrumentMod, _
                                HelpIntegration.MainExecutableModeEnum.ItemPackageMod)
            help.SetHelpNavigator(Me, HelpNavigator.TopicId)
            help.SetHelpKeyword(Me, "401800")


            Me.Icon = mResourceManager.GetIcon(ResourceManager.IconEnum.quabetec)

            Dim xmlString As String
            Dim tran As BPDS.DataAccess.Translator
            Dim LocalReferenceData As LocalCache.LocalReferenceData
            xmlString = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodDistributionItems
            tran = New BPDS.DataAccess.Translator
            tran.fromXML(xmlString, mFoodDistributionItems)

            LocalReferenceData = New LocalCache.LocalReferenceData
            LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.WicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, mWicStatuses, Nothing)

            ServiceAgents.ServiceInstance.FoodInstrumentServices.GetDefaultFoodPackages()
            Me.Text = FormTitle.Replace(TextN, One)

            ' Must come before mFormLoaded is set; the label handlers raised during binding exit
            ' early until then.
            SetMasterValuesToControls()

            ' Page 1 has no previous page.
            btnPrevious.Enabled = False
            cboBaseFoodCategory.Focus()

            mParent = CType(ParentForm, WicRefUtil.frmFoodItemWizard)
            mFormLoaded = True
            Call RefreshUOMDescLabel()
            Me.Focus()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking clears the count, so MoveFormDataToBO writes NumberInPack as 0 and Verify skips
    ''' the check.
    ''' </summary>
    Private Sub chkMultipleItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultipleItems.CheckedChanged
        Cursor = Cursors.WaitCursor
        Try
            If chkMultipleItems.Checked Then
                umeNumberInCase.Enabled = True
            Else
                umeNumberInCase.Enabled = False
                umeNumberInCase.Text = ""
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chkNeedsRx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNeedsRx.CheckedChanged
        'Bugzilla 9053 & 9054
        Cursor = Cursors.WaitCursor
        Try

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Distribution rule "3" is the only one that uses an instrument number; every other rule
    ''' clears and disables it. A cleared rule, index -1, leaves the instrument number as it is.
    ''' </summary>
    Private Sub cboDistributionRule_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDistributionRule.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        Try
            If cboDistributionRule.SelectedIndex <> -1 Then
                If cboDistributionRule.SelectedValue = "3" Then
                    cboFoodInstrumentNumber.Enabled = True
                Else
                    cboFoodInstrumentNumber.SelectedIndex = -1
                    cboFoodInstrumentNumber.Enabled = False
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking also empties the code on the business object, because MoveFormDataToBO does not
    ''' write the code while the combo is disabled.
    ''' </summary>
    Private Sub chkHasRebateContract_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHasRebateContract.CheckedChanged
        Cursor = Cursors.WaitCursor
        Try
            If chkHasRebateContract.Checked Then
                cboRebateContract.Enabled = True
            Else
                cboRebateContract.SelectedIndex = -1
                cboRebateContract.SelectedIndex = -1 'Second selection solves change value event
                cboRebateContract.Enabled = False
                If mFoodItemInfo IsNot Nothing AndAlso mFoodItemInfo.FoodItem IsNot Nothing Then
                    mFoodItemInfo.FoodItem.RebateContractCode = String.Empty
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chkProrate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProrate.CheckedChanged
        Cursor = Cursors.WaitCursor
        Try
            EnableDisableProrationControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chkMinimumProration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinimumProration.CheckedChanged
        Cursor = Cursors.WaitCursor
        Try
            EnableDisableProrationControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Up and Down are swallowed while the date is empty, so they cannot put a value into a blank
    ''' date.
    ''' </summary>
    Private Sub uccEffectiveDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccEffectiveDate.KeyDown
        Try
            If uccEffectiveDate.Value Is DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
                e.Handled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub uccExpirationDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccExpirationDate.KeyDown
        Try
            If uccExpirationDate.Value Is DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
                e.Handled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Verify throws before anything is copied, so the business object and page change only when
    ''' every check passes; errors are handed to the parent.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            MoveFormDataToBO()
            mParent.Page = 2
        Catch ex As Exception
            mParent.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnPrevious_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' Previous is disabled in Load, so this runs only if something enables the button.
        mParent.Page = 1
    End Sub

    ''' <summary>
    ''' Each typed character is accepted or rejected by its character code.
    ''' </summary>
    Private Sub txtDescription_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsFoodItemNameValid(Asc(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the formula-only controls. When a new item's category changes outside Browse mode,
    ''' it also clears the purchase sizes, formula details and purchase size table, which were
    ''' chosen for the old category. Existing items have this combo disabled, so their data is kept.
    ''' </summary>
    Private Sub cboBaseFoodCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBaseFoodCategory.SelectedIndexChanged
        Try
            If mBaseFoodCategoriesLoaded Then

                If cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Formula Then
                    umeFormulaYield.Enabled = True
                    chkNeedsRx.Visible = True
                    chkNeedsRx.Enabled = True

                Else
                    chkNeedsRx.Visible = False
                    chkNeedsRx.Enabled = False
                    umeFormulaYield.Text = ""
                    umeFormulaYield.Enabled = False
                End If

                If mFormMode <> FormModeTypeEnum.Browse AndAlso cboBaseFoodCategory.Enabled Then
                    ' Clear business object values
                    If mFoodItemInfo IsNot Nothing AndAlso mFoodItemInfo.ItemPurchaseSizes.Count > 0 Then
                        mFoodItemInfo.ItemPurchaseSizes.Clear()
                    End If

                    If FoodItemInfo IsNot Nothing Then
                        FoodItemInfo.FoodItemFormula.SourceCode = String.Empty
                        FoodItemInfo.FoodItemFormula.Classification = String.Empty
                        FoodItemInfo.FoodItemFormula.FormulationBase = String.Empty
                        FoodItemInfo.FoodItemFormula.FormulationFormat = String.Empty
                        FoodItemInfo.FoodItemFormula.FormulaType = String.Empty
                    End If

                    ' Clear the table
                    If mDataTableItemPurchaseSize IsNot Nothing Then
                        mDataTableItemPurchaseSize.Clear()
                    End If

                End If
                EnableDisableControls()

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Refresh the "fooditemunits is equal to x uom" label. 2014-03-04
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshUOMDescLabel()

        If Not mFormLoaded Then Exit Sub

        Try
            'convert food id to base uom

            Dim baseCategory As String = ""
            If Not IsDBNull(Me.cboBaseFoodCategory.SelectedValue) Then
                baseCategory = Me.cboBaseFoodCategory.SelectedValue
            End If

            Dim formulaYield As Decimal = Decimal.One
            If Not IsDBNull(Me.umeFormulaYield.Value) Then
                formulaYield = Me.umeFormulaYield.Value
            End If

            Dim containerFormulationUnits As Decimal = Decimal.One
            If Not IsDBNull(Me.uneContainerFormulationUnits.Value) Then
                containerFormulationUnits = Me.uneContainerFormulationUnits.Value
            End If

            Dim milkSubstitution As String = ""
            If Not IsDBNull(Me.cboMilkSubstitution.SelectedValue) Then
                milkSubstitution = Me.cboMilkSubstitution.SelectedValue
            End If

            'for this to work we need a better capturing of the food item being added
            Dim foodItemId As Integer = 0
            Dim baseUom As String = ""

            ' An existing item supplies its id and its own recommended base unit. Otherwise a
            ' temporary FoodItem with only the selected category supplies the base unit, and the
            ' id stays 0.
            If Not Me.mFoodItemInfo Is Nothing AndAlso Not Me.mFoodItemInfo.FoodItem Is Nothing Then
                'if in wizard: 0
                foodItemId = Me.mFoodItemInfo.FoodItem.FoodItemId

                baseUom = Me.mFoodItemInfo.FoodItem.GetRecommendedBaseUom
            Else
                'we comme upon this situation before the food item info is set......
                Dim fi As New FoodItem
                fi.BaseFoodCategoryId = baseCategory
                baseUom = fi.GetRecommendedBaseUom
            End If

            ' The converter is built from the current control values, so the label follows unsaved
            ' edits.
            Dim uc As New UomConverter(foodItemId, baseCategory, formulaYield, containerFormulationUnits, milkSubstitution)
            Dim LabelText As String = ""

            LabelText &= Me.cboUOM.Text & " of the food item is equal to "
            LabelText &= uc.ConvertFoodItemQtyToBase(Me.nudQty.Value).ToString("0.##")
            LabelText &= "  " & baseUom & " of the base category."

            Me.lblUoMDesc.Text = LabelText

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The label also follows the quantity, unit, container quantity and milk substitution handlers
    ''' below.
    ''' </summary>
    Private Sub nudQty_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudQty.ValueChanged
        Try
            Me.RefreshUOMDescLabel()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboUOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUOM.SelectedIndexChanged
        'Bugzilla 9530 - Update labels when values change
        Try
            Me.RefreshUOMDescLabel()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub uneContainerFormulationUnits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneContainerFormulationUnits.TextChanged
        Try
            Me.RefreshUOMDescLabel()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboMilkSubstitution_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMilkSubstitution.SelectedIndexChanged
        Try
            Me.RefreshUOMDescLabel()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel closes the whole wizard with DialogResult.Cancel, not only this page.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mParent.DialogResult = System.Windows.Forms.DialogResult.Cancel
        mParent.Close()
    End Sub

End Class
