#Region " Compilation options "

Option Explicit On

#End Region
#Region " Imports "

Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Common.Enums
Imports System.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments

#End Region

''' <summary> 
''' Form used to enter the description of a distribution item. 
''' </summary> 
''' 
''' <remarks> 
''' 
''' </remarks> 
''' 
''' <history> 
'''  10/29/05   Interface Change: Matrix Management (Food 4)
'''	 02/23/2006 Interface Change: Food Category Format (Food 56)
'''  08/07/2009 R4.6 - Allowed for disabling of printing EBT Conversion Units
'''  10/01/2009 R4.7: Allowed for storing of EBT Unit Conversion
'''  10/22/2009 R4.7-Fixed the display of Unit UOM and defaulting of EBT Unit Conversion
'''  02/19/2010 R5.0 - Allowed for hiding of DDI, enabling of Service Site Redemption
'''  03/23/2010 R5.0 - Implemented CR7869 - Disabled DDI not visible if EBT is enabled
'''  03/05/2012 Interface Change: Enhancement of Min/Max Shipping Constraints (Food 1090)
''' </history>
Partial Public Class frmUpdateFoodDistributionItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' State Data 
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Cleared at the start of every Verify and filled with each failed rule.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mFormMode As FormModeTypeEnum
    Private mSelectedFoodDistributionItem As FoodDistributionItem
    Private mAvailSubCats As EbtSubCategories
    Private mCats As EbtCategories
    Private mIssuedUsedItems As EbtCategories
    ''' <summary>
    ''' Must be set before the form loads. Initialize, Load, Verify and OK all branch on it.
    ''' </summary>
    Public IsEBTEnabled As Boolean
    ''' <summary>
    ''' SelectedFoodItemIDs and LinkedFoodItemIDs may be Nothing; both are read only when an item is
    ''' being made inactive.
    ''' </summary>
    Private mSelectedFoodItemIDs As ItemPurchaseSizes
    Private mLinkedFoodItemIDs As ItemPurchaseSizes
    Private Const FormTitle As String = "Food Distribution Item"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Properties "
    ''' <summary>
    ''' Must be set before showing in Update mode, because Load dereferences it. After OK it holds
    ''' the object returned by the save.
    ''' </summary>
    Public Property SelectedFoodDistributionItem() As FoodDistributionItem
        Get
            Return (mSelectedFoodDistributionItem)
        End Get
        Set(ByVal value As FoodDistributionItem)
            mSelectedFoodDistributionItem = value
        End Set
    End Property

    Public Property SelectedFoodItemIDs() As ItemPurchaseSizes
        Get
            Return (mSelectedFoodItemIDs)
        End Get
        Set(ByVal value As ItemPurchaseSizes)
            mSelectedFoodItemIDs = value
        End Set
    End Property

    Public Property LinkedFoodItemIDs() As ItemPurchaseSizes
        Get
            Return (mLinkedFoodItemIDs)
        End Get
        Set(ByVal value As ItemPurchaseSizes)
            mLinkedFoodItemIDs = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before showing. Load treats every value other than Insert as an update.
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return (mFormMode)
        End Get
        Set(ByVal value As FormModeTypeEnum)
            mFormMode = value
        End Set
    End Property
#End Region

#Region " Methods "
    Private Sub Initialize()
        'Display Title
        Me.Text = FormTitle

        'Read and populate WIC Agency base food categories
        '(Base Food Categories only; used in ComboBox drop down list)
        Dim baseFoodCategories As New BaseFoodCategories
        Dim xmlBaseFoodCategories As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().GetAllBaseFoodCategories
        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
        objTranslator.fromXML(xmlBaseFoodCategories, CType(baseFoodCategories, DRALENIA.BPDS.BusinessObjectCollection))
        objTranslator = Nothing

        With Me.cboBaseFoodCategory
            ' A separate BindingContext keeps this combo's current position independent of other
            ' controls on the form. The index is reset to -1 because binding a DataSource selects
            ' the first item.
            .BindingContext = New BindingContext
            .DataSource = baseFoodCategories
            .DisplayMember = "Description"
            .ValueMember = "BaseFoodCategoryId"
            .SelectedIndex = -1 'Default nothing selected
        End With

        ' The False call loads every category for mCats. The True call's dataset backs both
        ' mAvailSubCats and mIssuedUsedItems, whose AssignedCatSubcats and IssuedCatSubcats tables
        ' drive the used and issued checks.
        If IsEBTEnabled Then
            'populate EBT cats and subcats
            Dim rData As dsFoodInstruments = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEbtCatSubcatDataset(False)
            Me.mCats = New EbtCategories(rData)

            'populate available subcategories available for assignment
            rData = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEbtCatSubcatDataset(True)
            Me.mAvailSubCats = New EbtSubCategories(rData)

            'populate used/issued subcategories
            Me.mIssuedUsedItems = New EbtCategories(rData)

            ' In update mode the item's own pair may be missing from the available list. Its row
            ' is copied from the full list into rData, and mAvailSubCats is rebuilt so the saved
            ' subcategory can still be selected.
            Me.mCats.Fill(Me.cboEbtCategory)
            Me.mAvailSubCats.Fill(Me.cboEbtSubcategory)
            If FormMode = FormModeTypeEnum.Update Then
                'successful fill of subcat control in update mode, so set filter
                Dim row As dsFoodInstruments.EbtCatSubcatsRow = Me.mAvailSubCats.DataSet.EbtCatSubcats.FindByCatSubcat(Me.SelectedFoodDistributionItem.FoodCategoryCd, Me.SelectedFoodDistributionItem.FoodSubcategoryCd)

                'if subcat not avail, export from mcats to avail
                If row Is Nothing Then
                    row = Me.mCats.DataSet.EbtCatSubcats.FindByCatSubcat(Me.SelectedFoodDistributionItem.FoodCategoryCd, Me.SelectedFoodDistributionItem.FoodSubcategoryCd)

                    rData.EbtCatSubcats.ImportRow(row)

                    Me.mAvailSubCats = New EbtSubCategories(rData)
                End If

                ' The filter uses whatever category Fill left selected. Load assigns the item's
                ' category afterwards, and cboEbtCategory_SelectedIndexChanged refilters the
                ' subcategories then.
                Me.mAvailSubCats.CatFilter = CType(Me.cboEbtCategory.SelectedValue, String)
                Me.mAvailSubCats.Fill(Me.cboEbtSubcategory)
            ElseIf FormMode = FormModeTypeEnum.Insert Then
                Me.cboEbtCategory.SelectedIndex = -1
                Me.cboEbtSubcategory.SelectedIndex = -1
            End If
        Else
            ' Without EBT the EBT controls stay disabled. Verify skips the EBT rules and OK saves
            ' empty codes.
            Me.umeEBTUnitConv.Enabled = False
            Me.cboEbtCategory.Enabled = False
            Me.cboEbtSubcategory.Enabled = False
            Me.lblEbtCat.Enabled = False
            Me.lblEbtSubcat.Enabled = False
            Me.lblCatSubCatUnits.Enabled = False
            Me.lblConvertsTo.Enabled = False
            Me.lblEBTUnitConv.Enabled = False
        End If
    End Sub

    ''' <summary> 
    ''' Performs form level verification on the food distribution item. 
    ''' </summary> 
    ''' 
    ''' <remarks> 
    ''' 
    ''' </remarks> 
    ''' 
    ''' <history> 
    ''' 10/29/05 Interface Change: Matrix Management (Food 4)
    '''	02/23/2006 Interface Change: Food Category Format (Food 56)
    ''' 08/07/2009 R4.6 - Allowed for disabling of printing EBT Conversion Units
    ''' </history>
    Private Sub Verify()
        Try
            Dim IdX As Integer

            'REQ-1288 EBT/MW Enhancement
            ' 09/30/2009 R4.7 Allow for storing of EBT Conversion Quantity
            mBrokenRules.Clear()

            'Remove any existing highlights.
            ClearHalo()

            If cboBaseFoodCategory.SelectedIndex = -1 Then
                'Base Food Category must be selected.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, _
                    mResourceManager.GetString(10041D). _
                    Replace("{Control Label}", lblDistributionItemID.Text), "", CStr(cboBaseFoodCategory.Tag))
            End If
            If IsEBTEnabled Then
                ' EBT category and subcategory are required only while their combos are enabled
                ' and the base category is not Milk. Combos locked by issuance or inactivity are
                ' skipped.
                If (((cboEbtCategory.Enabled And cboEbtCategory.SelectedIndex = -1) AndAlso (Not cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Milk))) Then
                    'EBT Category must be selected.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, _
                        mResourceManager.GetString(10041D). _
                        Replace("{Control Label}", lblEbtCat.Text), "", CStr(cboEbtCategory.Tag))
                End If
                If ((cboEbtSubcategory.Enabled And cboEbtSubcategory.SelectedIndex = -1) AndAlso (Not cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Milk)) Then
                    'EBT Subcategory must be selected.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, _
                        mResourceManager.GetString(10041D). _
                        Replace("{Control Label}", lblEbtSubcat.Text), "", CStr(cboEbtSubcategory.Tag))
                End If
                ' The uniqueness check runs only when the base category and EBT selections passed.
                ' A new item passes 0 as its ID, so a pair assigned to any stored item with a
                ' different ID is rejected.
                If mBrokenRules.Count = 0 Then
                    If mSelectedFoodDistributionItem Is Nothing Then
                        IdX = 0
                    Else
                        IdX = mSelectedFoodDistributionItem.DistributionItemId
                    End If
                    If Me.IsCatSubCatUsedElseWhere(CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String), IdX) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, _
                        mResourceManager.GetString(10375D). _
                        Replace("{Control Label}", lblEbtSubcat.Text), "", CStr(cboEbtSubcategory.Tag))
                    End If
                End If

            End If
            ' end REQ-1288

            If txtDescription.Text.Trim.Length = 0 Then
                'Description is required.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, _
                    mResourceManager.GetString(10032D). _
                    Replace("{Control Label}", lblDescription.Text), "", CStr(txtDescription.Tag))
            End If

            'Make sure that it is not used by any active food item before attempting to inactivate it
            Dim ItemPurchaseSizeUsedByActiveFoodItem As Boolean = False
            Dim activeFoodItemDescriptions As New Text.StringBuilder

            'Check each ItemPurchaseSize of SelectedFoodItemIDs property to see if its FoodItem is active
            If Me.FormMode = FormModeTypeEnum.Update AndAlso Not Me.chkIsActive.Checked Then
                If Not Me.SelectedFoodItemIDs Is Nothing AndAlso _
                   Me.SelectedFoodItemIDs.Count > 0 Then
                    For Each ipsItem As ItemPurchaseSize In Me.SelectedFoodItemIDs
                        Dim fi As FoodItem = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItem(ipsItem.FoodItemId)
                        'If this ItemPurchaseSize's FoodItem is active
                        If fi.IsActive Then
                            'Set the ItemPurchaseSizeUsedByActiveFoodItem flag to true and 
                            ItemPurchaseSizeUsedByActiveFoodItem = True
                            'append the active FoodItem's description textbuilder 
                            activeFoodItemDescriptions.Append(fi.Description)
                        End If
                    Next
                End If

                'Same validation for linked food item ids
                If Not Me.LinkedFoodItemIDs Is Nothing AndAlso _
                   Me.LinkedFoodItemIDs.Count > 0 Then
                    For Each ipsItem As ItemPurchaseSize In Me.LinkedFoodItemIDs
                        Dim fi As FoodItem = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItem(ipsItem.FoodItemId)
                        'If this ItemPurchaseSize's FoodItem is active
                        If fi.IsActive Then
                            'Set the ItemPurchaseSizeUsedByActiveFoodItem flag to true and 
                            ItemPurchaseSizeUsedByActiveFoodItem = True
                            'append the active FoodItem's description textbuilder 
                            activeFoodItemDescriptions.Append(fi.Description)
                        End If
                    Next
                End If
            End If

            If ItemPurchaseSizeUsedByActiveFoodItem Then
                ' This is reached only in Update mode, where SelectedFoodDistributionItem is set.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, _
                    "The food distribution item, " & Me.SelectedFoodDistributionItem.Description & ", cannot be inactivated because it is associated with at least one active food item through the Item Purchase Size dialog. Please disassociate the food distribution item from the following active food item(s) before attempting to inactivate it:" & vbCrLf & activeFoodItemDescriptions.ToString, "", "")
            End If

            'REQ-1064: the price is required if the Allow Direct Shipment checkbox is checked, and the DSPrice numeric control is enabled for input
            If (uneDSPrice.Value.ToString = "") And uneDSPrice.Enabled = True Then
                'DS Price is required.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, _
                    mResourceManager.GetString(10032D). _
                    Replace("{Control Label}", lblDSPrice.Text), "", CStr(uneDSPrice.Tag))
            End If

            If chkAllowSvcSiteRedemption.Checked Then
                'Check that the price allow service site redemption field is filled in and the value is greater than zero
                If (uneAllowSvcSiteRdmptnPrice.Value.ToString = "" OrElse uneAllowSvcSiteRdmptnPrice.Value.ToString <= "0.00") Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Info, "If the Allow Service Site Redemption check box is checked, the Current Price value must be greater than $0.00.", "", "")
                End If
            End If

            ' All rules are collected before a single FormVerificationException is raised, so
            ' every failure is reported at once.
            If mBrokenRules.Count > 0 Then
                'Throw broken business rules exceptions.
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary> 
    ''' Check to see if FDI is used by another food item 
    ''' </summary> 
    ''' 
    ''' <remarks> 
    ''' 
    ''' </remarks> 
    ''' 
    ''' <history> 
    '''	09/02/2009 REQ-1288: Check for used Cat/subcat assoc with other items
    ''' </history>
    '''
    Private Function IsCatSubCatUsedElseWhere(ByVal cat As String, ByVal subcat As String, ByVal distItemId As Integer) As Boolean
        ' Returns True only when the pair is assigned to a different DISTRIBUTIONITEMID. An empty
        ' table or any exception returns False; this includes the case where EBT data was never
        ' loaded because IsEBTEnabled is False.
        Dim _isUsed As Boolean = False

        Try
            If Me.mIssuedUsedItems.DataSet.AssignedCatSubcats.Rows.Count > 0 Then
                Dim foundRow As dsFoodInstruments.AssignedCatSubcatsRow
                foundRow = Me.mIssuedUsedItems.DataSet.AssignedCatSubcats.FindByFOODCATEGORYCDFOODSUBCATEGORYCD(cat, subcat)

                If Not foundRow Is Nothing Then
                    Dim di As Integer = CType(foundRow.Item("DISTRIBUTIONITEMID"), Integer)
                    If Not di = distItemId Then
                        'if Not already assoc, then
                        _isUsed = True
                    End If
                End If
            End If
        Catch ex As Exception
            'do nothing
        End Try

        Return _isUsed
    End Function

    ''' <summary> 
    ''' Check to see if the Cat/subcat has been issued to the FDI 
    ''' </summary> 
    ''' 
    ''' <remarks> 
    ''' 
    ''' </remarks> 
    ''' 
    ''' <history> 
    '''	09/02/2009 REQ-1288: Check for issued Cat/subcat
    ''' </history>
    '''
    Private Function IsDistIDCatSubCatIssuedTo(ByVal distItemId As Integer, ByVal cat As String, ByVal subcat As String) As Boolean
        ' Returns True when IssuedCatSubcats holds a row for this exact item, category and
        ' subcategory. An empty table or any exception returns False.
        Dim _isIssued As Boolean = False
        Try
            If Me.mIssuedUsedItems.DataSet.IssuedCatSubcats.Rows.Count > 0 Then
                Dim foundRow As dsFoodInstruments.IssuedCatSubcatsRow
                foundRow = Me.mIssuedUsedItems.DataSet.IssuedCatSubcats.FindByDISTRIBUTIONITEMIDFOODCATEGORYCDFOODSUBCATEGORYCD(distItemId, cat, subcat)

                If Not foundRow Is Nothing Then
                    _isIssued = True
                End If
            End If
        Catch ex As Exception
            'do nothing
        End Try

        Return _isIssued
    End Function

    ''' <summary>
    ''' This reads ItemPurchaseSize rows from the local cache and keeps those with this
    ''' DistributionItemId. It returns the FoodItem of the first match only, or Nothing when there
    ''' is none.
    ''' </summary>
    Public Function GetFoodItemFromDistributionItem(ByVal distributionItemId As Integer) As FoodItem
        Dim iPSs As ItemPurchaseSizes
        Dim filter As DRALENIA.BPDS.DataAccess.Filters
        Dim lrd As WIC.LocalCache.LocalReferenceData
        Dim tmpiPSs As ItemPurchaseSizes

        'Returns a food item or nothing if the food distribution item is not referenced by any item,
        'or if the only ItemPurchaseSize records are linked to the selected codeId
        tmpiPSs = New ItemPurchaseSizes
        lrd = New WIC.LocalCache.LocalReferenceData
        lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ItemPurchaseSize, WIC.FoodInstruments.Mapping.ItemPurchaseSizeMapping.GetMappings, tmpiPSs, Nothing, False)
        iPSs = New ItemPurchaseSizes
        filter = New DRALENIA.BPDS.DataAccess.Filters
        filter.Add(New DRALENIA.BPDS.DataAccess.Filter("DistributionItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, distributionItemId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        iPSs = CType(tmpiPSs.Search(filter), ItemPurchaseSizes)
        Dim fi As New FoodItem
        If iPSs.Count > 0 Then
            fi = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItem(iPSs(0).FoodItemId)
        Else
            fi = Nothing
        End If
        Return fi
    End Function

    'REQ-1064: Method to toggle check box controls according to the state of the base food category selection
    Private Sub ToggleCheckBoxControls(ByVal Enabled As Boolean)

        ' With an existing item, this restores its stored flags and prices. Otherwise it unchecks
        ' both options and zeroes both prices. The price editors are enabled after the Checked
        ' values are set, because their state follows the checkboxes.
        If Enabled And Not mSelectedFoodDistributionItem Is Nothing Then
            Me.chkAllowSvcSiteRedemption.Checked = Me.mSelectedFoodDistributionItem.AllowServiceSiteRedemption
            Me.uneAllowSvcSiteRdmptnPrice.Value = Me.mSelectedFoodDistributionItem.ServiceSiteRedemptionPrice
            Me.chkAllowDirectShipment.Checked = Me.mSelectedFoodDistributionItem.AllowDirectShip
            Me.uneDSPrice.Value = Me.mSelectedFoodDistributionItem.DSPrice

        Else
            Me.chkAllowDirectShipment.Checked = False
            Me.chkAllowSvcSiteRedemption.Checked = False
            Me.uneAllowSvcSiteRdmptnPrice.Value = 0
            Me.uneDSPrice.Value = 0
        End If

        'Toggle enable
        Me.chkAllowSvcSiteRedemption.Enabled = Enabled
        Me.uneAllowSvcSiteRdmptnPrice.Enabled = Me.chkAllowSvcSiteRedemption.Checked
        Me.chkAllowDirectShipment.Enabled = Enabled
        Me.uneDSPrice.Enabled = Me.chkAllowDirectShipment.Checked

    End Sub

#End Region

#Region " Control Event Handlers "

    Private Sub frmUpdateFoodDistributionItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Finally block restores the cursor even when loading fails.
        Me.Cursor = Cursors.WaitCursor

        'REQ-1064 Path is not hardcoded
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try
            'Set screen icon.
            Me.Icon = mResourceManager.GetIcon(4127D)

            ' Initialize binds the combos and must run before any mode defaults select values in
            ' them.
            Me.Initialize()

            ' Insert mode ends with Return and skips the update block. chkIsActive starts
            ' unchecked, so the EBT combos stay disabled until Active is checked.
            If Me.FormMode = FormModeTypeEnum.Insert Then 'Set screen defaults for add mode.
                Me.cboBaseFoodCategory.SelectedIndex = -1
                Me.txtDescription.Text = ""

                'REQ-1064
                Me.chkAllowDirectShipment.Enabled = False
                ToggleCheckBoxControls(False)
                Me.uneDSPrice.Value = False
                Me.uneDSPrice.Enabled = False

                Me.cboBaseFoodCategory.Focus()
                If IsEBTEnabled Then
                    Me.cboEbtCategory.SelectedIndex = -1
                    Me.cboEbtSubcategory.SelectedIndex = -1
                    Me.umeEBTUnitConv.Value = CDbl(1)
                    Me.lblCatSubCatUnits.Text = ""
                    If Me.chkIsActive.Checked Then
                        Me.cboEbtCategory.Enabled = True
                        Me.cboEbtSubcategory.Enabled = True
                        Me.lblEbtCat.Enabled = True
                        Me.lblEbtSubcat.Enabled = True
                    Else
                        Me.cboEbtCategory.Enabled = False
                        Me.cboEbtSubcategory.Enabled = False
                        Me.lblEbtCat.Enabled = False
                        Me.lblEbtSubcat.Enabled = False
                    End If
                End If
                Return
            End If 'Set screen defaults for update mode below.


            ' Setting these values raises cboBaseFoodCategory_SelectedIndexChanged and
            ' chkIsActive_CheckedChanged before the EBT values below are assigned. The EBT block
            ' at the end recomputes the combo enabled state, so it must stay after these lines.
            Me.cboBaseFoodCategory.SelectedValue = Me.mSelectedFoodDistributionItem.BaseFoodCategoryId
            Me.txtDescription.Text = Me.mSelectedFoodDistributionItem.Description
            Me.chkIsActive.Checked = Me.mSelectedFoodDistributionItem.IsActive

            'REQ-1064
            'the objective of the following code is to enable the Allow Direct Shipment controls depending
            'on the food item's food category rule
            'get the food item based on the distribution item id of the selected food distribution item in the main screen's TreeView
            Dim selectedFoodItem As FoodItem = Me.GetFoodItemFromDistributionItem(mSelectedFoodDistributionItem.DistributionItemId)

            'if the base food category is formula and there is an associated food item
            If (mSelectedFoodDistributionItem.BaseFoodCategoryId = Enums.BaseFoodCategory.Formula) AndAlso (Not selectedFoodItem Is Nothing) Then

                'enable controls
                Me.ToggleCheckBoxControls(True)

                'Check rule code
                'Based on the food item rule code, either allow or deny direct shipment
                If selectedFoodItem.DistributionRuleCode = DistRule.Rule4 Then

                    Me.chkAllowDirectShipment.Enabled = True
                    Me.chkAllowDirectShipment.Checked = Me.mSelectedFoodDistributionItem.AllowDirectShip

                    If Me.mSelectedFoodDistributionItem.AllowDirectShip Then
                        Me.uneDSPrice.Value = Me.mSelectedFoodDistributionItem.DSPrice
                        Me.uneDSPrice.Enabled = True
                    Else
                        Me.uneDSPrice.Value = 0
                        Me.uneDSPrice.Enabled = False
                    End If

                Else
                    'otherwise do not allow direct shipment
                    Me.chkAllowDirectShipment.Checked = False
                    Me.chkAllowDirectShipment.Enabled = False
                    Me.uneDSPrice.Value = 0
                    Me.uneDSPrice.Enabled = False

                End If

            End If

            If IsEBTEnabled Then
                ' An empty FoodCategoryCd means the item has no EBT pair. It shows no selection
                ' and a conversion of 1.
                If Not Me.mSelectedFoodDistributionItem.FoodCategoryCd.Trim = String.Empty Then
                    Me.cboEbtCategory.SelectedValue = mSelectedFoodDistributionItem.FoodCategoryCd
                    Me.cboEbtSubcategory.SelectedValue = mSelectedFoodDistributionItem.FoodSubcategoryCd
                    Me.umeEBTUnitConv.Value = CDec(Me.mSelectedFoodDistributionItem.EBTCatSubCatUnitConversion)
                    Me.lblCatSubCatUnits.Text = mCats.GetCatSubCatUOM(Me.mSelectedFoodDistributionItem.FoodCategoryCd, Me.mSelectedFoodDistributionItem.FoodSubcategoryCd)
                Else
                    Me.cboEbtCategory.SelectedIndex = -1
                    Me.cboEbtSubcategory.SelectedIndex = -1
                    Me.umeEBTUnitConv.Value = CDbl(1)
                    Me.lblCatSubCatUnits.Text = ""
                End If

                'REQ-1288
                Dim IsSelectedEBTCatSubCatIssuedTo As Boolean = False
                If (Not Me.cboEbtSubcategory.SelectedIndex = -1) AndAlso _
                    (Not Me.cboEbtSubcategory.SelectedIndex = -1) Then
                    IsSelectedEBTCatSubCatIssuedTo = Me.IsDistIDCatSubCatIssuedTo(mSelectedFoodDistributionItem.DistributionItemId, CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String))
                End If

                ' The EBT combos are editable only for an active item whose pair has not been
                ' issued to it. An issued pair is locked.
                If Me.chkIsActive.Checked AndAlso _
                    Not IsSelectedEBTCatSubCatIssuedTo Then
                    Me.cboEbtCategory.Enabled = True
                    Me.cboEbtSubcategory.Enabled = True
                    Me.lblEbtCat.Enabled = True
                    Me.lblEbtSubcat.Enabled = True
                Else
                    Me.cboEbtCategory.Enabled = False
                    Me.cboEbtSubcategory.Enabled = False
                    Me.lblEbtCat.Enabled = False
                    Me.lblEbtSubcat.Enabled = False
                End If
            End If
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary> 
    ''' Handles the OK button click event. 
    ''' </summary> 
    ''' 
    ''' <remarks> 
    ''' 
    ''' </remarks> 
    ''' 
    ''' <history> 
    ''' 10/29/05 Interface Change: Matrix Management (Food 4)
    '''	02/23/2006 Interface Change: Food Category Format (Food 56)
    ''' 08/07/2009 R4.6 - Allowed for disabling of printing EBT Conversion Units
    ''' 09/30/2009 REQ-1288: Allow for EBT Categories (R4.7)
    ''' 10/22/2009 R4.7-Fixed the display of Unit UOM and defaulting of EBT Unit Conversion
    ''' 03/05/2012 Interface Change: Enhancement of Min/Max Shipping Constraints (Food 1090)
    ''' </history>
    '''
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Verify throws on any broken rule. The catch reports it and DialogResult is never
            ' set, so the dialog stays open for correction.
            Me.Verify()

            If mSelectedFoodDistributionItem Is Nothing Then
                mSelectedFoodDistributionItem = New FoodDistributionItem
            End If

            'Copy state data to business object.
            'REQ-1288
            mSelectedFoodDistributionItem.BaseFoodCategoryId = CStr(cboBaseFoodCategory.SelectedValue)
            mSelectedFoodDistributionItem.Description = txtDescription.Text
            mSelectedFoodDistributionItem.BaseFoodCategoryName = cboBaseFoodCategory.Text

            'REQ-1064
            mSelectedFoodDistributionItem.AllowDirectShip = chkAllowDirectShipment.Checked
            mSelectedFoodDistributionItem.AllowServiceSiteRedemption = chkAllowSvcSiteRedemption.Checked
            ' Disabled price editors hold 0, so a disallowed option is saved with a price of 0.
            mSelectedFoodDistributionItem.DSPrice = CDec(uneDSPrice.Value)
            mSelectedFoodDistributionItem.ServiceSiteRedemptionPrice = CDec(uneAllowSvcSiteRdmptnPrice.Value)

            If IsEBTEnabled Then
                mSelectedFoodDistributionItem.FoodCategoryCd = CStr(cboEbtCategory.SelectedValue)
                mSelectedFoodDistributionItem.FoodSubcategoryCd = CStr(cboEbtSubcategory.SelectedValue)
                mSelectedFoodDistributionItem.FoodSubcategoryDisplay = mAvailSubCats.GetSubcatDesc(mSelectedFoodDistributionItem.FoodCategoryCd, mSelectedFoodDistributionItem.FoodSubcategoryCd)
                ' CInt requires the category code to be numeric.
                mSelectedFoodDistributionItem.FoodCategoryDisplay = mCats.GetText(CInt(mSelectedFoodDistributionItem.FoodCategoryCd))
                ' Category code "19" always stores a conversion of 0.01. For any other category an
                ' empty or zero entry is stored as 1; for example, entering 0 saves 1.
                If mSelectedFoodDistributionItem.FoodCategoryCd = "19" Then
                    Me.umeEBTUnitConv.Value = 0.01
                ElseIf Me.umeEBTUnitConv.Value Is DBNull.Value OrElse (Me.umeEBTUnitConv.Value = CDbl(0)) Then
                    Me.umeEBTUnitConv.Value = CDbl(1)
                End If
                mSelectedFoodDistributionItem.EBTCatSubCatUnitConversion = CDec(Me.umeEBTUnitConv.Value)
            Else
                ' Without EBT, the codes are saved empty and the conversion as 1.
                mSelectedFoodDistributionItem.FoodCategoryCd = String.Empty
                mSelectedFoodDistributionItem.FoodSubcategoryCd = String.Empty
                mSelectedFoodDistributionItem.FoodCategoryDisplay = String.Empty
                mSelectedFoodDistributionItem.FoodSubcategoryDisplay = String.Empty
                mSelectedFoodDistributionItem.EBTCatSubCatUnitConversion = 1
            End If

            mSelectedFoodDistributionItem.IsActive = chkIsActive.Checked

            'Convert business object to XML.

            Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
            Dim xmlFoodDistributionItem As String = String.Empty

            objTranslator.toXML(mSelectedFoodDistributionItem, xmlFoodDistributionItem)

            'Update FoodDistributionItem.
            Dim objFoodInstrumentManager As New WIC.Vendor.VendorManager
            ' The service's returned XML replaces the object, so the caller sees the stored state,
            ' including any ID the save assigned.
            xmlFoodDistributionItem = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveFoodDistributionItem(xmlFoodDistributionItem)

            'Reset mSelectedFoodDistributionItem to object returned by SaveFoodDistributionItem( ).
            mSelectedFoodDistributionItem = New FoodDistributionItem
            objTranslator.fromXML(xmlFoodDistributionItem, CType(mSelectedFoodDistributionItem, DRALENIA.BPDS.BusinessObject))
            ' If either code comes back empty, all four EBT fields are cleared together, so the
            ' caller never sees half a category/subcategory pair.
            If mSelectedFoodDistributionItem.FoodCategoryCd = "" Or mSelectedFoodDistributionItem.FoodSubcategoryCd = "" Then
                mSelectedFoodDistributionItem.FoodCategoryCd = ""
                mSelectedFoodDistributionItem.FoodSubcategoryCd = ""
                mSelectedFoodDistributionItem.FoodCategoryDisplay = ""
                mSelectedFoodDistributionItem.FoodSubcategoryDisplay = ""
            End If

            'Close screen.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            If Not mSelectedFoodDistributionItem Is Nothing Then
                'Reset mSelectedFoodDistributionItem.
                mSelectedFoodDistributionItem.Description = mSelectedFoodDistributionItem.Description
            End If

        Catch Ex As Exception

            HandleException(Ex, Me.Text)

        End Try

    End Sub

    ''' <summary> 
    ''' When a new category is selected, the list of subcategories must be reloaded 
    ''' </summary> 
    ''' 
    ''' <remarks> 
    ''' 
    ''' </remarks> 
    ''' 
    ''' <history> 
    ''' 09/2/2009: REQ-1288 R4.7 EBT Enhancement
    '''            Created 
    ''' </history>
    '''
    Private Sub cboEbtCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEbtCategory.SelectedIndexChanged
        Try
            ' Only a String value is used as the filter. Any other value type, such as one seen
            ' while the list is being bound, is ignored.
            If Not Me.cboEbtCategory.SelectedIndex = -1 Then
                Dim _typeName As String = Me.cboEbtCategory.SelectedValue.GetType.ToString.ToLower
                If Me.cboEbtCategory.SelectedValue.GetType.ToString.ToLower = "system.string" Then
                    Me.mAvailSubCats.CatFilter = CType(Me.cboEbtCategory.SelectedValue, String)
                    Me.mAvailSubCats.Fill(Me.cboEbtSubcategory)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary> 
    ''' check if the is valid to activate 
    ''' </summary> 
    ''' 
    ''' <remarks> 
    ''' 
    ''' </remarks> 
    ''' 
    ''' <history> 
    ''' 09/2/2009: REQ-1288 R4.7 EBT Enhancement
    '''            Created 
    ''' </history>
    '''
    Private Sub chkIsActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsActive.CheckedChanged

        ' Nothing here runs unless IsEBTEnabled is set.
        Try
            Dim distItemId As Integer = 0
            If Not mSelectedFoodDistributionItem Is Nothing Then distItemId = mSelectedFoodDistributionItem.DistributionItemId
            If Me.IsEBTEnabled Then
                If chkIsActive.Checked Then
                    'Checking Food Distribution Item active status.
                    If (Not Me.cboEbtSubcategory.SelectedIndex = -1) AndAlso _
                        (Not Me.cboEbtSubcategory.SelectedIndex = -1) Then

                        ' Both flags are recomputed in every branch. Neither issued nor used
                        ' elsewhere leaves the pair editable. Issued to this item only locks the
                        ' pair. Used elsewhere only clears and unlocks it. Issued and used
                        ' elsewhere blocks reactivation.
                        If Not Me.IsDistIDCatSubCatIssuedTo(distItemId, CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String)) AndAlso Not Me.IsCatSubCatUsedElseWhere(CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String), distItemId) Then
                            Me.cboEbtCategory.Enabled = True
                            Me.cboEbtSubcategory.Enabled = True
                            Me.lblEbtCat.Enabled = True
                            Me.lblEbtSubcat.Enabled = True
                        ElseIf Me.IsDistIDCatSubCatIssuedTo(distItemId, CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String)) AndAlso Not Me.IsCatSubCatUsedElseWhere(CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String), distItemId) Then
                            Me.cboEbtCategory.Enabled = False
                            Me.cboEbtSubcategory.Enabled = False
                            Me.lblEbtCat.Enabled = False
                            Me.lblEbtSubcat.Enabled = False
                        ElseIf Not Me.IsDistIDCatSubCatIssuedTo(distItemId, CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String)) AndAlso Me.IsCatSubCatUsedElseWhere(CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String), distItemId) Then
                            Me.cboEbtCategory.Enabled = True
                            Me.cboEbtSubcategory.Enabled = True
                            Me.lblEbtCat.Enabled = True
                            Me.lblEbtSubcat.Enabled = True
                            Me.cboEbtSubcategory.SelectedIndex = -1
                            Me.cboEbtCategory.SelectedIndex = -1
                            Me.cboEbtSubcategory.SelectedIndex = -1
                            Me.cboEbtCategory.SelectedIndex = -1
                            ' The category was just cleared, so the filter is built from an empty
                            ' selection.
                            Me.mAvailSubCats.CatFilter = CType(Me.cboEbtCategory.SelectedValue, String)
                            Me.mAvailSubCats.Fill(Me.cboEbtSubcategory)
                        ElseIf Me.IsDistIDCatSubCatIssuedTo(distItemId, CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String)) AndAlso Me.IsCatSubCatUsedElseWhere(CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String), distItemId) Then
                            MsgBox("Unable to Reactivate Distribution Item: Category/Sub-Category has been issued to and is already in use.", MsgBoxStyle.Exclamation, FormTitle)
                            ' Unchecking re-raises CheckedChanged. The deactivation branch then
                            ' runs and locks the pair, because it is issued to this item.
                            Me.chkIsActive.Checked = False
                        End If
                    Else
                        ' With no pair selected, activating unlocks the combos with nothing
                        ' chosen.
                        Me.cboEbtCategory.Enabled = True
                        Me.cboEbtSubcategory.Enabled = True
                        Me.lblEbtCat.Enabled = True
                        Me.lblEbtSubcat.Enabled = True
                        Me.cboEbtSubcategory.SelectedIndex = -1
                        Me.cboEbtCategory.SelectedIndex = -1
                        Me.cboEbtSubcategory.SelectedIndex = -1
                        Me.cboEbtCategory.SelectedIndex = -1
                        Me.mAvailSubCats.CatFilter = CType(Me.cboEbtCategory.SelectedValue, String)
                        Me.mAvailSubCats.Fill(Me.cboEbtSubcategory)
                    End If
                Else
                    'Checking Food Distrubution Item in active status
                    If (Not Me.cboEbtSubcategory.SelectedIndex = -1) AndAlso _
                        (Not Me.cboEbtSubcategory.SelectedIndex = -1) Then
                        ' On deactivation, a pair issued to this item is kept but locked. Any
                        ' other pair is cleared.
                        If Me.IsDistIDCatSubCatIssuedTo(distItemId, CType(Me.cboEbtCategory.SelectedValue, String), CType(Me.cboEbtSubcategory.SelectedValue, String)) Then
                            Me.cboEbtCategory.Enabled = False
                            Me.cboEbtSubcategory.Enabled = False
                            Me.lblEbtCat.Enabled = False
                            Me.lblEbtSubcat.Enabled = False
                        Else
                            Me.cboEbtCategory.Enabled = False
                            Me.cboEbtSubcategory.Enabled = False
                            Me.lblEbtCat.Enabled = False
                            Me.lblEbtSubcat.Enabled = False
                            Me.cboEbtSubcategory.SelectedIndex = -1
                            Me.cboEbtCategory.SelectedIndex = -1
                            Me.cboEbtSubcategory.SelectedIndex = -1
                            Me.cboEbtCategory.SelectedIndex = -1
                        End If
                    Else
                        'if not EBT cat and subcat, then disable cat and subcat controls
                        Me.cboEbtCategory.Enabled = False
                        Me.cboEbtSubcategory.Enabled = False
                        Me.lblEbtCat.Enabled = False
                        Me.lblEbtSubcat.Enabled = False
                        Me.cboEbtSubcategory.SelectedIndex = -1
                        Me.cboEbtCategory.SelectedIndex = -1
                        Me.cboEbtSubcategory.SelectedIndex = -1
                        Me.cboEbtCategory.SelectedIndex = -1
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    'REQ-1064
    Private Sub chkAllowDirectShipment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowDirectShipment.CheckedChanged
        Try

            ' Unchecking zeroes the price, so 0 is saved and Verify skips the disabled editor.
            If chkAllowDirectShipment.Checked Then
                'Enable the DS numeric control
                Me.uneDSPrice.Enabled = True
            Else
                Me.uneDSPrice.Value = 0
                Me.uneDSPrice.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    'REQ-1064
    Private Sub chkAllowSvcSiteRedemption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowSvcSiteRedemption.CheckedChanged

        Try
            ' A disabled redemption price is reset to 0, so it is saved as 0.
            Me.uneAllowSvcSiteRdmptnPrice.Enabled = chkAllowSvcSiteRedemption.Checked
            If Me.uneAllowSvcSiteRdmptnPrice.Enabled = False Then Me.uneAllowSvcSiteRdmptnPrice.Value = 0
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    'REQ-1064
    Private Sub cboBaseFoodCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBaseFoodCategory.SelectedIndexChanged
        ' SelectedValue is Nothing with no selection, so clearing the combo leaves the shipment
        ' options untouched. Formula enables both shipment and redemption options; any other
        ' category clears and disables them.
        If TypeOf Me.cboBaseFoodCategory.SelectedValue Is String Then
            If Me.cboBaseFoodCategory.SelectedValue = Enums.BaseFoodCategory.Formula Then
                ToggleCheckBoxControls(True)
            Else
                ToggleCheckBoxControls(False)
            End If

        End If
    End Sub


#End Region

End Class
