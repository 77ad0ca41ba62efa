''' <summary>
''' Extends TreeNode so each node carries three extra string values, each kept in its own backing
''' field and passed through its property unchanged.
''' </summary>
Public Class ExtendedTreeNode
    Inherits TreeNode

    ''' <summary>
    ''' Each field starts as Nothing until its property is set, so callers must handle a null
    ''' string.
    ''' </summary>
    Private mSelectedValue1 As String
    Private mSelectedValue2 As String
    Private mSelectedValue3 As String

    ''' <summary>
    ''' Setting any of these properties only stores the string; it does not touch the node's Text or
    ''' other TreeNode state.
    ''' </summary>
    Public Property SelectedValue1() As String
        Get
            Return mSelectedValue1
        End Get
        Set(value As String)
            mSelectedValue1 = Value
        End Set
    End Property
    Public Property SelectedValue2() As String
        Get
            Return mSelectedValue2
        End Get
        Set(value As String)
            mSelectedValue2 = Value
        End Set
    End Property
    Public Property SelectedValue3() As String
        Get
            Return mSelectedValue3
        End Get
        Set(value As String)
            mSelectedValue3 = Value
        End Set
    End Property

End Class
