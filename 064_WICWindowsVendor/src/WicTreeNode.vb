' Shows one vendor occurrence (an event or a followup activity) or a plain root label as a tree
' node, and builds its subtree from the occurrence's followup activities. The occurrence
' constructors place the node among its parent's children, newest StartDate first, and fill
' NodeInfo. They then build one child node per followup, register each in the shared index through
' VendorTreeLoader.AddToIndex, and finally call SetText to build the label and image. Sanction
' point changes raised by NodeInfo are passed up through the parents; the top-level node hands
' them to the WicTreeView. Other helpers walk up to the event node, the root or the parent
' occurrence, or scan the children by type.
Imports WIC.Vendor

Public Class WicTreeNode
	Inherits TreeNode

#Region " Class Member Declarations "

	''' <summary>
	''' Declared WithEvents so the CumulativeSanctionPointsChanged handler below receives its
	''' changes; every constructor creates it first because SetText and the handlers read it.
	''' </summary>
	Public WithEvents NodeInfo As WicNodeInformation
	Private mNodeSettings As WicNodeSettings
	Private mIsRootNode As Boolean
	Private mRootNodeText As String
	Public PreviousBackcolor As System.Nullable(Of System.Drawing.Color)

#End Region

#Region " Class Property Declarations "

	''' <summary>
	''' Hides TreeNode.Parent with a typed version; returns Nothing for a top-level node, and the
	''' CType fails if the parent is not a WicTreeNode.
	''' </summary>
	Public Shadows ReadOnly Property Parent() As WicTreeNode
		Get
			Return CType(MyBase.Parent, WicTreeNode)
		End Get
	End Property

	Public ReadOnly Property IsRootNode() As Boolean
		Get
			Return mIsRootNode
		End Get
	End Property

	Public ReadOnly Property NodeSettings() As WicNodeSettings
		Get
			If mNodeSettings Is Nothing Then
				mNodeSettings = New WicNodeSettings(Me)
			End If

			Return mNodeSettings
		End Get
	End Property

	''' <summary>
	''' Yields 0 when there is no parent, the parent has no NodeInfo or the parent's NodeInfo has no
	''' Occurence.
	''' </summary>
	Public ReadOnly Property ParentID() As Integer
		Get
			If Me.Parent IsNot Nothing Then
				If Me.Parent.NodeInfo IsNot Nothing Then
					If Me.Parent.NodeInfo.Occurence IsNot Nothing Then
						Return Me.Parent.NodeInfo.NodeId
					End If
				End If
			End If

			Return 0
		End Get
	End Property

	Public ReadOnly Property ParentIsEvent() As Boolean
		Get
			If Me.Parent IsNot Nothing Then
				If Me.Parent.NodeInfo IsNot Nothing Then
					If Me.Parent.NodeInfo.Occurence IsNot Nothing Then
						Return Me.Parent.NodeInfo.Occurence.IsEvent
					End If
				End If
			End If

			Return False
		End Get
	End Property

#End Region

#Region " Class Method Declarations "

	''' <summary>
	''' Root nodes show their stored text plus a trailing space; other nodes show the NodeDate as
	''' MM/dd/yyyy followed by the description.
	''' </summary>
	Private Sub SetText()
		Dim sbText As New System.Text.StringBuilder

		If Me.IsRootNode Then
			sbText.Append(mRootNodeText)
			sbText.Append(" ")
		Else
			sbText.Append(Me.NodeInfo.NodeDate.ToString("MM/dd/yyyy"))
			sbText.Append(" ")
			sbText.Append(Me.NodeInfo.Description)
		End If

		' The points suffix appears for any positive total, and for types 13, 14 and 20 even at
		' zero or below: 1 gives " (1 Point)", -1 gives " (-1 Point)", 0 gives " (0 Points)".
		If Me.NodeInfo.CumulativeSanctionPoints > 0 OrElse Me.NodeInfo.TypeId = 13 OrElse Me.NodeInfo.TypeId = 14 OrElse Me.NodeInfo.TypeId = 20 Then
			sbText.Append(" (")
			sbText.Append(Me.NodeInfo.CumulativeSanctionPoints.ToString)
			If Math.Abs(Me.NodeInfo.CumulativeSanctionPoints) <> 1 Then
				sbText.Append(" Points)")
			Else
				sbText.Append(" Point)")
			End If
		End If

		Me.Text = sbText.ToString

		' don't set the DefaultImage since changing the SelectedImage and
		' then changing back immediately sets it, preventing the SelectedImage from
		' being shown again (bad bad bad)
		Me.ImageIndex = Me.NodeInfo.TypeId - 1
		' Image indexes are zero-based, so TypeId 1 maps to image 0.
		Me.SelectedImageIndex = Me.NodeInfo.TypeId - 1
	End Sub

#Region " Constructors "

	''' <summary>
	''' Does not call SetText, so the node keeps the given Text until RefreshText or a points change
	''' rebuilds it.
	''' </summary>
	Public Sub New(ByVal Text As String, ByVal rootNode As Boolean)
		MyBase.New(Text)

		NodeInfo = New WicNodeInformation(Me)

		mIsRootNode = rootNode

		If rootNode Then
			mRootNodeText = Text
		End If
	End Sub

	''' <summary>
	''' ParentNode must not be Nothing, because AddEvent inserts the new node into ParentNode.Nodes.
	''' </summary>
	Public Sub New(ByVal VendorEvent As WIC.Vendor.VendorEvent, ByVal ParentNode As WicTreeNode, ByVal nodeIndex As Dictionary(Of Int32, List(Of WicTreeNode)))
		MyBase.New()
		NodeInfo = New WicNodeInformation(Me)
		AddEvent(VendorEvent, ParentNode, nodeIndex)
	End Sub

	''' <summary>
	''' Starts from the trimmed Description, or the VisitType dictionary text when that is empty,
	''' and adds the subtype in brackets only when it is nonzero and defined in EventSubTypeEnum.
	''' Example: a followup with Description "Called", type text "Phone", no subtype and UserId "u1"
	''' gives "Phone - Called by u1".
	''' </summary>
	Private Function GetNodeText(ByVal Occurence As WIC.Vendor.Occurence) As String
		' Concatenating with String.Empty turns a Nothing description into an empty string before
		' Trim.
		Dim outputText As String = Trim(String.Empty & Occurence.Description)
		Dim eventTypeString As String = Trim(String.Empty & WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VisitType, Occurence.Type, True))
		Dim eventSubTypeString As String = String.Empty

		If String.IsNullOrEmpty(outputText) Then
			outputText = eventTypeString
		End If

		If (Occurence.SubType <> 0) AndAlso [Enum].IsDefined(GetType(EventSubTypeEnum), Occurence.SubType) Then
			eventSubTypeString = Trim(String.Empty & WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EventSubType, Occurence.SubType, True))
		End If

		If (TypeOf Occurence Is VendorEvent) AndAlso (Not String.IsNullOrEmpty(eventSubTypeString)) Then
			outputText = outputText & " [" & eventSubTypeString & "]"
		ElseIf TypeOf Occurence Is FollowupActivity Then
			' A followup whose text already equals its type text gets only the bracketed subtype;
			' otherwise the type text is put in front of its own description.
			If outputText = eventTypeString Then
				If Not String.IsNullOrEmpty(eventSubTypeString) Then
					outputText = outputText & " [" & eventSubTypeString & "]"
				End If
			Else
				If Not String.IsNullOrEmpty(eventSubTypeString) Then
					outputText = eventTypeString & " [" & eventSubTypeString & "] - " & outputText
				Else
					outputText = eventTypeString & " - " & outputText
				End If
			End If
		End If

		' For type 75 followups, two service calls fetch the abuse record and then its monitor
		' area; the text becomes "Type: Area" only when both replies are non-empty.
		If (TypeOf Occurence Is FollowupActivity) And (Occurence.Type = 75) Then
			Dim translator As New DRALENIA.BPDS.DataAccess.Translator
			Dim abuse As New WIC.Vendor.Abuse
			Dim abuseXML As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetAbuse(Occurence.OccurenceID)

			If abuseXML.Length > 0 Then
				translator.fromXML(abuseXML, abuse)
				Dim monitorArea As New WIC.Vendor.MonitorArea
				Dim monitorAreaXML As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetMonitorArea(abuse.MonitorAreaID)
				If monitorAreaXML.Length > 0 Then
					translator.fromXML(monitorAreaXML, monitorArea)
					outputText = eventTypeString & ": " & monitorArea.Description.Trim
				End If
			End If
		End If

		' UserId takes precedence over CreateUserId for the " by " suffix.
		If Not (String.IsNullOrEmpty(Occurence.UserId)) Then
			Return outputText & " by " & Occurence.UserId
		ElseIf Not (String.IsNullOrEmpty(Occurence.CreateUserId)) Then
			Return outputText & " by " & Occurence.CreateUserId
		Else
			Return outputText
		End If
	End Function

	Public Sub New(ByVal FollowupActivity As WIC.Vendor.FollowupActivity, ByVal ParentNode As WicTreeNode, ByRef NodeIndex As Dictionary(Of Integer, List(Of WicTreeNode)))
		MyBase.New()
		NodeInfo = New WicNodeInformation(Me)

		Dim bAdded As Boolean = False
		' Inserts before the first existing child whose StartDate is not later than this one, so
		' siblings stay newest first. Example: children dated 5/3 and 5/1 and a new 5/2 node give
		' insertion at index 1. Every existing child must have an Occurence.
		For Each myNode As WicTreeNode In ParentNode.Nodes
			If FollowupActivity.StartDate >= myNode.NodeInfo.Occurence.StartDate Then
				ParentNode.Nodes.Insert(myNode.Index, Me)
				bAdded = True
				Exit For
			End If
		Next

		If Not bAdded Then ParentNode.Nodes.Add(Me)

		NodeInfo.Description = GetNodeText(FollowupActivity)
		NodeInfo.TypeId = FollowupActivity.Type
		NodeInfo.Occurence = FollowupActivity
		' The violation code is kept only for type 13; sanction points are copied only for types
		' 13, 14 and 20.
		If FollowupActivity.Type = 13 Then
			NodeInfo.ViolationTypeCode = FollowupActivity.ViolationTypeCode
		Else
			NodeInfo.ViolationTypeCode = String.Empty
		End If

		If FollowupActivity.Type = 13 Or FollowupActivity.Type = 14 Or FollowupActivity.Type = 20 Then
			NodeInfo.SanctionPoints = FollowupActivity.SanctionPoints
		End If
		NodeInfo.CreatedUserId = FollowupActivity.CreateUserId

		' Like with no wildcards matches the whole description. The first or second visit is
		' decided from the parent, which still cannot see this node's children because they are
		' added further down.
		If NodeInfo.Description Like "Inventory Audit" AndAlso FollowupActivity.Type = 53 Then
			'Check if its the first or 2nd visit.
			If ParentNode.NodeInfo.Occurence.IsEvent Then
				' Under a type 53 event with no type 54 descendant the visit is the second; under
				' any other event it is the first.
				If ParentNode.NodeInfo.TypeId = 53 And (Not ParentNode.HasChildWithTypeIDRecursive(54, ParentNode)) Then
					'Second Visit
					NodeInfo.Description = "Inventory Audit" & " - " & "Second Visit"

				Else
					NodeInfo.Description = "Inventory Audit" & " - " & "First Visit"
				End If
			Else

				' Under a followup parent, a type 54 parent means first visit and anything else
				' means second visit.
				If ParentNode.NodeInfo.TypeId = 54 Then
					NodeInfo.Description = "Inventory Audit" & " - " & "First Visit"
				Else
					NodeInfo.Description = "Inventory Audit" & " - " & "Second Visit"
				End If
			End If
		End If

		If FollowupActivity.FollowupActivities.Count > 0 Then
			' Sorting newest first means each child node usually appends at the end; a child with
			' the same StartDate as an earlier one is inserted ahead of it instead.
			FollowupActivity.FollowupActivities.Sort("StartDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
			For Each foaChildAct As WIC.Vendor.FollowupActivity In FollowupActivity.FollowupActivities
				Dim childNode As WicTreeNode = New WicTreeNode(foaChildAct, Me, NodeIndex)
				VendorTreeLoader.AddToIndex(NodeIndex, foaChildAct.FollowUpActivityId, childNode)
			Next
		End If

		' Runs last so the label uses the final description and type, after all children are
		' built.
		SetText()
	End Sub

	Private Sub AddEvent(ByVal vendorEvent As WIC.Vendor.VendorEvent, ByVal ParentNode As WicTreeNode, ByVal nodeIndex As Dictionary(Of Int32, List(Of WicTreeNode)))

		Dim bAdded As Boolean = False
		For Each myNode As WicTreeNode In ParentNode.Nodes
			If vendorEvent.StartDate >= myNode.NodeInfo.Occurence.StartDate Then
				ParentNode.Nodes.Insert(myNode.Index, Me)
				bAdded = True
				Exit For
			End If
		Next

		If Not bAdded Then ParentNode.Nodes.Add(Me)

		NodeInfo.Description = GetNodeText(vendorEvent)
		NodeInfo.TypeId = vendorEvent.Type
		NodeInfo.Occurence = vendorEvent
		If vendorEvent.Type = 14 Then
			NodeInfo.SanctionPoints = vendorEvent.SanctionPoints
		End If
		NodeInfo.CreatedUserId = vendorEvent.CreateUserId

		If vendorEvent.FollowupActivities.Count > 0 Then
			vendorEvent.FollowupActivities.Sort("StartDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
			For Each fua As WIC.Vendor.FollowupActivity In vendorEvent.FollowupActivities
				Dim childNode As WicTreeNode = New WicTreeNode(fua, Me, nodeIndex)
				VendorTreeLoader.AddToIndex(nodeIndex, fua.FollowUpActivityId, childNode)
			Next
		End If

		SetText()
	End Sub

#End Region

	Public Function GetParentEvent() As WIC.Vendor.VendorEvent
		Return GetParentEvent(Me)
	End Function

	Public Function GetParentEventNode() As WicTreeNode
		Return GetParentEventNode(Me)
	End Function

	''' <summary>
	''' Checks the given node itself first, then climbs, returning the first tntEvent occurrence or
	''' Nothing above the root.
	''' </summary>
	Private Function GetParentEvent(ByVal WicTreeNode As WicTreeNode) As WIC.Vendor.VendorEvent
		If WicTreeNode Is Nothing Then Return Nothing

		If WicTreeNode.NodeInfo.TreeNodeType = Windows.Vendor.TreeNodeTypeEnum.tntEvent Then
			Return CType(WicTreeNode.NodeInfo.Occurence, WIC.Vendor.VendorEvent)
		End If

		Return GetParentEvent(WicTreeNode.Parent)
	End Function

	''' <summary>
	''' Same upward walk as GetParentEvent, but returns the node instead of its occurrence.
	''' </summary>
	Private Function GetParentEventNode(ByVal WicTreeNode As WicTreeNode) As WicTreeNode
		If WicTreeNode Is Nothing Then Return Nothing

		If WicTreeNode.NodeInfo.TreeNodeType = Windows.Vendor.TreeNodeTypeEnum.tntEvent Then
			Return WicTreeNode
		End If

		Return GetParentEventNode(WicTreeNode.Parent)
	End Function

	Public Function GetParentOccurence() As WIC.Vendor.Occurence
		Return GetParentOccurence(Me)
	End Function

	''' <summary>
	''' Looks only one level up; it does not search further ancestors.
	''' </summary>
	Private Function GetParentOccurence(ByVal WicTreeNode As WicTreeNode) As WIC.Vendor.Occurence
		If WicTreeNode Is Nothing Then Return Nothing

		If WicTreeNode.Parent Is Nothing Then Return Nothing

		Return WicTreeNode.Parent.NodeInfo.Occurence
	End Function

	''' <summary>
	''' Adding the difference to the parent's cumulative total moves the change up one level. For a
	''' top-level node the difference is assigned to TotalSanctionPoints, which needs the tree view
	''' to be a WicTreeView. Then this node's label is rebuilt.
	''' </summary>
	Private Sub NodeInfo_CumulativeSanctionPointsChanged(ByVal PointsDiff As Integer) Handles NodeInfo.CumulativeSanctionPointsChanged
		If Me.Parent IsNot Nothing Then
			Me.Parent.NodeInfo.CumulativeSanctionPoints += PointsDiff
		ElseIf Me.TreeView IsNot Nothing Then
			DirectCast(Me.TreeView, WicTreeView).TotalSanctionPoints = PointsDiff
		End If

		SetText()
	End Sub

	''' <summary>
	''' Checks direct children only.
	''' </summary>
	Public Function HasChildWithID(ByVal ID As Integer) As Boolean
		For Each oNode As WicTreeNode In Nodes
			If oNode.NodeInfo.NodeId = ID Then Return True
		Next

		Return False
	End Function

	Public Function HasChildWithTypeID(ByVal ID As Integer) As Boolean
		For Each oNode As WicTreeNode In Nodes
			If oNode.NodeInfo.TypeId = ID Then Return True
		Next

		Return False
	End Function

	''' <summary>
	''' Depth-first search over every descendant of oNode, not oNode itself and not this instance;
	''' it returns False for Nothing or a node without children.
	''' </summary>
	Public Function HasChildWithTypeIDRecursive(ByVal TypeID As Integer, ByVal oNode As WicTreeNode) As Boolean

		If Not oNode Is Nothing Then
			If Not oNode.Nodes Is Nothing AndAlso oNode.Nodes.Count > 0 Then
				For Each oChildNode As WicTreeNode In oNode.Nodes
					If oChildNode.NodeInfo.TypeId = TypeID Then Return True

					If HasChildWithTypeIDRecursive(TypeID, oChildNode) Then Return True
				Next

				Return False
			Else
				Return False
			End If
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Returns the first direct child of that type, or Nothing.
	''' </summary>
	Public Function GetChildWithTypeID(ByVal ID As Integer) As WicTreeNode
		For Each oNode As WicTreeNode In Nodes
			If oNode.NodeInfo.TypeId = ID Then Return oNode
		Next

		Return Nothing
	End Function

	Public Function GetChildCountWithTypeID(ByVal ID As Integer) As Integer
		Dim Counter As Integer = 0
		For Each oNode As WicTreeNode In Nodes
			If oNode.NodeInfo.TypeId = ID Then
				Counter += 1
			End If
		Next

		Return Counter
	End Function

	''' <summary>
	''' Expands every ancestor but not this node, which makes the node visible without opening its
	''' own children.
	''' </summary>
	Public Sub ExpandAndShow()
		Dim Node As WicTreeNode = Me.Parent
		Do Until Node Is Nothing
			Node.Expand()
			Node = Node.Parent
		Loop
	End Sub

	Public Sub RefreshText()
		SetText()
	End Sub

	''' <summary>
	''' Returns Me when the node has no parent.
	''' </summary>
	Public Function RootNode() As WicTreeNode
		Dim myNode As WicTreeNode = Me

		Do Until myNode.Parent Is Nothing
			myNode = myNode.Parent
		Loop

		Return myNode
	End Function

#End Region

End Class
