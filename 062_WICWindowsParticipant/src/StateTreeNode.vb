''' <summary>
''' Tree node with program code "S" and a single fixed image index; it has no placement properties
''' of its own.
''' </summary>
Public Class StateTreeNode
    Inherits ProgramTreeNode

    Public Sub New()
        ImageIndex = 0
        SelectedImageIndex = 0
    End Sub

    Public Overrides ReadOnly Property ProgramCode() As String
        Get
            Return "S"
        End Get
    End Property
End Class
