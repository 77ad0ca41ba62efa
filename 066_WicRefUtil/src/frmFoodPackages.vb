' Shows default food packages and their items as a three-level tree: one root heading, the
' packages under it, and each package's items under that. It lets a user with Update permission
' add, edit, delete and preview them. On load, package info and food items arrive from the food
' instrument service as XML and are translated into mFoodPackageInfo and mFoodItems, and then
' DisplayData rebuilds the tree from them. Selecting a node routes on its Tag to fill the details
' labels and set button states. Add and edit run modal update dialogs and then patch the
' collections and nodes in place, while delete calls the service first. Package nodes carry the
' package id in SelectedValue1 and item nodes also carry the item id in SelectedValue2. Several
' lookups locate a package by its node Index, so tree order must match the order of
' mFoodPackageInfo.FoodPackages.
Option Strict Off
Option Explicit On
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataServices
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.FoodInstruments
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.Security

Public Class frmFoodPackages
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	''' <summary>
	''' Created in Load and used for the form icon, the toolbar images and the message strings
	''' fetched by id; DeleteFoodPackage replaces it with a new instance when a service delete
	''' fails.
	''' </summary>
	Dim mResourceManager As WIC.Common.ResourceManager
	''' <summary>
	''' Holds both the FoodPackages and FoodPackageItems collections; every add, edit and delete
	''' updates it alongside the tree so later selection lookups find the same objects the nodes
	''' describe.
	''' </summary>
	Dim mFoodPackageInfo As WIC.FoodInstruments.FoodPackageInfo
	''' <summary>
	''' Used only to turn a FoodItemId into a description for item node text, so it must be loaded
	''' before DisplayData runs.
	''' </summary>
	Dim mFoodItems As FoodItems
	''' <summary>
	''' Warnings gathered by one delete; it is cleared at the start of each DeleteFoodPackage and
	''' thrown as a FormVerificationException when it is not empty.
	''' </summary>
	Dim mBrokenRules As New Rules
	''' <summary>
	''' Status cache that GetWicStatusDescription fills on first use and keeps for the life of the
	''' form.
	''' </summary>
	Dim mWicStatuses As New WicStatuses
	''' <summary>
	''' Agency and clinic of the current staff member's location, read at the end of Load and passed
	''' to CheckProcess when building a preview.
	''' </summary>
	Dim mAgencyID As String
	Dim mClinicID As String

	Private Const WindowTitle As String = "Default Food Package/Default Food Package Item"
	''' <summary>
	''' The three Tag values below mark the tree levels; every Select Case on SelectedNode.Tag
	''' compares against them, so changing one changes routing in the add, delete, edit, preview and
	''' selection code.
	''' </summary>
	Private Const FoodPackageRef As String = "FoodPackage"
	Private Const FoodPackageItemRef As String = "FoodPackItem"
	Private Const ParentNodeTag As String = "P"
	Private Const ParentNodeHeading As String = "(All Default Food Packages)"

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	'--------------------------------------------------------------------------------
	' AddFoodPackageItemNodeToTreeView Method
	'
	' Add a food package item to the tree view. Doesn't add the item to the treeview
	' until the save button is pressed in the update dialog
	'--------------------------------------------------------------------------------
	Private Sub AddFoodPackageItemNodeToTreeView()
		Dim currentFoodPackageId As Integer
		Dim newFoodPackageItemNode As New ExtendedTreeNode
		Dim foodPackageNode As ExtendedTreeNode
		Dim frmUpdate As frmUpdateFoodPackageItem = Nothing

		Try
			foodPackageNode = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)
			' SelectedValue1 holds the package id on both package and item nodes, so this works
			' whether a package or one of its items is selected; Val yields 0 for non-numeric
			' text.
			currentFoodPackageId = CInt(Val(foodPackageNode.SelectedValue1))
			' Collects the food item ids already in this package for the dialog's constructor; for
			' a package 12 holding items for food items 5 and 9, the list is {5, 9}.
			Dim currentFoodPackageItemIds As New List(Of Integer)
			For Each currentFoodPackageItem As FoodPackageItem In mFoodPackageInfo.FoodPackageItems
				If currentFoodPackageItem.FoodPackageId = currentFoodPackageId Then
					currentFoodPackageItemIds.Add(currentFoodPackageItem.FoodItemId)
				End If
			Next

			frmUpdate = New frmUpdateFoodPackageItem(currentFoodPackageItemIds)

			Dim filters As New DataAccess.Filters
			' Search(...)(0) expects the selected package id to exist in FoodPackages; when the
			' collection is empty the dialog opens without a status code or default package id.
			filters.Add(New DataAccess.Filter("FoodPackageId", DataAccess.OperatorType.Equal, currentFoodPackageId), DataAccess.ComparerType.[And])
			Dim foodPackage As FoodPackage
			If mFoodPackageInfo.FoodPackages.Count > 0 Then
				foodPackage = CType(mFoodPackageInfo.FoodPackages.Search(filters)(0), FoodPackage)

				frmUpdate.WicStatusCode = foodPackage.WicStatusCode
				frmUpdate.DefaultFoodPackageId = foodPackage.FoodPackageId
			End If

			' Captures the node selected before the dialog so it can be reselected just before the
			' new node is attached.
			newFoodPackageItemNode = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)
			frmUpdate.FormMode = FormModeTypeEnum.CREATE
			If frmUpdate.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				' When an item node was selected, the new item is attached to its parent package
				' node so items stay exactly one level below packages.
				If foodPackageNode.Tag = FoodPackageItemRef Then
					foodPackageNode = CType(tvFoodPackage.SelectedNode.Parent, ExtendedTreeNode)
				End If
				Dim benefitsPackageItem As FoodPackageItem
				benefitsPackageItem = frmUpdate.SelectedFoodPackageItem
				mFoodPackageInfo.FoodPackageItems.Add(benefitsPackageItem)

				Dim packageItemNode As New ExtendedTreeNode
				packageItemNode.Text = GetFoodPackageItemDescription(benefitsPackageItem)
				packageItemNode.Tag = FoodPackageItemRef
				' These values match the item nodes DisplayData builds, so later selection, edit
				' and delete lookups by SelectedValue2 find the new item.
				packageItemNode.SelectedValue1 = CStr(currentFoodPackageId)
				packageItemNode.SelectedValue2 = CStr(benefitsPackageItem.FoodPackageItemId)
				tvFoodPackage.SelectedNode = newFoodPackageItemNode
				foodPackageNode.Nodes.Add(packageItemNode)

				' Selecting the new node raises AfterSelect, which fills the details panel for the
				' new item.
				tvFoodPackage.SelectedNode = packageItemNode
				packageItemNode = Nothing
			End If
		Finally
			' Disposes the dialog whether or not the search or dialog threw.
			If frmUpdate IsNot Nothing Then
				frmUpdate.Dispose()
			End If
		End Try

	End Sub
	''' <summary>
	''' Reached from AddFoodPackage when the root is selected; the new package is added to
	''' FoodPackages and appended under the root. Because AfterSelect and PrepareForPreview find
	''' packages by node Index, the collection and the root's child list must stay in the same
	''' order.
	''' </summary>
	Private Sub AddFoodPackageNodeToTreeView()
		Dim foodPackageItemNode As ExtendedTreeNode = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)
		Dim frmUpdate As New frmUpdateFoodPackage

		frmUpdate.FormMode = FormModeTypeEnum.CREATE
		If frmUpdate.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			mFoodPackageInfo.FoodPackages.Add(frmUpdate.SelectedFoodPackage)

			Dim packageNode As New ExtendedTreeNode
			With frmUpdate
				packageNode.Text = GetFoodPackageDescription(frmUpdate.SelectedFoodPackage)
				packageNode.SelectedValue1 = CStr(frmUpdate.SelectedFoodPackage.FoodPackageId)
				packageNode.Tag = FoodPackageRef
				' Reselects the node captured before the dialog so the new package lands under the
				' root rather than under whatever the dialog left selected.
				tvFoodPackage.SelectedNode = foodPackageItemNode
				tvFoodPackage.SelectedNode.Nodes.Add(packageNode)
			End With
			packageNode = Nothing
		End If
		frmUpdate.Dispose()
	End Sub
	''' <summary>
	''' Builds item text as the food item name followed by the item id in parentheses, for example
	''' food item "Milk" with item id 31 gives "Milk(31)"; throws if the FoodItemId is not in
	''' mFoodItems.
	''' </summary>
	Private Function GetFoodPackageItemDescription(ByVal foodPackageItem As FoodPackageItem) As String
		Dim returnValue As New System.Text.StringBuilder
		returnValue.Append(GetFoodItemName(foodPackageItem.FoodItemId))
		returnValue.Append("(")
		returnValue.Append(foodPackageItem.FoodPackageItemId)
		returnValue.Append(")")
		Return returnValue.ToString
	End Function

	''' <summary>
	''' Builds package text as description plus id in parentheses, for example "Infant" with id 12
	''' gives "Infant(12)".
	''' </summary>
	Private Function GetFoodPackageDescription(ByVal foodPackage As FoodPackage) As String
		Dim returnValue As New System.Text.StringBuilder
		returnValue.Append(foodPackage.Description)
		returnValue.Append("(")
		returnValue.Append(foodPackage.FoodPackageId)
		returnValue.Append(")")
		Return returnValue.ToString
	End Function

	''' <summary>
	''' Returns the Description of the first cached status whose code equals wicStatusCode; Nothing
	''' is returned only when Search itself returns Nothing.
	''' </summary>
	Private Function GetWicStatusDescription(ByVal wicStatusCode As String) As String

		Dim filters As New DataAccess.Filters
		Dim matchingWicStatuses As WicStatuses

		If mWicStatuses.Count = 0 Then
			Dim localRefData As New LocalReferenceData
			' The load happens only while the cache is empty, so an empty result is fetched again
			' on the next call.
			localRefData.GetData(LocalReferenceData.TableEnum.WicStatus, Mapping.WicStatusMapping.GetMappings, mWicStatuses, Nothing, False)
			localRefData = Nothing
		End If

		filters.Add(New DataAccess.Filter("WicStatusCode", DataAccess.OperatorType.Equal, wicStatusCode), DataAccess.ComparerType.[And])
		matchingWicStatuses = CType(mWicStatuses.Search(filters), WicStatuses)
		filters = Nothing

		If Not matchingWicStatuses Is Nothing Then
			Return matchingWicStatuses(0).Description
		End If

		Return Nothing
	End Function

	Private Sub LoadIcons()
		Try
			'  Set the form icon
			Me.Icon = mResourceManager.GetIcon(4127)

			' Images are added in this order, so their positions 0 to 3 are the ImageIndex values
			' assigned to the four buttons below; reordering these lines changes which icon each
			' button shows.
			With ilOperations
				'  Add toolbar and treeview icons
				.Images.Add(mResourceManager.GetImage(80))
				.Images.Add(mResourceManager.GetImage(81))
				.Images.Add(mResourceManager.GetImage(8))
				.Images.Add(mResourceManager.GetImage(18))
			End With

			'  Set the ImageList property of the Toolbar 
			tbOperations.ImageList = ilOperations

			'  Associate toolbar button with tool icon 
			tbbAdd.ImageIndex = 0
			tbbDelete.ImageIndex = 1
			tbbExpandAll.ImageIndex = 2
			tbbCollapseAll.ImageIndex = 3

			' Colorize the displayed values on the read-only screen
			lblIDVal.ForeColor = System.Drawing.SystemColors.Highlight
			lblDescriptionVal.ForeColor = System.Drawing.SystemColors.Highlight
			lblWicVal.ForeColor = System.Drawing.SystemColors.Highlight
			lblQuantityVal.ForeColor = System.Drawing.SystemColors.Highlight

		Catch ex As Exception
			Throw ex
		End Try

	End Sub
	''' <summary>
	''' Clears and rebuilds the whole tree from mFoodPackageInfo and, on the way, recomputes each
	''' package's TotalQuantity. That total is the sum of SuggestedQuantity over the package's items
	''' with a positive FoodItemId; items with quantities 2 and 3 give 5.
	''' </summary>
	Private Sub DisplayData()
		Try
			Dim currentFoodPackage As FoodPackage
			Dim totalQuantity As Integer
			Dim foodPackageNode As ExtendedTreeNode
			Dim foodPackageItemNode As ExtendedTreeNode
			Dim filters As DataAccess.Filters
			Dim foodPackageItems As FoodPackageItems

			tvFoodPackage.Nodes.Clear()
			With mFoodPackageInfo
				' Now populate the treeview.
				foodPackageNode = New ExtendedTreeNode
				foodPackageNode.Text = ParentNodeHeading
				foodPackageNode.Tag = ParentNodeTag
				Me.tvFoodPackage.Nodes.Add(foodPackageNode)

				' Packages are added in collection order, so a package node's Index equals its
				' position in FoodPackages, which AfterSelect, btnEdit_Click and PrepareForPreview
				' depend on.
				For Each currentFoodPackage In .FoodPackages
					' Reset before summing so a rebuild does not add onto a total left from an
					' earlier display.
					currentFoodPackage.TotalQuantity = 0
					Dim packageNode As New ExtendedTreeNode
					packageNode.Text = GetFoodPackageDescription(currentFoodPackage)
					packageNode.Tag = FoodPackageRef
					packageNode.SelectedValue1 = CStr(currentFoodPackage.FoodPackageId)
					foodPackageNode.Nodes.Add(packageNode)

					foodPackageItems = New FoodPackageItems

					filters = New DataAccess.Filters
					filters.Add(New DataAccess.Filter("FoodPackageId", DataAccess.OperatorType.Equal, currentFoodPackage.FoodPackageId), DataAccess.ComparerType.[And])
					' Items are matched to this package by FoodPackageId, so an item whose package
					' id matches no package gets no node.
					foodPackageItems = CType(.FoodPackageItems.Search(filters), FoodPackageItems)

					For Each currentFoodPackageItem As FoodPackageItem In foodPackageItems
						foodPackageItemNode = New ExtendedTreeNode
						' Items with FoodItemId of 0 or less get no node and add nothing to the
						' total.
						If currentFoodPackageItem.FoodItemId > CInt(0) Then
							foodPackageItemNode.Text = GetFoodPackageItemDescription(currentFoodPackageItem)
							currentFoodPackage.TotalQuantity = currentFoodPackage.TotalQuantity + currentFoodPackageItem.SuggestedQuantity
							foodPackageItemNode.Tag = FoodPackageItemRef
							foodPackageItemNode.SelectedValue1 = CStr(currentFoodPackage.FoodPackageId)
							foodPackageItemNode.SelectedValue2 = CStr(currentFoodPackageItem.FoodPackageItemId)
							packageNode.Nodes.Add(foodPackageItemNode)
						End If
					Next
				Next
				' Selects and expands the root so the packages are visible; during Load the
				' AfterSelect handler is detached, so this selection does not run the details
				' logic.
				tvFoodPackage.SelectedNode = foodPackageNode
				tvFoodPackage.SelectedNode.Expand()
			End With

		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	Private Sub LoadFoodPackages()
		Dim xlator As DataAccess.Translator

		Try

			Dim serviceResult As String
			Try
				' Fresh instances replace any earlier data, so a reload does not merge with what
				' was shown before.
				mFoodPackageInfo = New FoodPackageInfo
				mFoodItems = New FoodItems

				serviceResult = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodPackageInfo()

				xlator = New DataAccess.Translator
				' Translator.fromXML fills the collection from the service's XML; both collections
				' are filled before DisplayData because item text needs food item names.
				xlator.fromXML(serviceResult, mFoodPackageInfo)

				serviceResult = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetAllFoodItems()
				xlator = New DataAccess.Translator
				xlator.fromXML(serviceResult, mFoodItems)

				' set the tree view with the new data.
				DisplayData()

			Catch ex As Exception
				Throw ex
			End Try
		Finally
			xlator = Nothing

		End Try

	End Sub
	''' <summary>
	''' Routes by the selected node's level: the root adds a new package, while a package or an item
	''' adds a new item to that package.
	''' </summary>
	Private Sub AddFoodPackage()
		Try
			Select Case CStr(tvFoodPackage.SelectedNode.Tag)
				Case ParentNodeTag
					AddFoodPackageNodeToTreeView()
				Case FoodPackageRef.ToString
					AddFoodPackageItemNodeToTreeView()
				Case FoodPackageItemRef.ToString
					AddFoodPackageItemNodeToTreeView()
			End Select

		Catch ex As Exception
			Throw ex
		End Try
	End Sub
	''' <summary>
	''' Asks for confirmation, serializes the matching package or item to XML and calls the service
	''' delete. Only an empty-string reply removes the object from mFoodPackageInfo and its node
	''' from the tree; any other reply leaves both unchanged and records a warning. Answering No
	''' does nothing.
	''' </summary>
	Private Sub DeleteFoodPackage()
		mBrokenRules.Clear()
		Dim filters As DataAccess.Filters
		Dim xlator As DataAccess.Translator
		Dim xmlIn As String = String.Empty
		Try
			Dim nodeTag As String
			Dim currentTag As ExtendedTreeNode

			Try
				' get the node tag type
				nodeTag = CStr(tvFoodPackage.SelectedNode.Tag)
				currentTag = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)

				Select Case nodeTag
					Case FoodPackageRef.ToString
						filters = New DataAccess.Filters
						' Val turns the node's package id text into a number for the filter; the
						' first match is the package named in the confirmation and sent to the
						' service.
						filters.Add(New DataAccess.Filter("FoodPackageID", DataAccess.OperatorType.Equal, Val(currentTag.SelectedValue1)), DataAccess.ComparerType.[And])
						Dim matchingFoodPackages As FoodPackages = CType(mFoodPackageInfo.FoodPackages.Search(filters), FoodPackages)
						If MsgBox(mResourceManager.GetString(5084) _
							   & " " & matchingFoodPackages(0).Description & "(" & matchingFoodPackages(0).FoodPackageId & ")?", _
							   MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
							xlator = New DataAccess.Translator()
							xlator.toXML(matchingFoodPackages(0), xmlIn)

							Dim deleteResults As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.DeleteFoodPackage(xmlIn)
							' An empty reply is the success case; any other text is treated as a
							' failure.
							If deleteResults = "" Then
								mFoodPackageInfo.FoodPackages.Remove(matchingFoodPackages(0))
								tvFoodPackage.SelectedNode.Remove()
							Else
								mResourceManager = New WIC.Common.ResourceManager
								mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, mResourceManager.GetString(10380), "", "")
							End If
						End If
					Case FoodPackageItemRef.ToString
						filters = New DataAccess.Filters
						filters.Add(New DataAccess.Filter("FoodPackageItemID", DataAccess.OperatorType.Equal, Val(currentTag.SelectedValue2)), DataAccess.ComparerType.[And])
						Dim matchingPackageItems As FoodPackageItems = CType(mFoodPackageInfo.FoodPackageItems.Search(filters), FoodPackageItems)
						If MsgBox(mResourceManager.GetString(5084) _
								& " " & GetFoodPackageItemDescription(matchingPackageItems(0)) & "?", _
							   MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
							xlator = New DataAccess.Translator()
							xlator.toXML(matchingPackageItems(0), xmlIn)

							' The reply overwrites xmlIn and is then tested the same way as the
							' package branch.
							xmlIn = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.DeleteFoodPackageItem(xmlIn)
							If xmlIn = "" Then
								mFoodPackageInfo.FoodPackageItems.Remove(matchingPackageItems(0))
								tvFoodPackage.SelectedNode.Remove()
							Else
								mResourceManager = New WIC.Common.ResourceManager
								mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, mResourceManager.GetString(10380), "", "")
							End If
						End If
				End Select

				' The exception carrying the warnings reaches the calling click handler, which
				' reports it through HandleException.
				If mBrokenRules.Count > 0 Then
					Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
				End If
			Catch ex As Exception
				Throw ex
			End Try

		Finally
			xlator = Nothing
			filters = Nothing
		End Try

	End Sub
	''' <summary>
	''' Returns the Description of the first food item whose id matches; the indexing throws when no
	''' item matches, and that exception is rethrown to the caller.
	''' </summary>
	Private Function GetFoodItemName(ByVal FoodItemId As Integer) As String
		Dim currentFilters As New DataAccess.Filters
		Dim foundItems As New FoodItems

		Try
			currentFilters.Add(New DataAccess.Filter("FoodItemId", DataAccess.OperatorType.Equal, FoodItemId), DataAccess.ComparerType.[And])
			foundItems = CType(mFoodItems.Search(currentFilters), FoodItems)

			Return foundItems(0).Description

		Catch ex As Exception
			Throw ex
		Finally
			currentFilters = Nothing
			foundItems = Nothing
		End Try
	End Function

	''' <summary>
	''' Reads the status table into a new collection on each call, without using mWicStatuses,
	''' filters it by code and returns the first Description.
	''' </summary>
	Private Function GetWicStatus(ByVal WicStatusCode As String) As String
		Dim currentFilters As New DataAccess.Filters
		Dim foundCodes As New WicStatuses
		Dim localData As New LocalReferenceData


		Try
			localData.GetData(LocalReferenceData.TableEnum.WicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, foundCodes, Nothing, False)
			currentFilters.Add(New DataAccess.Filter("WicStatusCode", DataAccess.OperatorType.Equal, WicStatusCode), DataAccess.ComparerType.[And])

			foundCodes = CType(foundCodes.Search(currentFilters), WicStatuses)

			Return foundCodes(0).Description

		Catch ex As Exception
			Throw ex
		Finally
			currentFilters = Nothing
			foundCodes = Nothing
			localData = Nothing
		End Try
	End Function
	''' <summary>
	''' Fills the details labels for a package. The WIC value reads as the status description
	''' followed by the code in parentheses. The quantity row is hidden because packages show no
	''' quantity, and add and delete are enabled.
	''' </summary>
	Private Sub ShowFoodPackageDetailsPanel(ByVal foodPackage As FoodPackage)
		Dim wicDescTextBuilder As System.Text.StringBuilder

		lblID.Text = "Default Food Package ID"
		lblIDVal.Text = CStr(foodPackage.FoodPackageId)
		lblIDVal.Text = lblIDVal.Text.Trim(CChar(")"))

		lblDescription.Text = "Internal Description"
		lblDescriptionVal.Text = foodPackage.Description

		lblWICCategory.Text = "WIC Category"

		wicDescTextBuilder = New System.Text.StringBuilder
		wicDescTextBuilder.Append(GetWicStatusDescription(foodPackage.WicStatusCode))
		wicDescTextBuilder.Append("(")
		wicDescTextBuilder.Append(foodPackage.WicStatusCode)
		wicDescTextBuilder.Append(")")
		lblWicVal.Text = wicDescTextBuilder.ToString
		wicDescTextBuilder = Nothing

		btnAdd.Enabled = True
		lblQuantity.Visible = False
		lblQuantityVal.Visible = False
		tbbAdd.Enabled = True
		tbbDelete.Enabled = True


	End Sub

	''' <summary>
	''' Fills the details labels for an item, reusing the WIC category row to show the owning
	''' package id and showing the quantity row with SuggestedQuantity.
	''' </summary>
	Private Sub ShowFoodPackageItemDetailsPanel(ByVal foodPackageItem As FoodPackageItem)

		lblID.Text = "Default Food Package Item ID"
		lblIDVal.Text = CStr(foodPackageItem.FoodPackageItemId)
		lblIDVal.Text = lblIDVal.Text.Trim(CChar(")"))

		lblDescription.Text = "Prescription Item Description"
		lblDescriptionVal.Text = GetFoodPackageItemDescription(foodPackageItem)

		'Change data in those controls
		lblWICCategory.Text = "Food Package ID "
		lblWicVal.Text = CStr(foodPackageItem.FoodPackageId)

		'Change data in those controls
		lblQuantity.Visible = True
		lblQuantityVal.Visible = True
		lblQuantity.Text = "Quantity"
		lblQuantityVal.Text = CStr(foodPackageItem.SuggestedQuantity)

		tbbDelete.Enabled = True
		btnAdd.Enabled = True
		tbbAdd.Enabled = True
	End Sub
	''' <summary>
	''' Used when the root is selected and after expand or collapse: it blanks the labels and
	''' disables edit and delete, leaving add enabled because the root allows adding a package.
	''' </summary>
	Private Sub ClearDetailsPanel()
		'Change data in those controls
		lblID.Text = ""
		lblIDVal.Text = ""
		lblIDVal.Text = ""

		lblDescription.Text = ""
		lblDescriptionVal.Text = ""

		lblWICCategory.Text = ""
		lblWicVal.Text = ""

		lblQuantity.Text = ""
		lblQuantityVal.Text = ""

		btnAdd.Enabled = True
		btnEdit.Enabled = False
		btnDelete.Enabled = False

		tbbAdd.Enabled = True
		tbbDelete.Enabled = False
		tbbDelete.Enabled = False
	End Sub

	''' <summary>
	''' Builds a BenefitsIssuance from the selected package's items dated from today. CheckProcess
	''' turns that into a food instrument set, and each instrument becomes a voided Check carrying
	''' its items. On any error HandleException reports it and previewDocument.Checks is left unset,
	''' while the caller still opens the preview.
	''' </summary>
	Private Sub PrepareForPreview(ByVal previewDocument As CheckDocument)
		Try
			Dim useCustom As Boolean = False
			' The presence of CheckDocumentCustom.xml in the application base directory decides
			' whether each check item also carries a base food category.
			If IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "CheckDocumentCustom.xml") Then
				useCustom = True
			End If
			Dim CheckProcessor As New WIC.Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
			' The package is found by the selected node's Index, which matches its position in
			' FoodPackages only while tree order mirrors the collection.
			Dim currentPackage As FoodPackage = mFoodPackageInfo.FoodPackages(tvFoodPackage.SelectedNode.Index)

			Dim foodPackageItems As New FoodPackageItems
			Dim currentFilters As New DataAccess.Filters
			currentFilters.Add(New DataAccess.Filter("FoodPackageId", DataAccess.OperatorType.Equal, currentPackage.FoodPackageId), DataAccess.ComparerType.[And])

			foodPackageItems = CType(mFoodPackageInfo.FoodPackageItems.Search(currentFilters), FoodPackageItems)

			Dim newCard As New BenefitsIssuance
			With newCard
				.FDTU = Date.Today
				' The last day to use is 30 days after the first day, both counted from today.
				.LDTU = DateAdd(DateInterval.Day, 30, Date.Today)
				.IssueDate = Date.Today
				.PackageSize = "0"
				.OrigPackageSize = "0"
				.ComplianceBuy = False
				.PrescriptionDate = Date.Today
				.WicStatusCode = currentPackage.WicStatusCode
				' The package's WIC status and age category steer how CheckProcess converts its
				' items into issuance items.
				.BenefitsIssuanceItems = CheckProcessor.ConvertFoodPackageItemsToBenefitsIssuanceItems(currentPackage.WicStatusCode, currentPackage.AgeCategoryId, foodPackageItems)
			End With

			Dim curFoodInstrumentSet As FoodInstrumentSet = CheckProcessor.CreateFoodInstrumentSetForIssuance(newCard, Nothing)
			Dim curChecks As New ArrayList
			For Each defaultCheck As WIC.FoodInstruments.FoodInstrument In curFoodInstrumentSet.FoodInstruments
				Dim newCheck As CheckDocument.Check
				If useCustom Then
					newCheck = New CheckDocument.Check
				Else
					newCheck = New CheckDocument.Check
				End If
				' Every identifying field is set to VOID and IsVoided is true, so the preview
				' shows no participant or account values.
				newCheck.ItemsOnCheck = New ArrayList
				With newCheck
					.ParticipantName = "VOID VOID VOID VOID"
					.IsVoided = True
					.StateWicId = "VOID"
					.FDTU = "VOID"
					.LDTU = "VOID"
					.CheckNumber = "VOID"
					.AuxOnUs = "VOID"
					.Transit = "VOID"
					.OnUs = "VOID"
				End With
				For Each checkItem As WIC.FoodInstruments.FoodInstrumentItem In defaultCheck.FoodInstrumentItems
					Dim newItem As CheckDocument.CheckItem
					If useCustom Then
						Dim newFood As New FoodInfo
						newItem = New CheckDocument.CheckItem
						' With the custom layout, each item's FoodItem is fetched through FoodInfo
						' to copy its BaseFoodCategoryId.
						Dim currentFood As FoodItem = newFood.GetFoodItem(checkItem.FoodItemId)
						newItem.BaseFoodCategoryID = currentFood.BaseFoodCategoryId
					Else
						newItem = New CheckDocument.CheckItem
					End If

					newItem.Quanity = checkItem.ItemQuantity
					newItem.Description = checkItem.Description
					newCheck.ItemsOnCheck.Add(newItem)
				Next
				curChecks.Add(newCheck)
			Next

			previewDocument.Checks = curChecks
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub

	''' <summary>
	''' Acts only on package nodes. It picks the custom or standard check document by the same file
	''' test as PrepareForPreview and fills it. It then shows it in a print preview dialog with the
	''' Print toolbar button hidden, and disposes both after the dialog closes.
	''' </summary>
	Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Select Case CStr(tvFoodPackage.SelectedNode.Tag)
				Case FoodPackageRef.ToString
					Dim currentNode As ExtendedTreeNode = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)
					Dim useCustom As Boolean
					If IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "CheckDocumentCustom.xml") Then
						useCustom = True
					End If
					Dim previewDocument As CheckDocument
					If useCustom Then
						previewDocument = New CheckDocumentCustom
					Else
						previewDocument = New CheckDocument
					End If
					Dim checkPreview As New PrintPreviewDialog
					PrepareForPreview(previewDocument)
					checkPreview.Document = previewDocument
					Dim tools As New ToolBar

					' Finds the preview dialog's toolbar by type name and hides the first button
					' whose tooltip is "Print"; Exit For stops after that button.
					For Each currentControl As System.Windows.Forms.Control In checkPreview.Controls
						If currentControl.GetType.FullName = "System.Windows.Forms.ToolBar" Then
							tools = CType(currentControl, ToolBar)
							For Each currentButton As System.Windows.Forms.ToolBarButton In tools.Buttons
								If currentButton.ToolTipText = "Print" Then
									currentButton.Visible = False
									Exit For
								End If
							Next
						End If
					Next

					checkPreview.StartPosition = FormStartPosition.CenterScreen
					checkPreview.Text = "Food Package Distribution Preview"
					checkPreview.ShowDialog()
					previewDocument.Dispose()
					checkPreview.Dispose()
			End Select
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Detaches the AfterSelect handler while icons and data load so that DisplayData's selection
	''' of the root does not run the details logic. The Finally block reattaches it even when
	''' loading fails.
	''' </summary>
	Private Sub frmFoodPackages_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Cursor = Cursors.WaitCursor
		Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

		RemoveHandler tvFoodPackage.AfterSelect, New System.Windows.Forms.TreeViewEventHandler(AddressOf Me.tvFoodPackage_AfterSelect)
		Try
			mResourceManager = New ResourceManager

			Me.Text = WindowTitle

			tbbDelete.Enabled = False

			LoadIcons()
			LoadFoodPackages()

			btnEdit.Enabled = False
			btnDelete.Enabled = False

			' The location ids are read after loading and are needed only by the preview.
			mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
			mClinicID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			AddHandler tvFoodPackage.AfterSelect, New System.Windows.Forms.TreeViewEventHandler(AddressOf Me.tvFoodPackage_AfterSelect)
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Try
			Me.Dispose()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub

	''' <summary>
	''' Routes on the selected node's Tag. The root clears the details panel. A package enables add
	''' and preview and shows the package found by node Index. An item is found by SelectedValue2
	''' and disables add and preview. Edit and delete are enabled for every non-root node.
	''' </summary>
	Private Sub tvFoodPackage_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFoodPackage.AfterSelect
		Me.Cursor = Cursors.WaitCursor
		Try
			Select Case CStr(tvFoodPackage.SelectedNode.Tag)
				Case ParentNodeTag
					ClearDetailsPanel()
				Case Else
					btnEdit.Enabled = True
					btnDelete.Enabled = True
					tbbDelete.Enabled = True
					btnPreview.Enabled = False

					Dim selectedNode As ExtendedTreeNode = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)


					Select Case CStr(tvFoodPackage.SelectedNode.Tag).ToString
						Case FoodPackageRef.ToString
							btnAdd.Enabled = True
							tbbAdd.Enabled = True
							btnPreview.Enabled = True
							Dim currentPackage As FoodPackage = mFoodPackageInfo.FoodPackages(tvFoodPackage.SelectedNode.Index)
							ShowFoodPackageDetailsPanel(currentPackage)
						Case FoodPackageItemRef.ToString
							Dim filters As New DataAccess.Filters
							' The filter compares FoodPackageItemId with the node's SelectedValue2
							' text.
							filters.Add(New DataAccess.Filter("FoodPackageItemId", DataAccess.OperatorType.Equal, selectedNode.SelectedValue2), DataAccess.ComparerType.[And])
							Dim matchingBenefitsPackageItem As FoodPackageItem = CType(mFoodPackageInfo.FoodPackageItems.Search(filters)(0), FoodPackageItem)
							ShowFoodPackageItemDetailsPanel(matchingBenefitsPackageItem)
							btnAdd.Enabled = False
							tbbAdd.Enabled = False
							btnPreview.Enabled = False
					End Select
			End Select
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Deleting requires Update access to the FoodPackages feature; otherwise a resource message
	''' formatted with "delete" and the window title is shown.
	''' </summary>
	Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, FeatureTypeEnum.FoodPackages) Then
				DeleteFoodPackage()
			Else
				MsgBox(ResourceManager.GetString(5109, "delete", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)
			End If
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Adding uses the same Update permission check as delete, with "add" in the refusal message.
	''' </summary>
	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, FeatureTypeEnum.FoodPackages) Then
				AddFoodPackage()
			Else
				MsgBox(ResourceManager.GetString(5109, "add", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)
			End If
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Edits the selected package or item in a modal dialog after the Update permission check. On
	''' OK it refreshes the node text. In both outcomes it refreshes the details panel and reselects
	''' the node captured before the dialog.
	''' </summary>
	Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, FeatureTypeEnum.FoodPackages) Then
				Dim filters As DataAccess.Filters
				Dim currentTag As String
				currentTag = CStr(tvFoodPackage.SelectedNode.Tag)

				Select Case currentTag.ToString
					Case FoodPackageRef.ToString
						Dim selectedPackge As ExtendedTreeNode = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)
						Dim frmUpdate As New frmUpdateFoodPackage

						frmUpdate.FormMode = FormModeTypeEnum.UPDATE

						filters = New DataAccess.Filters
						' The package id comes from lblIDVal, which AfterSelect filled for the
						' selected package through ShowFoodPackageDetailsPanel.
						filters.Add(New DataAccess.Filter("FoodPackageId", DataAccess.OperatorType.Equal, lblIDVal.Text), DataAccess.ComparerType.[And])

						Dim matchingPackages As FoodPackages = CType(Me.mFoodPackageInfo.FoodPackages.Search(filters), FoodPackages)
						frmUpdate.SelectedFoodPackage = matchingPackages(0)

						If frmUpdate.ShowDialog = DialogResult.OK Then
							With frmUpdate
								tvFoodPackage.SelectedNode.Tag = FoodPackageRef
								tvFoodPackage.SelectedNode.Text = GetFoodPackageDescription(frmUpdate.SelectedFoodPackage)
							End With
						End If

						ShowFoodPackageDetailsPanel(frmUpdate.SelectedFoodPackage)

						'Select the previous node
						tvFoodPackage.SelectedNode = selectedPackge

						'cleanup
						frmUpdate.Dispose()
					Case FoodPackageItemRef.ToString
						Dim capturedNode As New ExtendedTreeNode
						capturedNode = CType(tvFoodPackage.SelectedNode, ExtendedTreeNode)
						Dim currentFoodPackageId As Integer = CInt(Val(capturedNode.SelectedValue1))

						filters = New DataAccess.Filters
						filters.Add(New DataAccess.Filter("FoodPackageItemId", DataAccess.OperatorType.Equal, capturedNode.SelectedValue2), DataAccess.ComparerType.[And])

						Dim matchingFoodPackageItems As FoodPackageItems = CType(Me.mFoodPackageInfo.FoodPackageItems.Search(filters), FoodPackageItems)
						Dim currentFoodPackageItem As FoodPackageItem = matchingFoodPackageItems(0)
						Dim currentFoodPackageItemIds As New List(Of Integer)
						For Each foodPackageItem As FoodPackageItem In mFoodPackageInfo.FoodPackageItems
							' Collects the other food items in the same package, leaving out the
							' edited item's own food item; for a package with food items 5, 9 and
							' 14, editing the item for 9 gives {5, 14}.
							If foodPackageItem.FoodPackageId = currentFoodPackageId AndAlso foodPackageItem.FoodItemId <> currentFoodPackageItem.FoodItemId Then
								currentFoodPackageItemIds.Add(foodPackageItem.FoodItemId)
							End If
						Next

						Dim updateFoodPackageItem As New frmUpdateFoodPackageItem(currentFoodPackageItemIds)

						updateFoodPackageItem.FormMode = FormModeTypeEnum.UPDATE
						updateFoodPackageItem.SelectedFoodPackageItem = currentFoodPackageItem

						' The status code comes from the parent package, located by the parent
						' node's Index in FoodPackages.
						updateFoodPackageItem.WicStatusCode = mFoodPackageInfo.FoodPackages.Item(tvFoodPackage.SelectedNode.Parent.Index).WicStatusCode

						If updateFoodPackageItem.ShowDialog = DialogResult.OK Then
							' When the dialog hands back a different object, the old item is
							' replaced in the collection; when it returns the same object, the
							' edits were made on it in place.
							If updateFoodPackageItem.SelectedFoodPackageItem IsNot currentFoodPackageItem Then
								mFoodPackageInfo.FoodPackageItems.Remove(currentFoodPackageItem)
								mFoodPackageInfo.FoodPackageItems.Add(updateFoodPackageItem.SelectedFoodPackageItem)
							End If
							With updateFoodPackageItem
								Me.tvFoodPackage.SelectedNode.Text = GetFoodPackageItemDescription(updateFoodPackageItem.SelectedFoodPackageItem)

							End With
						End If

						'assign detail info to the Panel
						ShowFoodPackageItemDetailsPanel(updateFoodPackageItem.SelectedFoodPackageItem)
						tvFoodPackage.SelectedNode = capturedNode
						' Keeps add disabled for an item node, matching the state AfterSelect sets
						' for items.
						Me.btnAdd.Enabled = False

						'Clean up
						capturedNode = Nothing
						updateFoodPackageItem.Dispose()

				End Select
			Else
				MsgBox(ResourceManager.GetString(5109, "edit", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)
			End If
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub tbOperations_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbOperations.ButtonClick
		' Routes by the clicked button's position: 0 adds and 1 deletes, each behind the same
		' Update permission check as the form buttons, while 3 and 4 expand or collapse the tree
		' and reselect the root.
		Select Case Me.tbOperations.Buttons.IndexOf(e.Button)
			Case CInt(0)  ' Add
				If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, FeatureTypeEnum.FoodPackages) Then
					AddFoodPackage()
				Else
					MsgBox(ResourceManager.GetString(5109, "add", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)
				End If

			Case CInt(1)  ' Delete
				If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, FeatureTypeEnum.FoodPackages) Then
					DeleteFoodPackage()
				Else
					MsgBox(ResourceManager.GetString(5109, "delete", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)
				End If

			Case CInt(3)  ' Expand all
				Me.tvFoodPackage.ExpandAll()
				Me.tvFoodPackage.SelectedNode = Me.tvFoodPackage.Nodes(0)
			Case CInt(4)  ' Collapse all
				Me.tvFoodPackage.CollapseAll()
				Me.tvFoodPackage.SelectedNode = Me.tvFoodPackage.Nodes(0)
				tvFoodPackage.Nodes(0).Expand()
		End Select

		' After expand or collapse the root is selected, so the details panel is cleared to match.
		If Me.tbOperations.Buttons.IndexOf(e.Button) = CInt(3) Or Me.tbOperations.Buttons.IndexOf(e.Button) = CInt(4) Then
			ClearDetailsPanel()
		End If

	End Sub

	''' <summary>
	''' Disposes the form in the same way as btnClose_Click, reporting any error through
	''' HandleException.
	''' </summary>
	Private Sub miClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Me.Dispose()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub

End Class
