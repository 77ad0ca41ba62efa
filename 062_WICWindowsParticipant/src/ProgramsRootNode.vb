''' <summary>
''' Top node of the programs tree, labelled "Programs", with program code "R".
''' </summary>
Public Class ProgramsRootNode
	Inherits ProgramTreeNode

	Public Sub New()
		Text = "Programs"
		ImageIndex = 4
		SelectedImageIndex = 4
	End Sub

	Public Overrides ReadOnly Property ProgramCode() As String
		Get
			Return "R"
		End Get
	End Property
End Class
