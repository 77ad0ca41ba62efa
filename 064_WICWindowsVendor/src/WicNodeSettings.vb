Imports Wic.Vendor

''' <summary>
''' Decides which actions a node offers. Every check returns False for a missing node or for one
''' without an occurrence.
''' </summary>
Public Class WicNodeSettings

    Private mNode As WicTreeNode
    Public Sub New(ByVal myNode As WicTreeNode)
        mNode = myNode
    End Sub

    Private ReadOnly Property NodeInfo() As WicNodeInformation
        Get
            If mNode Is Nothing Then
                Return Nothing
            End If
            Return mNode.NodeInfo
        End Get
    End Property

    Private ReadOnly Property Occurence() As Occurence
        Get
            If NodeInfo Is Nothing Then
                Return Nothing
            End If
            Return NodeInfo.Occurence
        End Get
    End Property


    Public ReadOnly Property CanShowAddActivity() As Boolean
        Get
            Dim occ As Occurence = Occurence
            If occ Is Nothing Then Return False
            Return occ.SupportsAdd
        End Get
    End Property

    ''' <summary>
    ''' The checks run in order. First the occurrence must allow delete. Next, none of its locking
    ''' types may be found under it. Last, every child must pass the same test, lock types included.
    ''' One child that cannot be deleted blocks the parent.
    ''' </summary>
    Public ReadOnly Property CanShowDelete(Optional ByVal CheckRecursively As Boolean = True, Optional ByVal CheckLockTypes As Boolean = True) As Boolean
        Get
            Dim occ As Occurence = Occurence
            If occ Is Nothing Then Return False

            If occ.SupportsDelete() = False Then Return False

            If CheckLockTypes AndAlso Me.HasLockingType(occ.DeleteLockTypes) Then
                Return False
            End If

            If CheckRecursively Then

                ' Loop the children to see if any of them cannot be deleted
                For Each cn As WicTreeNode In mNode.Nodes
                    If cn.NodeSettings.CanShowDelete(True) = False Then
                        Return False
                    End If
                Next
            End If

            Return True
        End Get
    End Property
    Public ReadOnly Property CanShowDetails() As Boolean
        Get
            Dim occ As Occurence = Occurence
            If occ Is Nothing Then Return False
            Return occ.SupportsView
        End Get
    End Property

    Public ReadOnly Property CanShowEdit(Optional ByVal CheckRecursively As Boolean = True, Optional ByVal CheckLockTypes As Boolean = True) As Boolean
        Get
            Dim occ As Occurence = Occurence
            If occ Is Nothing Then Return False

            If occ.SupportsEdit Then

                ' NOTE: We check the lock types here instead of the above SupportsEdit test, because
                ' The SupportsEdit Can be true for other occurence parts such as sanctions, but
                ' the occurence lock type may still be locked and we need to indicate that it
                ' cant be edited, but still can have sanctions added to it.
                If CheckLockTypes AndAlso Me.HasLockingType(occ.EditLockTypes) Then
                    Return False
                End If

                If CheckRecursively Then

                    ' Loop the children to see if any of them cannot be edited
                    For Each cn As WicTreeNode In mNode.Nodes
                        ' Children are checked without their own lock types. Only their edit
                        ' support, and that of their descendants, matters.
                        If cn.NodeSettings.CanShowEdit(True, False) = False Then
                            Return False
                        End If
                    Next
                End If

                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Unlike delete and edit, lock types play no part here. Only the occurrence and all of its
    ''' descendants must allow reassign.
    ''' </summary>
    Public ReadOnly Property CanShowReassign(Optional ByVal CheckRecursively As Boolean = True) As Boolean
        Get
            Dim occ As Occurence = Occurence
            If occ Is Nothing Then Return False

            If occ.SupportsReassign() Then


                If CheckRecursively Then

                    ' Loop the children to see if any of them cannot be reassigned
                    For Each cn As WicTreeNode In mNode.Nodes
                        If cn.NodeSettings.CanShowReassign(True) = False Then
                            Return False
                        End If
                    Next
                End If

                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Nothing or an empty list never locks.
    ''' </summary>
    Public Function HasLockingType(ByVal LockingTypeIds() As Integer) As Boolean
        If LockingTypeIds IsNot Nothing AndAlso LockingTypeIds.Length > 0 Then
            For Each TypeId As Integer In LockingTypeIds
                If Me.HasChildWithTypeId(TypeId) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Walks all descendants, checking each child's type before its own descendants. A child
    ''' whose settings are Nothing is skipped.
    ''' </summary>
    Public Function HasChildWithTypeId(ByVal TypeId As Integer) As Boolean
        If mNode IsNot Nothing Then
            For Each cn As WicTreeNode In mNode.Nodes
                Dim settings As WicNodeSettings = cn.NodeSettings
                If Not settings Is Nothing AndAlso (cn.NodeInfo.TypeId = TypeId OrElse settings.HasChildWithTypeId(TypeId)) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
End Class
