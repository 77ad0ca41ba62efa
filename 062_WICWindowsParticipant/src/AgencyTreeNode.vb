''' <summary>
''' Tree node with program code "A" and a single fixed image index; it counts as a root child when
''' StateProgramId equals 0.
''' </summary>
Public Class AgencyTreeNode
	Inherits ProgramTreeNode

	Public Sub New()
		ImageIndex = 1
		SelectedImageIndex = 1
	End Sub

	Public Overrides ReadOnly Property ProgramCode() As String
		Get
			Return "A"
		End Get
	End Property

	Public ReadOnly Property IsChildOfRootNode() As Boolean
		Get
			Return StateProgramId = 0 
		End Get
	End Property
End Class
