' Shows a dialog where the user picks a replacement food distribution item for one food category,
' then returns that item and its purchase size to the caller. The Load handler fetches the
' category's items, merges in related categories, drops items lacking codes, sorts the list and
' binds it to the combo box. Each selection change updates the chosen item. The send button looks
' up the item's purchase size in the local reference cache before closing with OK. Errors raised
' while constructing or loading are kept in the Exception property and the form closes, so callers
' should check that property as well as the DialogResult.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.Enums


Public Class frmEBTFoodAdjWiz_ReplacementFood
    Inherits Form

#Region " Attributes..."
    Private mParticipant As WIC.Participant.Participant
    Private mFoodCategoryID As String
    Private mFooddistributionItems As WIC.FoodInstruments.FooddistributionItems
    Private wicStatusCode As String
    Private mAgeCategory As WIC.Common.AgeCategory
    ''' <summary>
    ''' Stays Nothing unless the constructor or the Load handler fails. Errors from button clicks go
    ''' to HandleException instead.
    ''' </summary>
    Private mException As Exception = Nothing
    ''' <summary>
    ''' Follows the combo selection. It is Nothing until the user picks an item, because binding
    ''' ends with SelectedIndex set to -1.
    ''' </summary>
    Private mReplacementItem As WIC.FoodInstruments.FoodDistributionItem = Nothing
    ''' <summary>
    ''' Set only by the send button, and it is left Nothing if no matching purchase size is found.
    ''' </summary>
    Private mItemPurchaseSize As WIC.FoodInstruments.ItemPurchaseSize = Nothing


    Private mdsCurrentScriptItems As New WIC.Participant.dsQUALATIAScriptItem
    Private mdsFutureScriptItems As New WIC.Participant.dsQUALATIAScriptItem
#End Region

    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get
    End Property

    Public ReadOnly Property ReplacementItem() As WIC.FoodInstruments.FoodDistributionItem
        Get
            Return mReplacementItem
        End Get
    End Property


    Public ReadOnly Property ReplacementItemPurchaseSize() As WIC.FoodInstruments.ItemPurchaseSize
        Get
            Return mItemPurchaseSize
        End Get
    End Property

    Public Sub New(ByVal P As WIC.Participant.Participant, ByVal FoodCategoryID As String)
        InitializeComponent()

        Try
            Me.mFoodCategoryID = FoodCategoryID
            Me.mParticipant = P
            wicStatusCode = mParticipant.Member.WicStatusCode
            ' The age category is derived from both the WIC status code and the date of birth, not
            ' from the date of birth alone.
            mAgeCategory = WIC.Participant.ParticipantUtils.GetAgeCategory(mParticipant.Member.WicStatusCode, mParticipant.Member.DateOfBirth)

        Catch Ex As Exception
            mException = Ex
            Me.Close()
        End Try
    End Sub


    Private Sub frmEBTFoodAdjWiz_ReplacementFood_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The item list for the requested category is fetched first. The cases below append
            ' items from a related category to this same collection.
            mFooddistributionItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAllFoodDistributionItemsPerCategory(mFoodCategoryID)

            Dim moreItems As WIC.FoodInstruments.FooddistributionItems
            ' Some items are combined for childen and infants. Let's combine
            ' the different categories before displaying by sorting
            ' the items by description.
            Select Case mFoodCategoryID
                Case BaseFoodCategory.Milk
                    ' Add Cheese items to Milk category.
                    moreItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAllFoodDistributionItemsPerCategory(BaseFoodCategory.Cheese)
                    For Each fdi As WIC.FoodInstruments.FoodDistributionItem In moreItems
                        mFooddistributionItems.Add(fdi)
                    Next
                Case BaseFoodCategory.CashValue
                    ' Add fruits and vegetables for infants.
                    moreItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAllFoodDistributionItemsPerCategory(BaseFoodCategory.InfantFruitAndVeg)
                    For Each fdi As WIC.FoodInstruments.FoodDistributionItem In moreItems
                        mFooddistributionItems.Add(fdi)
                    Next
                Case BaseFoodCategory.InfantFruitAndVeg
                    ' Add fruits and vegetables for children.
                    moreItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAllFoodDistributionItemsPerCategory(BaseFoodCategory.CashValue)
                    For Each fdi As WIC.FoodInstruments.FoodDistributionItem In moreItems
                        mFooddistributionItems.Add(fdi)
                    Next

            End Select

            ' Remove items with no food items assigned.
            Dim fdis As New WIC.FoodInstruments.FooddistributionItems
            For Each fdi As WIC.FoodInstruments.FoodDistributionItem In mFooddistributionItems
                ' Both codes must be non-empty. For example, an item with a category code but an
                ' empty subcategory code is dropped.
                If fdi.FoodCategoryCd <> "" AndAlso fdi.FoodSubcategoryCd <> "" Then
                    fdis.Add(fdi)
                End If
            Next
            mFooddistributionItems = fdis

            ' Bind to UI
            If Not mFooddistributionItems Is Nothing Then

                If mFooddistributionItems.Count > 1 Then
                    ' Sorting after the merge interleaves the appended items with the originals by
                    ' description, instead of listing them after the originals.
                    mFooddistributionItems.Sort("Description")
                End If

                With Me.cboFoodItem
                    ' A fresh BindingContext gives the combo its own position on the list,
                    ' separate from any other control bound to it.
                    .BindingContext = New BindingContext
                    .DataSource = mFooddistributionItems
                    .ValueMember = "DistributionItemID"
                    .DisplayMember = "Description"
                    ' Setting the index to -1 leaves nothing preselected, and the resulting
                    ' SelectedIndexChanged resets mReplacementItem to Nothing.
                    .SelectedIndex = -1
                End With
            End If

            Dim RM As New ResourceManager
            Me.Icon = RM.GetIcon(4128D)

            ' DropDownList blocks free text, so SelectedItem is always a bound item or Nothing.
            Me.cboFoodItem.DropDownStyle = ComboBoxStyle.DropDownList

        Catch Ex As Exception
            mException = Ex
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Return cancel
        Try
            ' A selection made before cancelling remains in ReplacementItem, so callers must rely
            ' on DialogResult.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnSendEbtData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendEbtData.Click
        Try

            ' Nothing choosen.
            If mReplacementItem Is Nothing Then
                ' With no selection the click does nothing and the dialog stays open.
                Return
            End If

            mItemPurchaseSize = GetItemPurchaseSize(mReplacementItem.DistributionItemId)

            If mItemPurchaseSize Is Nothing Then
                ' Throwing here lets HandleException report the problem. DialogResult is not yet
                ' set, so the dialog stays open for another choice.
                Throw New Exception("Unable to load Item Purchase Size.")
            End If

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub cboFoodItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFoodItem.SelectedIndexChanged
        Try
            ' Get selected item.
            mReplacementItem = CType(Me.cboFoodItem.SelectedItem, WIC.FoodInstruments.FoodDistributionItem)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Loads every purchase size from the local cache and keeps those for the given item. It
    ''' returns the first one whose food item exists and is active.
    ''' </summary>
    Private Function GetItemPurchaseSize(ByVal DistributionItemId As Integer) As WIC.FoodInstruments.ItemPurchaseSize
        Dim itemPSs As New WIC.FoodInstruments.ItemPurchaseSizes
        Dim lrd As New WIC.LocalCache.LocalReferenceData
        lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ItemPurchaseSize, _
            WIC.FoodInstruments.Mapping.ItemPurchaseSizeMapping.GetMappings, itemPSs, Nothing, False)

        Dim matchingSizes As New WIC.FoodInstruments.ItemPurchaseSizes
        Dim sizeFilters As New Filters

        ' The filter list holds only one condition, an equality match on DistributionItemId, so
        ' the And comparer has nothing to combine.
        sizeFilters.Add(New Filter("DistributionItemId", OperatorType.Equal, DistributionItemId), ComparerType.And)

        matchingSizes = CType(itemPSs.Search(sizeFilters), WIC.FoodInstruments.ItemPurchaseSizes)

        If matchingSizes.Count > 0 Then
            ' There should only be one purchase size per item, but if for
            ' some reason there is more, return only one.
            Dim foodInfo As New WIC.FoodInstruments.FoodInfo
            For Each ips As WIC.FoodInstruments.ItemPurchaseSize In matchingSizes
                ' Sizes are checked in order. For example, if the first size maps to an inactive
                ' food item and the second to an active one, the second is returned.
                Dim fi As WIC.FoodInstruments.FoodItem = foodInfo.GetFoodItem(ips.FoodItemId)
                If Not fi Is Nothing AndAlso fi.IsActive Then
                    Return ips
                End If
            Next
        End If

        ' Reached when nothing matches or every match points to a missing or inactive food item.
        ' The send handler then raises its error.
        Return Nothing
    End Function
End Class
