' Shows a participant's benefit history as a tree with a "Benefits" root, one node per food
' instrument set and one node per check under each set, where each check starts with a placeholder
' child so it can be expanded. Callers set the history collections, certifications and participant
' properties, then call BindItems; set and check nodes carry their history items in Tag. Expanding
' a node raises FIHistoryTV_BeforeExpand so the host fills in the food items, which replace the
' placeholder. Selecting a node walks up Tag and Parent to find the current set and check, enables
' buttons to match, and those buttons then print, show details or confirm batch receipt for that
' selection.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Common
Imports Infragistics.Win.UltraWinTree


Public Class ctlFIHistory
    Inherits System.Windows.Forms.UserControl


#Region " Declarations "

    ''' <summary>
    ''' Sets to display; BindItems adds one tree node per item, and when this is Nothing the tree is
    ''' only cleared.
    ''' </summary>
    Private mFISetHistoryItems As FISetHistoryItems
    ''' <summary>
    ''' Checks for all sets; BindItems and tvFIHistory_AfterSelect search it by FoodInstrumentSetID,
    ''' so it must be assigned whenever sets are assigned.
    ''' </summary>
    Private mFIHistoryItems As FIHistoryItems
    ''' <summary>
    ''' Current selection, written only by tvFIHistory_AfterSelect and read by the button handlers;
    ''' the set can be non-Nothing while the check is Nothing when a set node is selected.
    ''' </summary>
    Private mSelectedFISetHistoryItem As FISetHistoryItem
    Private mSelectedFIHistoryItem As FIHistoryItem
    Private mIsEbt As Boolean = True
    Private mParticipantHouseholdId As String
    Private mParticipantName As String
    ''' <summary>
    ''' Fallback table for btnPrintShopping_Click, used only when neither radio button is checked.
    ''' </summary>
    Private mParticipantShoppingList As dsEBTIssuance.AggregatedDataTable = Nothing
    Private mParticipantWicId As String = Nothing

    ''' <summary>
    ''' Read by GetFISetCertText to add a certification date range to each set's text; Nothing means
    ''' no range is shown.
    ''' </summary>
    Private mCertifications As WIC.Participant.Certifications = Nothing

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Household is the default scope, so the shopping list is queried by household id until
        ' the user picks the participant option.
        radHousehold.Checked = True

    End Sub

#End Region


#Region " Properties "
    Public Property FISetHistoryItems() As FISetHistoryItems
        Get
            Return mFISetHistoryItems
        End Get
        Set(ByVal Value As FISetHistoryItems)
            mFISetHistoryItems = Value

        End Set
    End Property

    Public Property FIHistoryItems() As FIHistoryItems
        Get
            Return mFIHistoryItems
        End Get
        Set(ByVal Value As FIHistoryItems)
            mFIHistoryItems = Value

        End Set
    End Property

    Public Property IsEbt() As Boolean
        Get
            Return mIsEbt
        End Get
        Set(ByVal value As Boolean)
            mIsEbt = value
            ' The reprint group follows the flag, so it is hidden for non-EBT use and shown again
            ' when set back to True.
            grpReprint.Visible = mIsEbt
        End Set
    End Property

    Public Property ParticipantHouseholdId() As String
        Get
            Return mParticipantHouseholdId
        End Get
        Set(ByVal value As String)
            mParticipantHouseholdId = value
        End Set
    End Property

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal value As String)
            mParticipantName = value
        End Set
    End Property

    Public Property ParticipantWicId() As String
        Get
            Return mParticipantWicId
        End Get
        Set(ByVal value As String)
            mParticipantWicId = value
        End Set
    End Property

    Public Property Certifications() As WIC.Participant.Certifications
        Get
            Return mCertifications
        End Get
        Set(ByVal value As WIC.Participant.Certifications)
            mCertifications = value
        End Set
    End Property

#End Region


#Region " Events "
    ''' <summary>
    ''' FoodItems is passed ByRef so a handler can fill the empty collection;
    ''' tvFIHistory_BeforeExpand builds item nodes from it after the event returns.
    ''' </summary>
    Public Event FIHistoryTV_BeforeExpand(sender As Object, e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs, ByRef FoodItems As FoodInstrumentItems)
#End Region


#Region " Methods "


    ''' <summary>
    ''' Rebuilds the whole tree from the current properties, so it must be called again after they
    ''' change; the receipt confirmation handler does this after a confirmation.
    ''' </summary>
    Public Sub BindItems()

        Dim imageList As New ImageList
        Dim oResourceManager As New ResourceManager

        Try

            tvFIHistory.Override.SelectionType = SelectType.None
            tvFIHistory.Nodes.Clear()
            tvFIHistory.Override.SelectionType = SelectType.Single

            ' Index 0 is used for set, check and detail nodes and index 1 for the Benefits root.
            imageList.Images.Add(oResourceManager.GetImage(64))
            imageList.Images.Add(oResourceManager.GetImage(67))
            ' The tree gets a new image list on every call, so the previous one is disposed to
            ' keep repeated rebinds from piling up image lists.
            Dim oldImageList As ImageList = tvFIHistory.ImageList
            tvFIHistory.ImageList = imageList
            If oldImageList IsNot Nothing AndAlso oldImageList IsNot imageList Then
                oldImageList.Dispose()
            End If

            If Not mFISetHistoryItems Is Nothing Then

                ' The node text "Benefits" is what tvFIHistory_AfterSelect tests to recognise the
                ' root.
                Dim oBenefitNode As UltraTreeNode = tvFIHistory.Nodes.Add("Benefits")
                oBenefitNode.LeftImages.Add(1)
                oBenefitNode.Tag = "Benefits"

                For Each FISetItem As FISetHistoryItem In mFISetHistoryItems

                    Dim node As UltraTreeNode
                    Dim CheckCertText As String
                    Dim FSsetBatchText As String

                    ' A Date equal to its default value (midnight, 01/01/0001) means PFDTU was not
                    ' set, so FDTU is used to find the certification instead.
                    If FISetItem.PFDTU = #12:00:00 AM# Then
                        CheckCertText = GetFISetCertText(FISetItem.FDTU)
                    Else
                        CheckCertText = GetFISetCertText(FISetItem.PFDTU)
                    End If

                    FSsetBatchText = ""
                    ' Costs one service call per set, made only when batch issuance is in use.
                    If BusinessRules.UsesBatchIssuance Then
                        FSsetBatchText = GetFISetBatchInfo(FISetItem.FoodInstrumentSetID)
                    End If

                    '-- Bind Check Facade info  
                    node = New UltraTreeNode(FISetItem.FoodInstrumentSetID.ToString, FISetItem.FormattedDescription + CheckCertText + FSsetBatchText)

                    node.LeftImages.Add(0)
                    node.LeftImagesAlignment = Infragistics.Win.VAlign.Middle
                    ' tvFIHistory_AfterSelect tests the Tag type to tell set nodes from check
                    ' nodes.
                    node.Tag = FISetItem
                    oBenefitNode.Nodes.Add(node)

                    '---- Now get the FIs for the FI Set
                    Dim oFilters As New Filters
                    oFilters.Add(New Filter("FoodInstrumentSetID", OperatorType.Equal, FISetItem.FoodInstrumentSetID), ComparerType.And)

                    '--- Add the FIHistory Items related to this FISet to the Set node
                    Dim aFIHistoryItems As FIHistoryItems = New FIHistoryItems
                    ' The empty collection created above is replaced by the search result.
                    aFIHistoryItems = mFIHistoryItems.Search(oFilters)

                    If aFIHistoryItems.Count > 0 Then

                        For Each FIItem As FIHistoryItem In aFIHistoryItems

                            Dim FINode As UltraTreeNode
                            ' The key is the set ID, a "|" and the check ID as text, for example
                            ' set 12 and check 345 give "12|345".
                            FINode = New UltraTreeNode(FIItem.FoodInstrumentSetID.ToString + "|" + FIItem.FoodInstrumentID.ToString, FIItem.FormattedDescription)
                            FINode.LeftImages.Add(0)
                            FINode.Tag = FIItem
                            ' A check is shown in bold red when either its lost date or its stolen
                            ' date differs from the default Date.
                            If BusinessRules.GetEmphasizeMarkedLostStolenShecks() Then
                                If FIItem.LostDate <> #12:00:00 AM# Or FIItem.StolenDate <> #12:00:00 AM# Then
                                    FINode.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                                    FINode.Override.NodeAppearance.ForeColor = Color.Red
                                End If
                            End If
                            ' The placeholder added next gives each check an expander;
                            ' tvFIHistory_BeforeExpand either clears it or renames it when no
                            ' items come back.
                            node.Nodes.Add(FINode)

                            'Placeholder node
                            FINode.Nodes.Add(FIItem.FoodInstrumentSetID.ToString + "|" + FIItem.FoodInstrumentID.ToString + "PH", "Place Holder")
                        Next

                    End If

                Next

                ' Expanding the root makes the set nodes visible without a click.
                oBenefitNode.Expanded = True
                oBenefitNode = Nothing

            End If

        Catch ex As Exception
            ' ParentForm must be a DRALENIA.BPDS.Windows.Forms.Form; otherwise the cast throws
            ' from inside this handler.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            oResourceManager = Nothing
            imageList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Finds the certifications whose StartDate to EndDate range contains the date, keeps the
    ''' latest StartDate among them, then takes every certification with that same StartDate and
    ''' reports the earliest EffectiveDate and the latest EndDate. For example, with date
    ''' 03/15/2020, cert A (start 01/01/2020, effective 01/05/2020, end 06/30/2020) and cert B
    ''' (start 02/01/2020, effective 02/10/2020, end 12/31/2020) both match; B starts later, so the
    ''' result is "  |  Certification 02/10/2020 - 12/31/2020". The result is an empty string when
    ''' nothing matches.
    ''' </summary>
    Private Function GetFISetCertText(pfdtu As Date) As String

        Dim RangeDescription As StringBuilder = New StringBuilder()
        ' Sentinels: MaxValue and MinValue lose to any real date in the loop below.
        Dim lowCertEffDate As Date = Date.MaxValue
        Dim highCertEndDate As Date = Date.MinValue

        If Not mCertifications Is Nothing Then

            Dim filters As Filters = New Filters
            Dim FoundParticipantCerts As WIC.Participant.Certifications = New WIC.Participant.Certifications
            filters.Add(New Filter("StartDate", OperatorType.LessThanOrEqualTo, pfdtu), ComparerType.And)
            filters.Add(New Filter("EndDate", OperatorType.GreaterThanOrEqualTo, pfdtu), ComparerType.And)

            FoundParticipantCerts = mCertifications.Search(filters)

            If FoundParticipantCerts.Count > 0 Then

                ' After the ascending sort, the last element has the latest StartDate.
                FoundParticipantCerts.Sort("StartDate", SortDirection.Ascending)

                Dim startDate As Date = FoundParticipantCerts(FoundParticipantCerts.Count - 1).StartDate

                Dim FinalFoundParticipantCerts As WIC.Participant.Certifications = New WIC.Participant.Certifications

                filters.Clear()
                filters.Add(New Filter("StartDate", OperatorType.Equal, startDate), ComparerType.And)

                ' The second search runs over the full collection and filters on StartDate only,
                ' so it can include certifications whose range does not contain the date.
                FinalFoundParticipantCerts = mCertifications.Search(filters)
                If FinalFoundParticipantCerts.Count > 0 Then
                    For Each ThisCert As WIC.Participant.Certification In FinalFoundParticipantCerts
                        If ThisCert.EffectiveDate < lowCertEffDate Then
                            lowCertEffDate = ThisCert.EffectiveDate
                        End If
                        If ThisCert.EndDate > highCertEndDate Then
                            highCertEndDate = ThisCert.EndDate
                        End If
                    Next
                End If

            End If

        End If

        '-- Final Format
        If lowCertEffDate <> Date.MaxValue And highCertEndDate <> Date.MinValue Then
            ' Both bounds are set in the same loop, so text is added exactly when at least one
            ' certification was found.
            RangeDescription.Append("  |  Certification " + lowCertEffDate.ToString("MM/dd/yyyy"))
            RangeDescription.Append(" - " + highCertEndDate.ToString("MM/dd/yyyy"))
        End If

        Return RangeDescription.ToString()

    End Function

    ''' <summary>
    ''' Makes one service call and appends the batch id and received date, each only when it differs
    ''' from its type's default value; for example, batch 77 received 04/02/2021 gives "  |  Batch
    ''' ID = 77  |  Confirmed 04/02/2021". The result is empty when no detail is returned.
    ''' </summary>
    Private Function GetFISetBatchInfo(foodInstrumentSetId As Integer) As String
        Dim batchInfo As StringBuilder = New StringBuilder()
        Dim batchIssueDetail As BatchIssueDetail = New BatchIssueDetail
        batchIssueDetail = Instance.FoodInstrumentServiceAgent().GetBatchIssueDetailByFISet(foodInstrumentSetId)
        If Not batchIssueDetail Is Nothing Then
            If batchIssueDetail.BatchIssueID <> Nothing Then
                batchInfo.Append("  |  Batch ID = " + batchIssueDetail.BatchIssueID.ToString)
            End If
            If batchIssueDetail.ReceivedDate <> Nothing Then
                batchInfo.Append("  |  Confirmed " + batchIssueDetail.ReceivedDate.ToString("MM/dd/yyyy"))
            End If
        End If
        Return batchInfo.ToString()
    End Function

    ''' <summary>
    ''' Runs the GetEbtIssuance procedure with both ids, passing an empty string for a Nothing id,
    ''' copies the result into the typed dsEBTIssuance and returns its Aggregated table. If the call
    ''' fails, the exception goes to the parent form's handler and the table comes back holding
    ''' whatever rows were already copied, possibly none.
    ''' </summary>
    Private Function GetShoppingList(Optional ByRef householdId As String = Nothing, Optional ByRef wicId As String = Nothing) As dsEBTIssuance.AggregatedDataTable

        '-- Setup dataset
        Dim DS As New dsEBTIssuance

        '-- Run stored proc that populates dataset
        Try

            'Prepare parameters
            '-- Initialize the param list
            Dim ParamList As List(Of String()) = New List(Of String())

            '-- Add Params to the param list
            Dim Param(3) As String
            ' Each parameter is a four-string array: name, SQL type, size and value.
            Param(0) = "@participantHouseholdId"
            Param(1) = enumSqlDataTypes.sqlNVarChar
            Param(2) = "20"
            Param(3) = IIf(householdId Is Nothing, String.Empty, householdId)
            ParamList.Add(Param)
            ' A fresh array is needed because the list holds a reference to the first one, and
            ' reusing it would overwrite the household parameter.
            Param = New String(3) {}
            Param(0) = "@participantWicId"
            Param(1) = enumSqlDataTypes.sqlNVarChar
            Param(2) = "20"
            Param(3) = IIf(wicId Is Nothing, String.Empty, wicId)
            ParamList.Add(Param)

            Dim TempDS As DataSet = Instance.SystemServicesAgent().GetSprocDataSet("GetEbtIssuance", ParamList.ToArray, False)
            ' Tables are matched by position, not name, and any tables beyond the smaller count
            ' are ignored.
            For TableCount As Integer = 0 To Math.Min(DS.Tables.Count, TempDS.Tables.Count) - 1
                Dim DestinTable As DataTable = DS.Tables(TableCount)
                Dim SourceTable As DataTable = TempDS.Tables(TableCount)

                For Each row As DataRow In SourceTable.Rows
                    ' ImportRow copies each row into the typed table's schema, keeping its values.
                    DestinTable.ImportRow(row)
                Next
            Next

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

        '-- Return table
        Return DS.Aggregated

    End Function

#End Region

#Region " Control Events "

    Private Sub ctlFIHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' tvFIHistory_AfterSelect tests this Visible flag before touching the button, so the
        ' button stays hidden and untouched without batch issuance.
        If BusinessRules.UsesBatchIssuance Then
            btnReceiptConfirmation.Visible = True
        Else
            btnReceiptConfirmation.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Picks the query scope from the radio buttons, where household passes only the household id
    ''' and participant passes only the WIC id, then shows the issuance report modally and disposes
    ''' it in Finally.
    ''' </summary>
    Private Sub btnPrintShopping_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnPrintShopping.Click
        Dim ReceiptDialog As frmEBTBenefitIssuanceReport = Nothing

        Try
            Dim shoppingList As dsEBTIssuance.AggregatedDataTable = mParticipantShoppingList
            If radHousehold.Checked Then
                shoppingList = GetShoppingList(ParticipantHouseholdId, Nothing)
            ElseIf radParticipant.Checked Then
                shoppingList = GetShoppingList(Nothing, ParticipantWicId)
            End If

            ReceiptDialog = New frmEBTBenefitIssuanceReport(shoppingList, Nothing)
            With ReceiptDialog
                ' The participant WIC id fills both the card holder id and the state WIC id.
                .PrimaryCardHolder = ParticipantName
                .PrimaryCardHolderID = ParticipantWicId
                .StateWicID = ParticipantWicId
                .HouseholdID = ParticipantHouseholdId
            End With

            ReceiptDialog.ShowDialog()

        Catch
            Throw
        Finally
            If ReceiptDialog IsNot Nothing Then
                ReceiptDialog.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The host fills the food items for the expanding node through the event. When items come
    ''' back, the node's children are rebuilt: one node per item keyed "check|distribution item|food
    ''' item", plus one child per '#'-separated piece of its void/replace/return text. When none
    ''' come back, only the placeholder text changes.
    ''' </summary>
    Private Sub tvFIHistory_BeforeExpand(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs) Handles tvFIHistory.BeforeExpand
        Try
            '-- Declare variables
            Dim FoodInstrumentItems As New FoodInstrumentItems
            Dim FoodInstrServiceSiteRedemptionItems As New ServiceSiteRedemptionItems
            Dim TextToDisplay As StringBuilder
            Dim ItemNode As Infragistics.Win.UltraWinTree.UltraTreeNode
            Dim ImageList As ImageList
            Dim oResourceManager As ResourceManager

            RaiseEvent FIHistoryTV_BeforeExpand(sender, e, FoodInstrumentItems)

            If FoodInstrumentItems.Count > 0 Then

                ImageList = New ImageList
                oResourceManager = New ResourceManager
                TextToDisplay = New StringBuilder
                ImageList.Images.Add(oResourceManager.GetImage(67))

                '-- Purge existing Facades under this Set
                e.TreeNode.Nodes.Clear()

                '-- Add Facade items for each check in Set
                '-- Get the redemptions at the service site that will be used to set the qty
                FoodInstrServiceSiteRedemptionItems = Instance.FoodInstrumentServiceAgent.GetServiceSiteRedemptionsByFoodInstrumentId(CStr(FoodInstrumentItems.Item(0).FoodInstrumentId))

                ' Redemptions are fetched once, using the first item's check id, and matched to
                ' every item by FoodItemId.
                For Each FoodItem As FoodInstrumentItem In FoodInstrumentItems

                    ' The builder is reused, so it is emptied for each item.
                    TextToDisplay.Length = 0

                    TextToDisplay.Append(FoodItem.ItemQuantity)
                    TextToDisplay.Append(" ")
                    TextToDisplay.Append(FoodItem.Description)

                    '-- Get the voids and replacements for this food item in FoodInstrument
                    If FoodInstrServiceSiteRedemptionItems.Count > 0 Then
                        ' Positive quantities add their own text segment, negative ones add up as
                        ' a return total, and zero is ignored.
                        Dim Qty As Integer = 0
                        For Each VRRItem As ServiceSiteRedemptionItem In FoodInstrServiceSiteRedemptionItems
                            If VRRItem.FoodItemId = FoodItem.FoodItemId Then
                                If VRRItem.Quantity > 0 Then
                                    TextToDisplay.Append(" ")
                                    TextToDisplay.Append("| Service Site Redemption Qty: " & VRRItem.Quantity & " (" & VRRItem.CreateDate.ToShortDateString & ")")
                                ElseIf VRRItem.Quantity < 0 Then
                                    ' The return text is overwritten on each negative row, so only
                                    ' the running total and the last date remain; for example, -2
                                    ' then -1 ends as "Return Qty: 3" with the second row's date.
                                    Qty = Convert.ToInt32(VRRItem.Quantity * -1) + Qty
                                    FoodItem.FoodInstrVoidReplaceReturnInfo = "Return Qty: " & Qty & " (" & VRRItem.CreateDate.ToShortDateString & ")"
                                End If
                            End If
                        Next
                    End If

                    '-- Add check item to check
                    ItemNode = New Infragistics.Win.UltraWinTree.UltraTreeNode(FoodItem.FoodInstrumentId.ToString + "|" + FoodItem.DistributionItemId.ToString + "|" + FoodItem.FoodItemId.ToString, TextToDisplay.ToString)
                    ItemNode.Tag = FoodItem

                    e.TreeNode.Nodes.Add(ItemNode)

                    If FoodItem.FoodInstrVoidReplaceReturnInfo IsNot Nothing Then
                        ' Empty pieces are skipped, but index still advances, so keys keep the
                        ' original positions; for example, "A##B" yields keys ending "#0" and
                        ' "#2".
                        Dim WordSplitArray As String() = FoodItem.FoodInstrVoidReplaceReturnInfo.Split("#"c)
                        Dim WordPiece As String
                        Dim index As Integer = 0
                        For Each WordPiece In WordSplitArray

                            If WordPiece <> String.Empty Then
                                Dim ReplaceOrVoidInfoNode As UltraTreeNode = New UltraTreeNode(ItemNode.Key + "#" + index.ToString, WordPiece)
                                ReplaceOrVoidInfoNode.LeftImages.Add(0)
                                ItemNode.Nodes.Add(ReplaceOrVoidInfoNode)
                            End If
                            index = index + 1

                        Next

                    End If

                Next

            Else

                ' The placeholder is renamed rather than removed, so the expansion still shows a
                ' message under the check.
                If e.TreeNode.Nodes.Count > 0 Then
                    If e.TreeNode.Nodes(0).Text = "Place Holder" Then
                        e.TreeNode.Nodes(0).Text = "There are no items on the check."
                    End If
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Resolves the selected set and check from the node's depth: a set node gives only the set, a
    ''' check node gives its parent set, a food item node gives its grandparent set, and a node
    ''' whose text starts with "Voided" goes three levels up; any other node clears both. Buttons
    ''' are then enabled to match, and every print option is disabled for the root or when no set is
    ''' found.
    ''' </summary>
    Private Sub tvFIHistory_AfterSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles tvFIHistory.AfterSelect
        Dim DisablePrintOptions As Boolean = False
        Dim oFICheckPackage As FoodPrescription = Nothing
        Dim oSelectedNode As Infragistics.Win.UltraWinTree.UltraTreeNode
        Try

            'Reset
            If btnReceiptConfirmation.Visible Then
                ' The receipt confirmation button starts disabled on every selection and is
                ' enabled only for a set node with a batch.
                btnReceiptConfirmation.Enabled = False
            End If

            If tvFIHistory.SelectedNodes.Count > 0 Then

                oSelectedNode = tvFIHistory.SelectedNodes(0)

                If oSelectedNode.Text <> "Benefits" Then

                    'If voided, replaced or returned FIHistory Item selected use the parent Check Set
                    If TypeOf oSelectedNode.Tag Is FISetHistoryItem Then
                        mSelectedFISetHistoryItem = oSelectedNode.Tag
                        mSelectedFIHistoryItem = Nothing
                        If btnReceiptConfirmation.Visible AndAlso Not mSelectedFISetHistoryItem Is Nothing Then
                            Dim batchIssueDetail As BatchIssueDetail = New BatchIssueDetail
                            batchIssueDetail = Instance.FoodInstrumentServiceAgent().GetBatchIssueDetailByFISet(mSelectedFISetHistoryItem.FoodInstrumentSetID)
                            ' Enabled only when the set has a batch detail with a batch id other
                            ' than the default.
                            If Not batchIssueDetail Is Nothing AndAlso batchIssueDetail.BatchIssueID <> Nothing Then
                                btnReceiptConfirmation.Enabled = True
                            End If
                        End If
                    ElseIf TypeOf oSelectedNode.Tag Is FIHistoryItem Then
                        mSelectedFISetHistoryItem = oSelectedNode.Parent.Tag
                        mSelectedFIHistoryItem = oSelectedNode.Tag
                    ElseIf TypeOf oSelectedNode.Tag Is FoodInstrumentItem Then
                        mSelectedFISetHistoryItem = oSelectedNode.Parent.Parent.Tag
                        mSelectedFIHistoryItem = oSelectedNode.Parent.Tag
                    ElseIf Mid(oSelectedNode.Text, 1, 6) = "Voided" Then
                        mSelectedFISetHistoryItem = oSelectedNode.Parent.Parent.Parent.Tag
                        mSelectedFIHistoryItem = oSelectedNode.Parent.Parent.Tag
                    Else
                        mSelectedFISetHistoryItem = Nothing
                        mSelectedFIHistoryItem = Nothing
                    End If

                    If Not mSelectedFIHistoryItem Is Nothing Then
                        btnShowDetails.Enabled = True
                        ' Order and receipt printing need a direct-ship check, but details only
                        ' need a check.
                        btnPrintOrder.Enabled = mSelectedFIHistoryItem.DirectShip
                        btnPrintReceipt.Enabled = mSelectedFIHistoryItem.DirectShip
                    Else
                        btnPrintOrder.Enabled = False
                        btnPrintReceipt.Enabled = False
                        btnShowDetails.Enabled = False
                        If mSelectedFISetHistoryItem Is Nothing Then
                            DisablePrintOptions = True
                        End If
                    End If

                    If Not mSelectedFISetHistoryItem Is Nothing Then
                        ' The shopping list controls are switched off first and come back on only
                        ' if some check in the set has a shopping list.
                        radParticipant.Enabled = False
                        radHousehold.Enabled = False
                        btnPrintShopping.Enabled = False

                        '-- Add the FIHistory Items related to this FISet to the Set node
                        Dim oFilters As New Filters
                        oFilters.Add(New Filter("FoodInstrumentSetID", OperatorType.Equal, mSelectedFISetHistoryItem.FoodInstrumentSetID), ComparerType.And)

                        Dim aFIHistoryItems As FIHistoryItems = New FIHistoryItems
                        aFIHistoryItems = mFIHistoryItems.Search(oFilters)
                        If aFIHistoryItems.Count > 0 Then
                            For Each FIItem As FIHistoryItem In aFIHistoryItems
                                If FIItem.HasShoppingList Then
                                    radParticipant.Enabled = True
                                    radHousehold.Enabled = True
                                    btnPrintShopping.Enabled = True
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        DisablePrintOptions = True
                    End If

                Else
                    DisablePrintOptions = True
                End If

            End If
            ' Set for the root node and whenever no set could be resolved, which turns off every
            ' print and detail control.
            If DisablePrintOptions Then
                btnPrintOrder.Enabled = False
                btnPrintReceipt.Enabled = False
                btnShowDetails.Enabled = False
                radParticipant.Enabled = False
                radHousehold.Enabled = False
                btnPrintShopping.Enabled = False
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            oFICheckPackage = Nothing
            oSelectedNode = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Opens check details without blocking, passing the current set and check, either of which can
    ''' be Nothing.
    ''' </summary>
    Private Sub btnShowDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowDetails.Click
        Dim oFrmFICheckDetails As frmCheckDetails
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            oFrmFICheckDetails = New frmCheckDetails
            oFrmFICheckDetails.SelectedCheckSet = mSelectedFISetHistoryItem
            oFrmFICheckDetails.SelectedCheck = mSelectedFIHistoryItem
            oFrmFICheckDetails.Show()

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnPrintOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintOrder.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Looks up the shipment notifications by the selected check's serial number and prints
            ' the order template only when at least one exists.
            Dim aShipmentNotificationItems As DirectShipmentNotificationItems = Instance.FoodInstrumentServiceAgent.GetDirectShipmentOrderNotifications(mSelectedFIHistoryItem.SerialNumber)
            If aShipmentNotificationItems IsNot Nothing AndAlso aShipmentNotificationItems.Count > 0 Then
                Dim dsnReport As DirectShipmentOfFormulaNotificationReport = New DirectShipmentOfFormulaNotificationReport(aShipmentNotificationItems, DirectShipmentOfFormulaNotificationReport.TemplateType.PrintOrder)
                dsnReport.Print()
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnPrintReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintReceipt.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Same lookup as the print order handler, but prints the receipt template.
            Dim aShipmentNotificationItems As DirectShipmentNotificationItems = Instance.FoodInstrumentServiceAgent.GetDirectShipmentOrderNotifications(mSelectedFIHistoryItem.SerialNumber)
            If aShipmentNotificationItems IsNot Nothing AndAlso aShipmentNotificationItems.Count > 0 Then
                Dim dsnReport As DirectShipmentOfFormulaNotificationReport = New DirectShipmentOfFormulaNotificationReport(aShipmentNotificationItems, DirectShipmentOfFormulaNotificationReport.TemplateType.PrintReceipt)
                dsnReport.Print()
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the batch for the selected set, fills the confirmation dialog with the set, batch and
    ''' issue details, and rebinds the tree when the dialog returns OK, so the set text picks up the
    ''' new confirmed date.
    ''' </summary>
    Private Sub btnReceiptConfirmation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceiptConfirmation.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim batchIssueDetail As BatchIssueDetail = New BatchIssueDetail
            batchIssueDetail = Instance.FoodInstrumentServiceAgent().GetBatchIssueDetailByFISet(mSelectedFISetHistoryItem.FoodInstrumentSetID)

            If Not batchIssueDetail Is Nothing Then

                Using frmBatchIssueReceiptConfirmation As frmBatchIssueReceiptConfirmation = New frmBatchIssueReceiptConfirmation()

                frmBatchIssueReceiptConfirmation.StateWicId = mSelectedFISetHistoryItem.StateWicID
                frmBatchIssueReceiptConfirmation.FoodInstrumentSetID = mSelectedFISetHistoryItem.FoodInstrumentSetID
                frmBatchIssueReceiptConfirmation.BatchID = batchIssueDetail.BatchIssueID
                Dim batchIssueHistory As dsBatchIssueHistory = New dsBatchIssueHistory()
                batchIssueHistory = Instance.FoodInstrumentServiceAgent.GetBatchIssueHistory("", "", "", "", "", "", batchIssueDetail.BatchIssueID, 1)

                If Not batchIssueHistory Is Nothing AndAlso batchIssueHistory.BatchIssueHistory.Rows.Count > 0 Then
                    ' Only the first returned history row supplies the issue date and issuer, and
                    ' a null issuer becomes an empty string.
                    Dim batchIssueRow As dsBatchIssueHistory.BatchIssueHistoryRow = DirectCast(batchIssueHistory.BatchIssueHistory.Rows.Item(0), dsBatchIssueHistory.BatchIssueHistoryRow)
                    frmBatchIssueReceiptConfirmation.IssuedDate = batchIssueRow.IssueDate
                    frmBatchIssueReceiptConfirmation.IssuedBy = If(batchIssueRow.IsIssuedByNull, "", batchIssueRow.IssuedBy)
                End If

                If frmBatchIssueReceiptConfirmation.ShowDialog() = DialogResult.OK Then
                    ' BindItems clears and rebuilds every node, so the tree is rebuilt from the
                    ' current properties after confirmation.
                    BindItems()
                    tvFIHistory.Refresh()
                End If

                End Using

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

#End Region


End Class
