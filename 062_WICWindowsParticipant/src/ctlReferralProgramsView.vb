' Shows referral programs as a tree built from a ReferralItems collection and reports which
' referral item the user picks. Initialize sets the node images and the organization flag, loads
' the tree, expands it and selects the first node. UpdateNodes rebuilds the tree from the same
' collection. On each selection the handler builds equality filters from the node's program IDs
' (plus OrganizationId for organization nodes) and searches the collection. It raises
' Program_Selected with the first match, or ProgramNode_Selected for the root node. Key presses in
' the tree are passed on through Key_Down.
Imports WIC.Windows.Common
Imports WIC.Windows.Controls.Tree
Imports DRALENIA.BPDS.DataAccess

Public Class ctlReferralProgramsView

#Region "Class Level Variables"

    Private Const ProgramHeader As String = "Programs"
    Private Const StateCode As String = "S"
    Private Const AgencyCode As String = "A"
    Private Const ProgramCode As String = "P"
    Private Const ClinicProgramCode As String = "C"
    Private Const OrganizationCode As String = "O"
    ''' <summary>
    ''' Same value as the literal that tvReferrals_AfterSelect compares to recognise the root node.
    ''' </summary>
    Private Const RootNodeCode As String = "R"

    Private mShowOrganizations As Boolean
    ''' <summary>
    ''' Must be set before Initialize or UpdateNodes; UpdateNodes reads its Count, which fails if it
    ''' is Nothing.
    ''' </summary>
    Private mReferralItems As WIC.Participant.ReferralItems
    Private mResourceManager As New WIC.Common.ResourceManager

#End Region

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Events"

    Public Event Program_Selected(ByVal ReferralItem As WIC.Participant.ReferralItem)
    Public Event ProgramNode_Selected()
    Public Event Key_Down(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

#End Region

#Region "Properties"

    Public Property ShowOrganizations() As Boolean
        Get
            Return mShowOrganizations
        End Get
        Set(ByVal value As Boolean)
            mShowOrganizations = value
        End Set
    End Property

    Public Property ReferralItems() As WIC.Participant.ReferralItems
        Get
            Return mReferralItems
        End Get
        Set(ByVal value As WIC.Participant.ReferralItems)
            mReferralItems = value
        End Set
    End Property

    Public ReadOnly Property NodeCount() As Integer
        Get
            Return Me.tvReferrals.Nodes.Count
        End Get
    End Property

    Public ReadOnly Property SelectedNode() As ProgramTreeNode
        Get
            Return Me.tvReferrals.SelectedNode
        End Get
    End Property

#End Region

#Region "Public Methods"

    Public Sub Initialize()
        Try
            Dim imageList As New ImageList

            ' The tree's image indices follow the order of these adds, so resource 41 gets index 3
            ' and resource 40 gets index 4.
            imageList.Images.Add(CType(mResourceManager.GetImage(37), System.Drawing.Image))
            imageList.Images.Add(CType(mResourceManager.GetImage(38), System.Drawing.Image))
            imageList.Images.Add(CType(mResourceManager.GetImage(39), System.Drawing.Image))
            imageList.Images.Add(CType(mResourceManager.GetImage(41), System.Drawing.Image))
            imageList.Images.Add(CType(mResourceManager.GetImage(40), System.Drawing.Image))
            Me.tvReferrals.ImageList = imageList
            ' Copied before Load so the tree is built with it; changing ShowOrganizations later
            ' reaches the tree only through another Initialize call.
            Me.tvReferrals.ShowOrganizations = Me.ShowOrganizations
            Me.tvReferrals.Load(mReferralItems)
            Me.tvReferrals.ExpandAll()

            If Me.tvReferrals.Nodes.Count > 0 Then
                ' Selecting the node raises AfterSelect, so listeners get a selection event while
                ' Initialize is still running.
                Me.tvReferrals.SelectedNode = CType(Me.tvReferrals.Nodes(0), ProgramTreeNode)
            End If
        Catch ex As Exception
            ' Requires the control to sit on a DRALENIA.BPDS.Windows.Forms.Form, whose handler
            ' reports the error under the form's caption.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub 'Initialize

    Public Sub ClearSelectedNode()
        Me.tvReferrals.SelectedNode = Nothing
    End Sub

    Public Sub UpdateNodes()
        ' Clearing first means an empty collection leaves an empty tree. Unlike Initialize, this
        ' neither resets images nor selects a node.
        tvReferrals.Nodes.Clear()

        If Me.mReferralItems.Count > 0 Then
            Me.tvReferrals.Load(mReferralItems)
            Me.tvReferrals.ExpandAll()
        End If
    End Sub

#End Region

#Region "Private Methods"

    Private Sub tvReferrals_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvReferrals.AfterSelect
        ' A node coded "R" is the root, so no item search is made for it.
        If tvReferrals.SelectedNode.ProgramCode <> "R" Then
            ' An organization node's program IDs come from its parent. For an organization under a
            ' node coded "C", the search requires ProgramLevel "C", the parent's state, agency and
            ' clinic IDs, and the node's OrganizationId.
            If Me.mShowOrganizations And tvReferrals.SelectedNode.IsOrganizationNode Then
                Dim filters As New DRALENIA.BPDS.DataAccess.Filters
                Dim matches As WIC.Participant.ReferralItems

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramLevel", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.Parent.ProgramCode), DRALENIA.BPDS.DataAccess.ComparerType.None)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.Parent.StateProgramId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.Parent.AgencyProgramId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.Parent.ClinicProgramId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("OrganizationId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.OrganizationId), DRALENIA.BPDS.DataAccess.ComparerType.And)

                matches = CType(mReferralItems.Search(filters), WIC.Participant.ReferralItems)
                ' Only the first match is passed on, so the filters must find at least one item
                ' for the node.
                RaiseEvent Program_Selected(matches(0))
            ElseIf mShowOrganizations = False Then
                Dim filters As New DRALENIA.BPDS.DataAccess.Filters
                Dim matches As WIC.Participant.ReferralItems

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramLevel", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.ProgramCode), DRALENIA.BPDS.DataAccess.ComparerType.None)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.StateProgramId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.AgencyProgramId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClinicProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, tvReferrals.SelectedNode.ClinicProgramId), DRALENIA.BPDS.DataAccess.ComparerType.And)

                matches = CType(mReferralItems.Search(filters), WIC.Participant.ReferralItems)
                RaiseEvent Program_Selected(matches(0))
            Else
                ' With organizations shown, picking a program node reports no item.
                RaiseEvent Program_Selected(Nothing)
            End If
        Else
            RaiseEvent ProgramNode_Selected()
        End If
    End Sub

    Private Sub tvReferrals_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvReferrals.KeyDown
        ' Forwards the tree view itself as sender, not this control.
        RaiseEvent Key_Down(sender, e)
    End Sub

#End Region

End Class
