' Holds the data behind one tree node: the occurrence it shows, its type and sub-type, creator and
' description, and its sanction point totals. Node ID and node type are derived from the wrapped
' occurrence, with root or zero values when none is set. Each read of Occurence copies the owning
' node's ParentID onto the occurrence. Setting SanctionPoints adds the change to
' CumulativeSanctionPoints, which raises CumulativeSanctionPointsChanged with that change so
' listeners can carry it on.
Imports WIC.Vendor

Public Class WicNodeInformation

    Public ReadOnly Property NodeId() As Integer
        Get
            ' A node with no occurrence reports ID 0.
            If mOccurence Is Nothing Then
                Return 0
            End If
            Return mOccurence.OccurenceID
        End Get
    End Property
    Public ReadOnly Property NodeDate() As Date
        Get
            If Me.Occurence Is Nothing Then
                Return Date.MinValue
            End If
            Return Me.Occurence.StartDate
        End Get
    End Property
    ''' <summary>
    ''' The owning node must not be Nothing, because TreeNodeType and Occurence read from it without
    ''' checking.
    ''' </summary>
    Public Sub New(ByVal myNode As WicTreeNode)
        mMyNode = myNode
        Me.CreatedUserId = String.Empty
        Me.Description = String.Empty
    End Sub
    Private mMyNode As WicTreeNode
    Public Description As String
    Public TypeId As Integer
    Public CreatedUserId As String
    ''' <summary>
    ''' A root node reports root even when it holds an occurrence, and a non-root node with no
    ''' occurrence also reports root.
    ''' </summary>
    Public ReadOnly Property TreeNodeType() As TreeNodeTypeEnum
        Get
            If mMyNode.IsRootNode Then
                Return TreeNodeTypeEnum.tntRootNode
            End If
            If mOccurence Is Nothing Then
                Return TreeNodeTypeEnum.tntRootNode
            End If
            If mOccurence.IsEvent Then
                Return TreeNodeTypeEnum.tntEvent
            Else
                Return TreeNodeTypeEnum.tntFollowupActivity
            End If
        End Get
    End Property
    Public SubType As TreeNodeSubTypeEnum = TreeNodeSubTypeEnum.tnsOther
    Public IsInitialApplicant As Boolean

    Public mOccurence As Occurence
    Public Property Occurence() As Occurence
        Get
            If mOccurence Is Nothing Then
                Return Nothing
            End If
            ' This keeps the occurrence's ParentID equal to the owning node's ParentID on every
            ' read.
            If mOccurence.ParentID <> mMyNode.ParentID Then
                mOccurence.ParentID = mMyNode.ParentID
            End If
            Return mOccurence
        End Get
        Set(ByVal Value As Occurence)
            mOccurence = Value
        End Set
    End Property
    Public ReadOnly Property FollowupActivity() As Wic.Vendor.FollowupActivity
        Get
            ' An occurrence must be set first, because IsEvent is read from the value Occurence
            ' returns.
            If Me.Occurence.IsEvent Then Return Nothing
            Return CType(Occurence, FollowupActivity)
        End Get
    End Property

    Public ReadOnly Property VendorEvent() As Wic.Vendor.VendorEvent
        Get
            If Me.Occurence.IsEvent Then
                Return CType(Occurence, VendorEvent)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ViolationTypeCode As String = String.Empty
#Region " Cumulative Sanction Points logic "

    Public Event CumulativeSanctionPointsChanged(ByVal PointsDiff As Integer)

    Private mCumulativeSanctionPoints As Integer
    Private mSanctionPoints As Integer

    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal value As Integer)
            ' For example, going from 3 to 5 points gives a diff of 2, so the cumulative total
            ' rises by 2 and listeners receive 2.
            Dim diff As Integer = value - mSanctionPoints
            mSanctionPoints = value
            If diff = 0 Then
                ' No difference. so dont set the cumulative points
            Else
                CumulativeSanctionPoints += diff
            End If

        End Set
    End Property

    Public Property CumulativeSanctionPoints() As Integer
        Get
            Return mCumulativeSanctionPoints
        End Get
        Set(ByVal value As Integer)
            ' The event carries the change rather than the new total, and setting the same value
            ' raises nothing.
            Dim diff As Integer = value - mCumulativeSanctionPoints
            mCumulativeSanctionPoints = value
            If diff = 0 Then
                ' No difference. so dont raise the event
            Else
                RaiseEvent CumulativeSanctionPointsChanged(diff)
            End If
        End Set
    End Property
#End Region

End Class
