' Helper for finding the bottom-most descendant of a tree node.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Updater
Imports System.Web
Imports WIC.Entities
Imports WIC.FoodInstruments.BusinessObjects
Imports WIC.BusinessObjects
Imports WIC.Participant.BusinessObjects
Imports WIC.Reporting.BusinessObjects

Public Class TreeViewUtil
    Public Shared Function GetLastNode(ByVal treenode As TreeNode) As TreeNode
        ' Follows the last child at each level down to a leaf; a node with no children returns
        ' itself.
        If treenode.Nodes.Count = 0 Then Return treenode
        Return GetLastNode(treenode.Nodes(treenode.Nodes.Count - 1))
    End Function

End Class
