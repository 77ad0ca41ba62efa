''' <summary>
''' Tree node with program code "O" that marks itself as an organization node. Its placement tests
''' read the ids: it is a state child when the state id is nonzero and the agency and clinic ids are
''' 0, and an agency child when the agency id is nonzero and the clinic id is 0.
''' </summary>
Public Class OrganizationTreeNode
	Inherits ProgramTreeNode

	Public Sub New()
		ImageIndex = 3
		SelectedImageIndex = 3
		MyBase.mIsOrganizationNode = True
	End Sub

	Public Overrides ReadOnly Property ProgramCode() As String
		Get
			Return "O"
		End Get
	End Property

	Public ReadOnly Property IsChildOfStateNode() As Boolean
		Get
			Return StateProgramId <> 0 And AgencyProgramId = 0 And ClinicProgramId = 0
		End Get
	End Property

	Public ReadOnly Property IsChildOfAgencyNode() As Boolean
		Get
			Return AgencyProgramId <> 0 And ClinicProgramId = 0
		End Get
	End Property
End Class
