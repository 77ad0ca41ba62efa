''' <summary>
''' Abstract base for the nodes of the programs tree. It holds the state, agency and clinic program
''' ids, the organization name and id, and the display name, all as strings. Subclasses supply a
''' one-letter ProgramCode, and the organization subclass sets the protected flag. Setting
''' ProgramName also sets the node's visible Text. The overloaded Parent returns the underlying
''' parent cast to this type.
''' </summary>
Public MustInherit Class ProgramTreeNode
	Inherits TreeNode
	Implements IProgramTreeNode

	''' <summary>
	''' OrganizationTreeNode sets this to True in its constructor; the other node types shown leave
	''' it False.
	''' </summary>
	Protected mIsOrganizationNode As Boolean = False
	Private mProgramName As String
	Private mOrganizationName As String
       Private mStateProgramId As String
       Private mAgencyProgramId As String
       Private mClinicProgramId As String
       Private mOrganizationId As String

	Public MustOverride ReadOnly Property ProgramCode() As String Implements IProgramTreeNode.ProgramCode

	Public Property ProgramName() As String Implements IProgramTreeNode.ProgramName
		Get
			Return mProgramName
		End Get
		Set(ByVal Value As String)
			mProgramName = Value
			' Keeps the label in step with the name; setting Text directly does not update
			' ProgramName.
			Text = Value
		End Set
	End Property

	Public Property AgencyProgramId() As String Implements IProgramTreeNode.AgencyProgramId
		Get
			Return mAgencyProgramId
		End Get
		Set(ByVal Value As String)
			mAgencyProgramId = Value
		End Set
	End Property

	Public Property ClinicProgramId() As String Implements IProgramTreeNode.ClinicProgramId
		Get
			Return mClinicProgramId
		End Get
		Set(ByVal Value As String)
			mClinicProgramId = Value
		End Set
	End Property

       Public Property StateProgramId() As String Implements IProgramTreeNode.StateProgramId
           Get
               Return mStateProgramId
           End Get
           Set(ByVal value As String)
               mStateProgramId = value
           End Set
       End Property

	Public Property OrganizationName() As String Implements IProgramTreeNode.OrganizationName
		Get
			Return mOrganizationName
		End Get
		Set(ByVal Value As String)
			mOrganizationName = Value
		End Set
	End Property

	Public Property OrganizationId() As String Implements IProgramTreeNode.OrganizationId
		Get
			Return mOrganizationId
		End Get
		Set(ByVal Value As String)
			mOrganizationId = Value
		End Set
	End Property

	Public ReadOnly Property IsOrganizationNode() As Boolean Implements IProgramTreeNode.IsOrganizationNode
		Get
			Return mIsOrganizationNode
		End Get
	End Property

	Public Overloads ReadOnly Property Parent() As ProgramTreeNode
		Get
			' CType throws InvalidCastException if the parent is a different TreeNode type; a
			' top-level node yields Nothing.
			Return CType(MyBase.Parent, ProgramTreeNode)
		End Get
	End Property

	Public Sub New()
	End Sub
End Class
