''' <summary>
''' A TreeNode that also carries a program id, an organization id and a program level string, so
''' code walking the tree can read those values straight from each node.
''' </summary>
Public Class ReferralTreeNode
    Inherits TreeNode

    ''' <summary>
    ''' These fields start as 0, 0 and Nothing until their properties are set.
    ''' </summary>
    Private mProgramId As Integer
    Private mOrganizationId As Integer
    Private mProgramLevel As String

    Public Property ProgramId() As Integer
        Get
            Return mProgramId
        End Get
        Set(ByVal value As Integer)
            mProgramId = value
        End Set
    End Property

    Public Property OrganizationId() As Integer
        Get
            Return mOrganizationId
        End Get
        Set(ByVal value As Integer)
            mOrganizationId = value
        End Set
    End Property

    Public Property ProgramLevel() As String
        Get
            Return mProgramLevel
        End Get
        Set(ByVal value As String)
            mProgramLevel = value
        End Set
    End Property

End Class
