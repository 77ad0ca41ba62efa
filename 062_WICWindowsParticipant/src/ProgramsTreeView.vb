' Builds a program hierarchy in a TreeView from a flat ReferralItems list. Load clears the tree
' and rebuilds it under a new root. It adds items by level in the order S, A, C, so each parent
' node exists before its children look it up. When ShowOrganizations is set, organization nodes
' follow each level. Three sorted lists map program ids to the nodes already created, so the same
' lists skip duplicate ids and supply parents.
Imports WIC.Participant

Public Class ProgramsTreeView
	Inherits TreeView

	Private mRootNode As TreeNode
	''' <summary>
	''' Id-to-node lookups for each level, cleared at the start of every non-empty Load.
	''' </summary>
	Private mAvailableStatePrograms As SortedList = New SortedList()
	Private mAvailableAgencyPrograms As SortedList = New System.Collections.SortedList()
	Private mAvailableClinicPrograms As SortedList = New System.Collections.SortedList()
	Private mShowOrganizations As Boolean

	Public Property ShowOrganizations() As Boolean
		Get
			Return mShowOrganizations
		End Get
		Set(ByVal Value As Boolean)
			mShowOrganizations = Value
		End Set
	End Property

	Public Property SelectedNode() As ProgramTreeNode
		Get
			Return CType(MyBase.SelectedNode, ProgramTreeNode)
		End Get
		Set(ByVal Value As ProgramTreeNode)
			MyBase.SelectedNode = Value
		End Set
	End Property

	Public Sub New()
		MyBase.New()
	End Sub

	Private Sub ClearPrograms()
		mAvailableStatePrograms.Clear()
		mAvailableAgencyPrograms.Clear()
		mAvailableClinicPrograms.Clear()
	End Sub

	Public Sub Load(ByVal programs As ReferralItems)
		' A Nothing list leaves the current tree and lookups unchanged.
		If programs Is Nothing Then
			'No data to load
			Return
		End If

		' Repainting is suspended until EndUpdate while the whole tree is rebuilt.
		BeginUpdate()

		'find all programs and organizations that belong to each level
		'clear out any previously loaded programs
		ClearPrograms()

		'Set root node
		Nodes.Clear()
		mRootNode = New ProgramsRootNode()
		Nodes.Add(mRootNode)

		' Level S goes first, so its nodes are in mAvailableStatePrograms before A and C items try
		' to attach to them.
		For Each lProgram As ReferralItem In programs
			If lProgram.ProgramLevel = "S" Then
				AddProgramNode(lProgram)
			End If
		Next

		If ShowOrganizations Then
			'make a second pass to handle the add of child organizations
			For Each lProgram As ReferralItem In programs
				' Organizations for a level are added only after all program nodes of that level
				' exist; an item with a blank OrganizationName gets no organization node.
				If lProgram.ProgramLevel = "S" AndAlso lProgram.OrganizationName.Trim.Length > 0 Then
					AddOrganization(lProgram)
				End If
			Next
		End If

		'Make third pass to handle child nodes
		For Each lProgram As ReferralItem In programs
			If lProgram.ProgramLevel = "A" Then
				AddProgramNode(lProgram)
			End If
		Next

		If ShowOrganizations Then
			For Each lProgram As ReferralItem In programs
				If lProgram.ProgramLevel = "A" AndAlso lProgram.OrganizationName.Trim.Length > 0 Then
					AddOrganization(lProgram)
				End If
			Next
		End If

		'Add all children
		For Each lProgram As ReferralItem In programs
			' Clinic items come last because they may attach under either a state node or an
			' agency node.
			If lProgram.ProgramLevel = "C" Then
				AddProgramNode(lProgram)
			End If
		Next

		If ShowOrganizations Then
			For Each lProgram As ReferralItem In programs
				If lProgram.ProgramLevel = "C" AndAlso lProgram.OrganizationName.Trim.Length > 0 Then
					AddOrganization(lProgram)
				End If
			Next
		End If

		EndUpdate()

		' Expands the root so the first level of programs is visible after loading.
		If Not Nodes(0) Is Nothing Then
			Nodes(0).Expand()
		End If
	End Sub

	''' <summary>
	''' The node is declared as Object and read late-bound, so IsChildOfRootNode and the id
	''' properties resolve on whichever node type the factory returns; the TypeOf tests choose the
	''' branch.
	''' </summary>
	Private Sub AddProgramNode(ByVal program As ReferralItem)
		Dim lNode As Object = TreeNodeFactory.CreateProgramNode(program)
		If Not lNode Is Nothing Then
			' A state node always goes directly under the root; a later item with the same state
			' id is dropped.
			If TypeOf lNode Is StateTreeNode AndAlso Not mAvailableStatePrograms.Contains(lNode.StateProgramId) Then
                   mRootNode.Nodes.Add(lNode)
				mAvailableStatePrograms.Add(lNode.StateProgramId, lNode)
			End If

			' An agency node goes under the root when IsChildOfRootNode is true; otherwise it goes
			' under its state node if that state was loaded.
			If TypeOf lNode Is AgencyTreeNode AndAlso Not mAvailableAgencyPrograms.Contains(lNode.AgencyProgramId) Then
				'add the agency node to the state or root node if no state node is available
				If lNode.IsChildOfRootNode Then
                       mRootNode.Nodes.Add(lNode)
				Else
					If mAvailableStatePrograms.Contains(lNode.StateProgramId) Then
						Dim lState As ProgramTreeNode = CType(mAvailableStatePrograms(lNode.StateProgramId), ProgramTreeNode)
                           lState.Nodes.Add(lNode)
					End If
				End If
				' The id is recorded even when no parent was found, so that node stays out of the
				' tree and later items with the same agency id are still skipped.
				mAvailableAgencyPrograms.Add(lNode.AgencyProgramId, lNode)
			End If

			' Example: state 5 with agency 0 goes under state 5; state 5 with agency 9, or state 0
			' with agency 9, goes under agency 9; state 0 with agency 0 goes under the root. The
			' id is recorded even when no parent was found.
			If TypeOf lNode Is ClinicTreeNode AndAlso Not mAvailableClinicPrograms.Contains(lNode.ClinicProgramId) Then
				'add the node to the root child node
				If lNode.IsChildOfRootNode Then
                       mRootNode.Nodes.Add(lNode)
				ElseIf lNode.IsChildOfStateNode Then
					If mAvailableStatePrograms.Contains(lNode.StateProgramId) Then
						Dim lState As ProgramTreeNode = CType(mAvailableStatePrograms(lNode.StateProgramId), ProgramTreeNode)
                           lState.Nodes.Add(lNode)
					End If
				Else
					'add the node to the agency child node
					If mAvailableAgencyPrograms.Contains(lNode.AgencyProgramId) Then
						Dim lAgency As ProgramTreeNode = CType(mAvailableAgencyPrograms(lNode.AgencyProgramId), ProgramTreeNode)
                           lAgency.Nodes.Add(lNode)
					End If
				End If
				mAvailableClinicPrograms.Add(lNode.ClinicProgramId, lNode)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds an organization node from a program item and attaches it to the node for that item's
	''' own level.
	''' </summary>
	Private Sub AddOrganization(ByVal program As ReferralItem)
		'hack: the child node IDs are not populated on organzations, so get child node ids from program
		Dim lLevel As String = program.ProgramLevel
		' The level is set to "O" only for the factory call and then restored, so the caller's
		' item keeps its level and lLevel selects the parent lookup.
		program.ProgramLevel = "O"
		Dim lNode As Object = TreeNodeFactory.CreateProgramNode(program)
		program.ProgramLevel = lLevel

		If Not lNode Is Nothing Then
			' Level S attaches to the state node, A to the agency node, and any other level to the
			' clinic node; if that parent is missing, the organization node is not added.
			If lLevel = "S" Then
				If mAvailableStatePrograms.Contains(lNode.StateProgramId) Then
					Dim lState As ProgramTreeNode = CType(mAvailableStatePrograms(lNode.StateProgramId), ProgramTreeNode)
                       lState.Nodes.Add(lNode)
				End If
			ElseIf lLevel = "A" Then
				If mAvailableAgencyPrograms.Contains(lNode.AgencyProgramId) Then
					Dim lAgency As ProgramTreeNode = CType(mAvailableAgencyPrograms(lNode.AgencyProgramId), ProgramTreeNode)
                       lAgency.Nodes.Add(lNode)
				End If
			Else
				If mAvailableClinicPrograms.Contains(lNode.ClinicProgramId) Then
					Dim lClinic As ProgramTreeNode = CType(mAvailableClinicPrograms(lNode.ClinicProgramId), ProgramTreeNode)
                       lClinic.Nodes.Add(lNode)
				End If
			End If
		End If
	End Sub

End Class
