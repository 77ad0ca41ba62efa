' Lets the user pick one food item to add to a participant's food prescription, using a category
' combo box and a tree of eligible items. On load the combo is bound to the categories that are
' valid for the calculator input, formula quantity and baby-food flag. Picking a category, having
' one preselected or having only one category rebuilds the tree through LoadFoods. Each food item
' node holds a FoodItemCalculator2 in its Tag, and Verify requires such a node to be selected and
' copies its calculator into mFoodItemCalculator for the public properties. For the Formula
' category, compliance buys group items by formulation and provider, while other buys open a
' separate formula dialog whose choice completes this form at once.
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache.Dictionary
Imports WIC.Common.Enums
Imports WIC.FoodInstruments.dsuspGetFoodItemLimitInfo
Imports WIC.Participant
Imports System.Linq
Imports WIC.Utilities.Config
Imports DRALENIA.BPDS.Security

''' <summary>
''' The results are read through the read-only properties, which are only meaningful after Verify
''' has succeeded and the dialog has ended with OK.
''' </summary>
Public Class frmFoodPrescriptionAddItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' An empty string means no category was preselected, and LoadCategories then falls back to
    ''' auto-selecting a lone category.
    ''' </summary>
    Private mPreSelectedbaseFoodCategoryId As String = ""
    Private mParticipant As Participant.Participant
    Private mIsComplianceBuy As Boolean = False
    Private mCalcInput As CalculatorInputData
    ''' <summary>
    ''' Gives LoadFoods and the compliance-buy tree builder the FoodItem and FoodItemFormula details
    ''' (dates, sort order, source, formulation) for each FOODITEMID.
    ''' </summary>
    Private mFoodInfo As New FoodInfo
    'NOTE: below is NOT use a calculator, it is used to get info at the NODES
    Private mFoodItemCalculator As FoodItemCalculator2
    Private Const NoFoodCategorySelected As String = "No Food Category Selected"
    Private Const conFoodCategoryTitle As String = "Food Entry List Items"
    Private Const conNoFoodCategoryTitle As String = "No Food Category Selected"

    ''' <summary>
    ''' -1 means the formula dialog has not supplied a quantity, so InitialQty defers to the
    ''' selected calculator.
    ''' </summary>
    Private mInitialQty As Decimal = -1
    ''' <summary>
    ''' Passed unchanged into the category query, every FoodItemCalculator2 and the formula dialog,
    ''' so all of them judge eligibility against the same formula amount.
    ''' </summary>
    Private mFormulaQty As Decimal
    Private mHasBabyFood As Boolean
    ''' <summary>
    ''' Set only when the formula dialog path completes, so it stays Nothing for every other
    ''' selection.
    ''' </summary>
    Private mSpecRx As SpecialRXInfo

    Public ReadOnly Property FoodItemCalculator() As FoodItemCalculator2
        Get
            Return mFoodItemCalculator
        End Get
    End Property

    ''' <summary>
    ''' A quantity chosen in the formula dialog overrides the calculator's own initial quantity.
    ''' Otherwise this needs Verify to have set mFoodItemCalculator first.
    ''' </summary>
    Public ReadOnly Property InitialQty() As Decimal
        Get
            If mInitialQty < 0 Then
                Return mFoodItemCalculator.InitialQty
            Else
                Return mInitialQty
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads straight from the calculator that Verify took from the selected node, so it needs a
    ''' successful Verify first.
    ''' </summary>
    Public ReadOnly Property MaxQty() As Decimal
        Get
            Return mFoodItemCalculator.MaxQty
        End Get
    End Property

    Public ReadOnly Property SpecRx() As SpecialRXInfo
        Get
            Return mSpecRx
        End Get
    End Property

    Public Sub New(ByVal participant As Participant.Participant, _
       ByVal ci As CalculatorInputData, ByVal formulaQty As Decimal, _
        ByVal HasBabyFood As Boolean, Optional ByVal selectedbaseFoodCategoryId As String = "", Optional ByVal isComplianceBuy As Boolean = False)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Only stores the arguments; all loading waits for the Load event, so nothing here touches
        ' the controls' data.
        mPreSelectedbaseFoodCategoryId = selectedbaseFoodCategoryId
        mParticipant = participant
        mFormulaQty = formulaQty
        mHasBabyFood = HasBabyFood
        mIsComplianceBuy = isComplianceBuy
        mCalcInput = ci
    End Sub

    Private Sub frmFoodPrescriptionAddItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
            ' The three images must stay in this order, because the TreeImages values and the
            ' literal 2 in Verify index into this list.
            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.PrescribeFoods)

            tvFoodItems.HideSelection = False
            Dim trvImageList As New ImageList()
            trvImageList.Images.Add(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.SearchResult))
            trvImageList.Images.Add(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.MILKSUBSTITUTE))
            trvImageList.Images.Add(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.DESSERTGIFT))
            tvFoodItems.ImageList = trvImageList

            ' Runs last, so the image list is already attached when LoadFoods assigns image
            ' indexes to the nodes.
            LoadCategories()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub LoadCategories()

        Try
            'RemoveHandler
            RemoveHandler cboBaseFoodCategories.SelectedIndexChanged, AddressOf cboBaseFoodCategories_SelectedIndexChanged

            Dim myBaseFoodCategories As BaseFoodCategories
            myBaseFoodCategories = mCalcInput.GetMyValidBaseFoodCategories(mFormulaQty, mHasBabyFood)
            cboBaseFoodCategories.DataSource = New BindingSource(myBaseFoodCategories, Nothing)
            cboBaseFoodCategories.DisplayMember = "Description"
            cboBaseFoodCategories.ValueMember = "BaseFoodCategoryId"

            ' A preselected id always wins, even when several categories are available.
            If mPreSelectedbaseFoodCategoryId <> "" Then
                ' funny behavior here

                cboBaseFoodCategories.SelectedValue = mPreSelectedbaseFoodCategoryId
                LoadFoods()
            Else
                'removed 11-1-2010 because with formula in book cboBaseFoodCategory.Items.Count is 2, but book just has a formula item, no other items
                If cboBaseFoodCategories.Items.Count = 1 Then
                    ' With exactly one category there is nothing to choose, so it is selected and
                    ' its foods are loaded without user action.
                    cboBaseFoodCategories.SelectedIndex = 0
                    LoadFoods()
                Else
                    cboBaseFoodCategories.SelectedIndex = -1
                    ' With no category chosen, the tree shows a disabled, italic placeholder.
                    ' LoadFoods later restores the regular font and enables the tree.
                    tvFoodItems.Nodes.Add(New TreeNode(NoFoodCategorySelected))

                    Dim f As Font
                    f = tvFoodItems.Font
                    tvFoodItems.Font = New System.Drawing.Font(f, Drawing.FontStyle.Italic)

                    tvFoodItems.Enabled = False
                End If

            End If
        Finally
            'AddHandler
            AddHandler cboBaseFoodCategories.SelectedIndexChanged, AddressOf cboBaseFoodCategories_SelectedIndexChanged
        End Try
    End Sub

    Private Sub cboBaseFoodCategories_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBaseFoodCategories.SelectedIndexChanged
        Try
            Me.Cursor = Cursors.WaitCursor
            LoadFoods()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Builds the tree for the current category in three passes. First it keeps the limit rows
    ''' whose food is in date and has a positive quantity. Then it orders the survivors by
    ''' SortOrder. Finally it adds nodes in one of three layouts.
    ''' </summary>
    Private Sub LoadFoods()
        ' get foods

        Dim baseFoodCategoryId As String = CType(cboBaseFoodCategories.SelectedValue, String)

        Dim mfoodLimitsRow As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsDataTable
        mfoodLimitsRow = mCalcInput.FilterLimits(baseFoodCategoryId)

        'KEY = FoodItemId     VALUE= Calculator
        Dim dicOfCalculatorForListView As New Dictionary(Of Integer, FoodItemCalculator2)
        Dim dicOfCalculatorForSort As New Dictionary(Of Integer, FoodItemCalculator2)
        Dim sdicFoodItems As New List(Of KeyValuePair(Of Integer, Integer))

        Dim fic As FoodItemCalculator2
        Dim fi As FoodItem

        For Each m As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsRow In mfoodLimitsRow
            fi = New FoodItem
            fi = mFoodInfo.GetFoodItem(m.FOODITEMID)
            ' Both bounds are inclusive and compare only the date part, so an item that expires on
            ' the target day is still offered.
            If mCalcInput.targetDate >= fi.EffectiveDate.Date And mCalcInput.targetDate <= fi.ExpirationDate.Date Then
            Else
                'only add the food to the collection of foods if it is within the date range
                Continue For
            End If

            fic = New FoodItemCalculator2(mCalcInput, m, mFormulaQty, mHasBabyFood)

            ' An item stays when either limit is positive. For example, MaxQty 0 with MaxRX 2 is
            ' kept, but both at 0 drops it.
            If fic.MaxQty > 0 Or fic.MaxRX > 0 Then 'this value must be greater than zero OR HAVE an RX > 0
                'only add the food to the collection of foods if it is non-zero
                sdicFoodItems.Add(New KeyValuePair(Of Integer, Integer)(fi.SortOrder, m.FOODITEMID))
                ' Each FOODITEMID may appear only once in the filtered rows, because
                ' Dictionary.Add throws on a repeated key.
                dicOfCalculatorForSort.Add(m.FOODITEMID, fic)
            End If

        Next

        If sdicFoodItems.Count > 0 Then

            ' OrderBy is stable, so items with the same SortOrder keep their row order. For
            ' example, sort orders 30, 10 and 20 for items A, B and C fill the dictionary as B, C,
            ' A.
            For Each sortedPair As KeyValuePair(Of Integer, Integer) In sdicFoodItems.OrderBy(Function(p) p.Key)
                Dim foodItemId As Integer = sortedPair.Value
                Dim fic2 As FoodItemCalculator2 = Nothing
                If dicOfCalculatorForSort.TryGetValue(foodItemId, fic2) Then
                    dicOfCalculatorForListView.Add(foodItemId, fic2)
                End If
            Next
        End If

        tvFoodItems.Font = New System.Drawing.Font(Me.tvFoodItems.Font, System.Drawing.FontStyle.Regular)

        tvFoodItems.Enabled = True

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim baseFoodCategoryCd As String = CStr(cboBaseFoodCategories.SelectedValue)
            ' Clearing here guarantees that the root node built below is Nodes(0), which
            ' NodeExists and the placeholder code rely on.
            tvFoodItems.Nodes.Clear()
            Dim n As TreeNode
            If dicOfCalculatorForListView.Keys.Count > 0 Then

                If baseFoodCategoryCd <> WIC.Common.Enums.BaseFoodCategory.Formula Then

                    n = tvFoodItems.Nodes.Add(conFoodCategoryTitle)
                    tvFoodItems.SelectedNode = tvFoodItems.Nodes(0)
                    tvFoodItems.Nodes(0).ImageIndex = TreeImages.RootNode

                    ' The integer keys are turned into strings by the loop variable and back by
                    ' CInt to look up each calculator.
                    For Each key As String In dicOfCalculatorForListView.Keys
                        Dim treeNode As New TreeNode(dicOfCalculatorForListView(CInt(key)).Description)
                        treeNode.ImageIndex = TreeImages.FoodItem
                        treeNode.SelectedImageIndex = treeNode.ImageIndex
                        treeNode.Tag = dicOfCalculatorForListView(CInt(key))
                        n.Nodes.Add(treeNode)
                    Next

                    n = Nothing
                Else

                    If mIsComplianceBuy Then
                        TreeAddFormulaIsComlianceBuy(dicOfCalculatorForListView)
                    Else
                        TreeAddFormulaNotComlianceBuy(dicOfCalculatorForListView)

                        ' When the formula dialog has completed the selection, the form's
                        ' DialogResult is already OK. Stopping here skips reselecting nodes, while
                        ' Finally still expands the root.
                        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then Exit Sub

                    End If

                End If


            Else
                tvFoodItems.Nodes.Add(NoFoodCategorySelected)
                tvFoodItems.Nodes(0).ImageIndex = 0
                tvFoodItems.Nodes(0).SelectedImageIndex = 0

                tvFoodItems.SelectedNode = tvFoodItems.Nodes(0)
            End If
            ' When the selected node has exactly one child, that child is selected, so a lone food
            ' item can be accepted with OK straight away.
            If tvFoodItems.SelectedNode.Nodes.Count = 1 Then
                tvFoodItems.SelectedNode = tvFoodItems.SelectedNode.Nodes(0)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If tvFoodItems.Nodes.Count > 0 Then tvFoodItems.Nodes(0).Expand()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Groups formula items under subcategory nodes named "formulation-provider". Items with the
    ''' same pair share one subcategory, and each leaf still carries its own calculator in Tag.
    ''' </summary>
    Private Sub TreeAddFormulaIsComlianceBuy(ByVal dicFIC As Dictionary(Of Integer, FoodItemCalculator2))

        Dim n As TreeNode
        Dim n2 As TreeNode
        Dim foodItemFormula As FoodItemFormula

        n = tvFoodItems.Nodes.Add(conFoodCategoryTitle)
        tvFoodItems.SelectedNode = tvFoodItems.Nodes(0)
        tvFoodItems.Nodes(0).ImageIndex = TreeImages.RootNode

        For Each key As Integer In dicFIC.Keys
            foodItemFormula = mFoodInfo.GetFoodItemFormula(key)

            Dim sourceDescription As String = GetListItemDescription(DictionaryCategoryEnum.FormulaProvider, foodItemFormula.SourceCode, False)
            Dim formulaDescription As String = GetListItemDescription(DictionaryCategoryEnum.Formulation, foodItemFormula.FormulationBase, False)
            'MRS:8380 Formatted as BO, BM, PI, SL
            Dim treeNode As New TreeNode(formulaDescription & "-" & sourceDescription)

            treeNode.ImageIndex = TreeImages.SubCat
            treeNode.SelectedImageIndex = TreeImages.SubCat

            Dim nodeExistingIndex As Integer
            ' Returns -1 for the first item of a pair, which makes a new subcategory. Later items
            ' with the same text, for example a second "A-B", join the existing node.
            nodeExistingIndex = NodeExists(treeNode.Text)

            n2 = New TreeNode(dicFIC(key).Description)

            'To prevent sub categories with the same name, Add FoodItemCalculator to the treeNode 
            n2.Tag = dicFIC(key)
            n2.ImageIndex = TreeImages.FoodItem
            n2.SelectedImageIndex = n2.ImageIndex

            If nodeExistingIndex >= 0 Then
                'Exists, add to existing node
                tvFoodItems.Nodes(0).Nodes(nodeExistingIndex).Nodes.Add(n2)
            Else
                'Not exists, add to group node and add  new Subcategory
                treeNode.Nodes.Add(n2)
                n.Nodes.Add(treeNode)
            End If

        Next
        n = Nothing

    End Sub

    ''' <summary>
    ''' Delegates the choice to frmFoodPrescriptionSelectFormula. Only a dialog result of OK whose
    ''' FoodItemID is one of the eligible calculators is accepted; anything else leaves the
    ''' placeholder node.
    ''' </summary>
    Private Sub TreeAddFormulaNotComlianceBuy(ByVal dicFIC As Dictionary(Of Integer, FoodItemCalculator2))

        Dim blnAdded As Boolean = False

        If dicFIC.Keys.Count > 0 Then

            Using fpsf As New frmFoodPrescriptionSelectFormula(Me.Icon, mParticipant, mCalcInput.targetDate, mCalcInput.Limits, mFormulaQty, mHasBabyFood, WIC.Common.Enums.BaseFoodCategory.Formula)

            fpsf.PrescriptionDate = mCalcInput.targetDate

            If fpsf.ShowDialog = DialogResult.OK AndAlso dicFIC.ContainsKey(CInt(fpsf.FoodItemID)) Then

                tvFoodItems.Nodes.Clear()

                Dim n As TreeNode = tvFoodItems.Nodes.Add(conFoodCategoryTitle)
                Dim n2 As New TreeNode(dicFIC(CInt(fpsf.FoodItemID)).Description)
                n2.ImageIndex = TreeImages.FoodItem
                n2.SelectedImageIndex = n2.ImageIndex

                n2.Tag = dicFIC(CInt(fpsf.FoodItemID))
                n.Nodes.Add(n2)
                tvFoodItems.SelectedNode = n2
                ' Stored so that InitialQty returns the dialog's quantity instead of the
                ' calculator's default.
                mInitialQty = fpsf.Qty
                n = Nothing
                blnAdded = True
                mSpecRx = fpsf.SPecRX
            End If
            End Using


            If blnAdded Then
                ' Verify runs against the single selected leaf, setting mFoodItemCalculator before
                ' DialogResult becomes OK.
                Verify()
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Else
                tvFoodItems.Nodes.Add(NoFoodCategorySelected)
                tvFoodItems.Nodes(0).ImageIndex = 0
                tvFoodItems.Nodes(0).SelectedImageIndex = tvFoodItems.Nodes(0).ImageIndex

                tvFoodItems.SelectedNode = tvFoodItems.Nodes(0)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Searches only the direct children of the root node, and returns the index of the first child
    ''' whose text matches or -1 when none does.
    ''' </summary>
    Private Function NodeExists(ByVal NodeText As String) As Integer
        Dim modnode As System.Windows.Forms.TreeNode
        For Each modnode In tvFoodItems.Nodes(0).Nodes
            If modnode.Text = NodeText Then
                Return modnode.Index
            End If
        Next

        Return -1
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' If Verify throws FormVerificationException, the form neither sets OK nor closes, and
            ' HandleException reports the broken rules.
            Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Collects every broken rule before throwing, so a missing category and a wrong node are
    ''' reported together. On success it captures the selected node's calculator.
    ''' </summary>
    Public Overloads Sub Verify()

        ClearHalo()
        mRulesBroken.Clear()

        If cboBaseFoodCategories.SelectedIndex = -1 Then
            AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.FoodCategoryRequired, cboBaseFoodCategories, "", "", lblFoodCategory.Text)
        End If

        'MRS:8384 Added code to check the selected node for Sub1,2,3,4,5,6. It must be either Foodcategory or the Item itself. If it is sub categories, the user should not be able to select hit ok button
        If Not tvFoodItems.SelectedNode Is Nothing Then
            ' Index 2 is TreeImages.FoodItem, so the root, subcategory and placeholder nodes all
            ' fail this check. Only leaf nodes that carry a calculator pass it.
            If tvFoodItems.SelectedNode.ImageIndex <> 2 Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.FoodItemRequired, tvFoodItems, "", "", "")
            End If
        End If

        If mRulesBroken.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
        End If

        ' Reached only when no rule is broken. The Tag of a FoodItem node is always the
        ' FoodItemCalculator2 set when the tree was built.
        mFoodItemCalculator = CType(tvFoodItems.SelectedNode.Tag, FoodItemCalculator2)

    End Sub

    ' note the order in which these images were added to the imagelist
    Private Enum TreeImages As Integer
        ''' <summary>
        ''' These values are image-list positions, so RootNode also gives the placeholder nodes,
        ''' which use a literal 0, the same icon.
        ''' </summary>
        RootNode = 0
        SubCat = 1
        FoodItem = 2
    End Enum
End Class
