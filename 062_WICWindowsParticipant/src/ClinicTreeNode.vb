''' <summary>
''' Tree node with program code "C" and a single fixed image index. Its ids pick its parent: the
''' root when the state and agency ids are both 0, or a state node when only the agency id is 0.
''' </summary>
Public Class ClinicTreeNode
	Inherits ProgramTreeNode

	Public Sub New()
		ImageIndex = 2
		SelectedImageIndex = 2
	End Sub

	Public Overrides ReadOnly Property ProgramCode() As String
		Get
			Return "C"
		End Get
	End Property

	Public ReadOnly Property IsChildOfRootNode() As Boolean
		Get
			Return StateProgramId = 0 And AgencyProgramId = 0 
		End Get
	End Property

	Public ReadOnly Property IsChildOfStateNode() As Boolean
		Get
			Return StateProgramId <> 0 And AgencyProgramId = 0 
		End Get
	End Property
End Class
