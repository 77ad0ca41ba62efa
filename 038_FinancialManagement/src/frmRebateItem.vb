' Dialog for editing one rebate agreement item: it shows the manufacturer product's commodity,
' unit of measure, description and rebate per unit, and two lists of food distribution items,
' those still available and those linked to the product. The caller fills the public properties
' before the form loads, because the Load handler runs Initialize, which reads them to fill the
' labels and both lists. Add and Remove move an entry between the lists and keep
' mRebateAgreementItemRxs in step. Each list entry's text is "id-description", and the id is
' parsed back from it. OK verifies the input, saves the item if it is new or changed, then saves
' the link collection and closes the dialog with DialogResult.OK.
Option Explicit On
Option Strict On

Imports WIC
Imports WIC.FinancialManagement
Imports WIC.Windows.Common
Imports DataDictionary = WIC.LocalCache.Dictionary
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class frmRebateItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Properties"
    ''' <summary>
    ''' Has no default instance, so it must be set before Load. Initialize reads RebatePerUnit and
    ''' SupplierId from it, and btnOK writes ProductId and RebatePerUnit back into it.
    ''' </summary>
    Private mSelectedRebateAgreementItem As RebateAgreementItem
    ''' <summary>
    ''' Links between this item and its distribution items. It filters the inventory list, fills the
    ''' linked list, grows on Add, shrinks on Remove, and is the collection that OK saves.
    ''' </summary>
    Private mRebateAgreementItemRxs As New RebateAgreementItemRxs
    ''' <summary>
    ''' Candidate items for the inventory list. LoadFoodDistributionItemInventory releases this
    ''' collection after one pass.
    ''' </summary>
    Private mFoodDistributionItems As New FoodInstruments.FooddistributionItems
    ''' <summary>
    ''' Starts as an empty instance, so without a caller value the lookups in Initialize run against
    ''' default field values.
    ''' </summary>
    Private mSelectedManufacturerProduct As New RebateManufacturerProduct
    Private mAgreementId As Integer
    Private mScheduleId As Integer
    Private mTranslator As New Translator
    Private mSelectedAgreementItems As RebateAgreementItems
#End Region

#Region "Public Properties"
    Public Property SelectedRebateAgreementItem() As RebateAgreementItem
        Get
            Return Me.mSelectedRebateAgreementItem
        End Get
        Set(ByVal Value As RebateAgreementItem)
            Me.mSelectedRebateAgreementItem = Value
        End Set
    End Property
    Public Property RebateAgreementItemRxs() As RebateAgreementItemRxs
        Get
            Return Me.mRebateAgreementItemRxs
        End Get
        Set(ByVal Value As RebateAgreementItemRxs)
            Me.mRebateAgreementItemRxs = Value
        End Set
    End Property
    Public Property FoodDistributionItems() As WIC.FoodInstruments.FooddistributionItems
        Get
            Return mFoodDistributionItems
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FooddistributionItems)
            mFoodDistributionItems = Value
        End Set
    End Property
    Public Property SelectedManufacturerProduct() As RebateManufacturerProduct
        Get
            Return Me.mSelectedManufacturerProduct
        End Get
        Set(ByVal Value As RebateManufacturerProduct)
            Me.mSelectedManufacturerProduct = Value
        End Set
    End Property
    Public Property ScheduleId() As Integer
        Get
            Return Me.mScheduleId
        End Get
        Set(ByVal Value As Integer)
            Me.mScheduleId = Value
        End Set
    End Property
    Public Property AgreementId() As Integer
        Get
            Return Me.mAgreementId
        End Get
        Set(ByVal Value As Integer)
            Me.mAgreementId = Value
        End Set
    End Property
    Public Property SelectedAgreementItems() As WIC.FinancialManagement.RebateAgreementItems
        Get
            Return Me.mSelectedAgreementItems
        End Get
        Set(ByVal value As WIC.FinancialManagement.RebateAgreementItems)
            Me.mSelectedAgreementItems = value
        End Set
    End Property
#End Region


#Region "Private Methods"
    ''' <summary>
    ''' Fills the inventory list with the candidates, sorted by description, skipping any whose id
    ''' already appears in mRebateAgreementItemRxs.
    ''' </summary>
    Private Sub LoadFoodDistributionItemInventory()
        Dim intIndex As Integer = 0
        Dim flts As DRALENIA.BPDS.DataAccess.Filters
        Dim fdi As FoodInstruments.FoodDistributionItem

        Try
            If Me.mFoodDistributionItems.Count > 0 Then
                FoodDistributionItems.Sort("Description", DataAccess.SortDirection.Ascending)
                For Each fdi In FoodDistributionItems
                    flts = New DataAccess.Filters
                    ' A single equality filter on DistributionItemId. For example, candidates 5
                    ' "Cereal" and 3 "Apple" with item 3 already linked produce only "5-Cereal".
                    flts.Add(New DataAccess.Filter("DistributionItemId", DataAccess.OperatorType.EqualTo, fdi.DistributionItemId), DataAccess.ComparerType.[And])
                    If Not mRebateAgreementItemRxs.Contains(flts) Then
                        ' Inserting at an index that counts up keeps the sorted order. The
                        ' "id-description" text is what btnAdd and btnRemove split on "-", and
                        ' they use only the first part.
                        lstFoodDistributionItemInventory.Items.Insert(intIndex, fdi.DistributionItemId & "-" & fdi.Description)
                        intIndex += 1
                    End If
                Next
                ' Sets the property to Nothing once the list is built, so the candidates are read
                ' once per load.
                FoodDistributionItems = Nothing
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the label texts by scanning reference data, then builds both lists from the same
    ''' link collection.
    ''' </summary>
    Private Sub Initialize()
        Dim flts As New DRALENIA.BPDS.DataAccess.Filters
        Dim commodityCategories As New FoodInstruments.BaseFoodCategories
        Dim dc As WIC.LocalCache.LocalReferenceData = New WIC.LocalCache.LocalReferenceData
        ' Loads every base food category from the local reference cache. The category shown is the
        ' first one whose id equals the product's BaseFoodCategoryId.
        dc.GetData(LocalCache.LocalReferenceData.TableEnum.BaseFoodCategory, _
                        FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings(), _
                            commodityCategories, Nothing, False)
        dc = Nothing
        Dim intCount As Integer = 0
        ' If no category matches, the commodity label keeps the text it already had.
        For intCount = 0 To commodityCategories.Count - 1
            If commodityCategories(intCount).BaseFoodCategoryId.Equals(Me.mSelectedManufacturerProduct.BaseFoodCategoryId) Then
                Me.lblCommodityValue.Text = commodityCategories(intCount).Description
                Exit For
            End If
        Next
        Dim uoms As WIC.LocalCache.DictionaryListItems = New WIC.LocalCache.DictionaryListItems
        uoms = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.UnitOfMeasure, False, False)
        ' The list is sorted before the scan, so if several entries share the product's UOMCode as
        ' ExternalID, the one that sorts first by description is shown.
        uoms.Sort("Description", DataAccess.SortDirection.Ascending)
        For intCount = 0 To uoms.Count - 1
            If Me.mSelectedManufacturerProduct.UOMCode.Equals(uoms(intCount).ExternalID) Then
                Me.lblUOMValue.Text = uoms(intCount).Description
                Exit For
            End If
        Next
        Me.lblProductValue.Text = Me.mSelectedManufacturerProduct.ProductDescription
        ' The decimal goes in as text. Verify treats empty or "$" as missing, and btnOK converts
        ' the text back with CDec.
        umeRebatePerUnitAmount.Text = CStr(Me.mSelectedRebateAgreementItem.RebatePerUnit)

        LoadFoodDistributionItemInventory()
        LoadSelectedRebateProducts()
        uoms = Nothing
    End Sub

    ''' <summary>
    ''' Loads every food distribution item from the cache and, for each link in order, appends the
    ''' first item with the same id. A link whose id is not in the cache stays in the collection but
    ''' is not listed.
    ''' </summary>
    Private Sub LoadSelectedRebateProducts()
        Dim intIndex As Integer = 0
        Try
            If (Me.mRebateAgreementItemRxs.Count > 0) Then
                Dim refData As New WIC.LocalCache.LocalReferenceData
                Dim allFDI As New FoodInstruments.FooddistributionItems
                refData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodDistributionItem, _
                                FoodInstruments.Mapping.FoodDistributionItemMapping.GetMappings(), _
                                allFDI, Nothing, False)
                refData = Nothing
                Dim intfdi As Integer = 0
                For intfdi = 0 To Me.mRebateAgreementItemRxs.Count - 1
                    Dim foodDistItem As FoodInstruments.FoodDistributionItem
                    For Each foodDistItem In allFDI
                        If foodDistItem.DistributionItemId.Equals(Me.mRebateAgreementItemRxs(intfdi).DistributionItemId) Then
                            Me.lstRelatedtoSelectedRebateProduct.Items.Insert(intIndex, foodDistItem.DistributionItemId.ToString & "-" & foodDistItem.Description)
                            intIndex += 1
                            Exit For
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Collects rule violations and, in Finally, throws FormVerificationException if any exist. An
    ''' exception raised while checking becomes an error rule, so it is reported the same way.
    ''' </summary>
    Private Sub Verify()
        Dim resourceMgr As New WIC.Common.ResourceManager
        Dim verifyCheck As New DRALENIA.BPDS.Rules
        Try
            verifyCheck.Clear()
            ClearHalo()
            ' An empty linked list means the item has no distribution items, which is reported as
            ' an error.
            If lstRelatedtoSelectedRebateProduct.Items.Count = 0 Then
                verifyCheck.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10522D), "", CStr(lstRelatedtoSelectedRebateProduct.Tag))
            End If

            ' "$" alone counts as empty, so a field holding only a currency symbol fails the
            ' check.
            If Me.umeRebatePerUnitAmount.Text.Trim = "" Or umeRebatePerUnitAmount.Text.Trim = "$" Then
                verifyCheck.Add(Rule.LevelTypeEnum.Error, "An entry is required for Rebate Per Unit Amount.", "", CStr(umeRebatePerUnitAmount.Tag))
            End If
        Catch ex As Exception
            verifyCheck.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
            If verifyCheck.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(verifyCheck)
            End If
        End Try

    End Sub

#End Region

#Region "Event Methods"
    ''' <summary>
    ''' Moves the selected inventory entry to the linked list and adds a new link built from the
    ''' form's agreement, schedule, product and supplier ids. With nothing selected, a message is
    ''' shown instead.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim resourceMgr As New WIC.Common.ResourceManager

        Me.Cursor = Cursors.WaitCursor
        Dim lsts() As String
        Try
            If Me.lstFoodDistributionItemInventory.SelectedIndex <> -1 Then
                Dim rarIt As New RebateAgreementItemRx
                With rarIt
                    ' For example, "5-Cereal" splits into "5" and "Cereal", and CInt turns "5"
                    ' into DistributionItemId 5.
                    lsts = Split(CStr(lstFoodDistributionItemInventory.SelectedItem), "-")
                    .DistributionItemId = CInt(lsts(0))
                    .AgreementId = Me.mAgreementId
                    .ProductId = Me.mSelectedManufacturerProduct.ProductId
                    .ScheduleId = Me.mScheduleId
                    .SupplierId = Me.mSelectedRebateAgreementItem.SupplierId
                End With

                ' The link is added before the lists change. Adding to the other list leaves the
                ' inventory's SelectedIndex unchanged, so RemoveAt removes the entry just copied.
                mRebateAgreementItemRxs.Add(rarIt)
                Me.lstRelatedtoSelectedRebateProduct.Items.Add(Me.lstFoodDistributionItemInventory.SelectedItem)
                Me.lstFoodDistributionItemInventory.Items.RemoveAt(lstFoodDistributionItemInventory.SelectedIndex)
            Else
                MsgBox(resourceMgr.GetString(10041D).Replace("{Control Label}", CStr(Me.lstFoodDistributionItemInventory.Tag)), MsgBoxStyle.OkOnly, CStr(lstFoodDistributionItemInventory.Tag))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            resourceMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the first link whose DistributionItemId matches the selected entry's id and moves
    ''' that entry back to the end of the inventory, unsorted. If no link matches, both lists are
    ''' left as they are.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim resourceMgr As New WIC.Common.ResourceManager
        Me.Cursor = Cursors.WaitCursor
        Dim lsts() As String
        Try
            If Me.lstRelatedtoSelectedRebateProduct.SelectedIndex <> -1 Then
                lsts = Split(CStr(lstRelatedtoSelectedRebateProduct.SelectedItem), "-")
                Dim intCount As Integer = 0
                For intCount = 0 To Me.mRebateAgreementItemRxs.Count - 1
                    If mRebateAgreementItemRxs(intCount).DistributionItemId.Equals(CInt(lsts(0))) Then
                        Me.lstFoodDistributionItemInventory.Items.Add(Me.lstRelatedtoSelectedRebateProduct.SelectedItem)
                        Me.lstRelatedtoSelectedRebateProduct.Items.RemoveAt(lstRelatedtoSelectedRebateProduct.SelectedIndex)
                        ' Delete runs after the list moves, and Exit For stops the loop, so the
                        ' loop bound computed before deletion is never overrun.
                        Me.mRebateAgreementItemRxs.Delete(intCount)
                        Exit For
                    End If
                Next
            Else
                MsgBox(resourceMgr.GetString(10041D).Replace("{Control Label}", CStr(Me.lstRelatedtoSelectedRebateProduct.Tag)), MsgBoxStyle.OkOnly, CStr(lstRelatedtoSelectedRebateProduct.Tag))
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            resourceMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Verify runs first; its exception skips both saves and goes to HandleException, so the dialog
    ''' stays open. Compact then prepares the link collection before it is serialized.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim rarxsXML As String = String.Empty
        Dim raisXML As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            mRebateAgreementItemRxs.Compact()

            ' The chosen product and the edited amount are copied into the item before it is
            ' serialized, so the XML carries them.
            Me.mSelectedRebateAgreementItem.ProductId = Me.mSelectedManufacturerProduct.ProductId
            Me.mSelectedRebateAgreementItem.RebatePerUnit = CDec(Me.umeRebatePerUnitAmount.Text)

            mTranslator = New Translator
            mTranslator.toXML(mSelectedRebateAgreementItem, raisXML)

            ' The item is saved only if it is new or changed. The service reply is read back into
            ' the same object.
            If mSelectedRebateAgreementItem.PropertyValuesHaveChanged Or mSelectedRebateAgreementItem.IsNew Then
                'save the rebateagreementItem
                mTranslator = New Translator
                mTranslator.fromXML(ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreementItem(raisXML), CType(mSelectedRebateAgreementItem, DRALENIA.BPDS.BusinessObject))
            End If

            ' A fresh Translator is created for each conversion.
            mTranslator = New Translator
            mTranslator.toXML(mRebateAgreementItemRxs, rarxsXML)

            ' The links are saved on every OK, even when the item itself was not. DialogResult is
            ' set only after both saves succeed.
            ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreementItemRxs(rarxsXML)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Disposes the form without setting DialogResult, so nothing is saved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry lets a typed value replace the current amount.
    ''' </summary>
    Private Sub umeRebatePerUnitAmount_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeRebatePerUnitAmount.Enter
        umeRebatePerUnitAmount.SelectAll()
    End Sub


    ''' <summary>
    ''' The help path is set outside the Try, so only failures in Initialize go to HandleException
    ''' here.
    ''' </summary>
    Private Sub frmRebateItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                                        WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICSystem, _
                                        WIC.Common.HelpIntegration.MainExecutableModeEnum.Default)
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region

End Class
