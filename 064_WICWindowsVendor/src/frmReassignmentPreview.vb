' Shows a read-only preview of where a vendor event or follow-up activity will sit in a vendor's
' event tree. The constructor stores the tree, the parent ID and the item being previewed. On
' Load, LoadTree first inserts that item into the in-memory tree with AddPreviewEvent, placing it
' by start date. It then builds the tree view, fixes the contract-period text from SelectedIndex
' and selects the previewed item's node. The caller must set SelectedIndex to a valid combo item
' before the form loads, because LoadTree indexes the combo items with it directly.
Imports WIC.Common.HelpIntegration
Imports WIC.Shared
Imports WIC.Vendor
Imports WIC.Shared.Security
Imports WIC.Windows.Common

Public Class frmReassignmentPreview
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "#       Constructor Code"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
    Public Sub New(ByVal pIcon As System.Drawing.Icon, ByVal pText As String, _
        ByVal pSelectedParentEventID As String, _
        ByVal pPreviewEvent As Object, _
        ByVal pEventTree As VendorEvents)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Icon = pIcon
        Me.Text = pText

        Me.SelectedParentEventID = pSelectedParentEventID

        ' Exactly one of FollowupActivity or VendorEvent is set here; a null or other-typed object
        ' leaves both Nothing, and LoadTree then builds no loader.
        If Not (pPreviewEvent Is Nothing) Then
            If TypeOf pPreviewEvent Is FollowupActivity Then
                FollowupActivity = CType(pPreviewEvent, FollowupActivity)
            ElseIf TypeOf pPreviewEvent Is VendorEvent Then
                VendorEvent = CType(pPreviewEvent, VendorEvent)
            End If
        End If

        Me.EventTree = pEventTree

    End Sub
#End Region

#Region "#       Private Variables"
    Private mEventTree As VendorEvents = Nothing
    Private mFollowupActivity As FollowupActivity = Nothing
    Private mParentEventID As String = Nothing
    Private mVendorEvent As VendorEvent = Nothing
    ''' <summary>
    ''' Set in Load so that the first Enter on the date-range combo tabs straight past it.
    ''' </summary>
    Private mJumpToTree As Boolean = False
    ''' <summary>
    ''' Starts at -1 and has to be replaced with a real item index before LoadTree runs.
    ''' </summary>
    Private mSelectedIndex As Integer = -1
#End Region

#Region "#       Private Properties"
    Private Property EventTree() As VendorEvents
        Get
            Return mEventTree
        End Get
        Set(ByVal Value As VendorEvents)
            mEventTree = Value
        End Set
    End Property
    Private Property FollowupActivity() As FollowupActivity
        Get
            Return mFollowupActivity
        End Get
        Set(ByVal Value As FollowupActivity)
            mFollowupActivity = Value
        End Set
    End Property
    Private Property SelectedParentEventID() As String
        Get
            Return mParentEventID
        End Get
        Set(ByVal Value As String)
            mParentEventID = Value
        End Set
    End Property
    ''' <summary>
    ''' With no previewed item this yields Date.MinValue, which is earlier than every date, so an
    ''' insertion would land at index 0 of a non-empty list.
    ''' </summary>
    Private ReadOnly Property SelectedEventStartDate() As Date
        Get
            If Not FollowupActivity Is Nothing Then
                Return FollowupActivity.StartDate
            ElseIf Not VendorEvent Is Nothing Then
                Return VendorEvent.StartDate
            Else
                Return Date.MinValue
            End If
        End Get
    End Property
    Private Property VendorEvent() As VendorEvent
        Get
            Return mVendorEvent
        End Get
        Set(ByVal Value As VendorEvent)
            mVendorEvent = Value
        End Set
    End Property
#End Region

#Region "#       Property Interface"
    Public Property SelectedIndex() As Integer
        Get
            Return mSelectedIndex
        End Get
        Set(ByVal Value As Integer)
            mSelectedIndex = Value
        End Set
    End Property
#End Region

#Region "#       Public Subroutine - AddPreviewEvent"
    ''' <summary>
    ''' Walks the tree depth-first and inserts the previewed item under the node whose ID equals
    ''' SelectedParentEventID. It goes before the first child with a strictly later start date. A
    ''' non-empty parent ID must parse as a number for CDbl.
    ''' </summary>
    Public Sub AddPreviewEvent(ByVal oNode As Object)

        Dim idx As Integer = 0

        If TypeOf oNode Is VendorEvents Then

            ' Put the vendor event into the spot indicated
            With CType(oNode, VendorEvents)

                ' An empty parent ID means the item is a top-level vendor event. For example, with
                ' start dates Jan 5, Feb 1 and Mar 3, a Feb 10 event stops the loop at idx 2 and
                ' is inserted before Mar 3.
                If Me.SelectedParentEventID Is Nothing OrElse Me.SelectedParentEventID.Length = 0 Then
                    For idx = 0 To .Count - 1
                        If Me.SelectedEventStartDate < CType(.Item(idx), Occurence).StartDate Then
                            Exit For
                        End If
                    Next

                    ' If no later date was found, the loop leaves idx equal to Count. An empty
                    ' list also gives 0, so the item is appended. Equal dates go after the
                    ' existing ones because the comparison is strict.
                    If idx < .Count Then
                        .Insert(idx, Me.VendorEvent)
                    Else
                        .Add(Me.VendorEvent)
                    End If
                Else
                    For Each vndEvent As VendorEvent In CType(oNode, VendorEvents)
                        ' Top-level events are matched on EventId; at deeper levels the branch
                        ' below matches on FollowUpActivityId instead.
                        If vndEvent.EventId = CDbl(Me.SelectedParentEventID) Then
                            ' We have found the Event Occurrence object
                            ' Put this new activity into the List
                            For idx = 0 To vndEvent.FollowupActivities.Count - 1
                                If Me.SelectedEventStartDate < vndEvent.FollowupActivities(idx).StartDate Then
                                    Exit For
                                End If
                            Next

                            If idx < vndEvent.FollowupActivities.Count Then
                                vndEvent.FollowupActivities.Insert(idx, Me.FollowupActivity)
                            Else
                                vndEvent.FollowupActivities.Add(Me.FollowupActivity)
                            End If
                            ' Stops scanning siblings once inserted. Siblings visited earlier have
                            ' already been searched recursively.
                            Exit For
                        Else
                            ' Recursively search the followup activities
                            AddPreviewEvent(CType(vndEvent, VendorEvent).FollowupActivities)

                        End If
                    Next
                End If
            End With
        ElseIf TypeOf oNode Is FollowupActivities Then

            ' Put the edited followup activity into the spot indicated
            With CType(oNode, FollowupActivities)
                For Each fupAct As FollowupActivity In CType(oNode, FollowupActivities)
                    ' Same date-ordered insert as above, but one level deeper. Each non-matching
                    ' activity's own children are searched in turn.
                    If fupAct.FollowUpActivityId = CDbl(Me.SelectedParentEventID) Then
                        ' We have found the Event Occurrence object
                        ' Put this new activity into the List
                        For idx = 0 To fupAct.FollowupActivities.Count - 1
                            If Me.SelectedEventStartDate < fupAct.FollowupActivities(idx).StartDate Then
                                Exit For
                            End If
                        Next

                        If idx < fupAct.FollowupActivities.Count Then
                            fupAct.FollowupActivities.Insert(idx, Me.FollowupActivity)
                        Else
                            fupAct.FollowupActivities.Add(Me.FollowupActivity)
                        End If
                        Exit For
                    Else
                        ' Recursively search the followup activities
                        AddPreviewEvent(fupAct.FollowupActivities)

                    End If
                Next
            End With
        End If
    End Sub
#End Region


#Region "#       Were Dealing"
    Private Sub cboContractDateRange_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles cboContractDateRange.Enter
        Try
            ' Runs once only: the flag is cleared before the TAB is sent, so later visits to the
            ' combo behave normally.
            If mJumpToTree Then
                mJumpToTree = False
                SendKeys.Send("{TAB}")
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub cboContractDateRange_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles cboContractDateRange.SelectedIndexChanged
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim selectedText As String
            ' Guards against -1 and out-of-range indexes, which occur while the list is cleared or
            ' repopulated.
            If cboContractDateRange.SelectedIndex >= 0 AndAlso cboContractDateRange.SelectedIndex < cboContractDateRange.Items.Count Then
                selectedText = CType(cboContractDateRange.Items.Item(cboContractDateRange.SelectedIndex), String)

                If selectedText IsNot Nothing AndAlso selectedText.Length > 0 Then
                    ' The comparison ignores case; any other text filters the tree to the matching
                    ' node.
                    If selectedText.ToUpper = "ALL" Then
                        tvReassign.ShowAllNodes()
                    Else
                        tvReassign.ShowThisNodeOnly(selectedText)
                    End If
                End If
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmReassignmentPreview_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Help resolves relative to the application's base directory; the topic is picked by
            ' the keyword below.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + GetHelpPath(MainExecutableEnum.Vendor, MainExecutableModeEnum.Change)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "25900")

            ' Must be set before LoadTree, which moves focus, so the combo is skipped on first
            ' entry.
            mJumpToTree = True
            Me.LoadTree()

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                         Handles btnCancel.Click
        Try
            Me.Close()

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Public Sub LoadTree()
        Dim treeLoader As VendorTreeLoader = Nothing
        Try
            ' Runs before the loader is built, so the previewed item is already in EventTree when
            ' the tree view is populated from it.
            Me.AddPreviewEvent(EventTree)

            ' The tree is told the current user before it is loaded.
            Me.tvReassign.CurrentUserId = ApplicationManager.CurrentStaffMember.Identity.Name.Trim()
            If Not FollowupActivity Is Nothing Then
                treeLoader = New VendorTreeLoader(tvReassign, cboContractDateRange, FollowupActivity.VendorId, EventTree)
            ElseIf Not VendorEvent Is Nothing Then
                treeLoader = New VendorTreeLoader(tvReassign, cboContractDateRange, VendorEvent.VendorId, EventTree)
            End If

            treeLoader.Load()

            ' The combo is populated by the loader, so it can only be indexed after Load. Its text
            ' is copied into a label and the combo is hidden, leaving the period fixed for the
            ' preview.
            cboContractDateRange.SelectedIndex = Me.SelectedIndex
            lblContractPeriodDateRangeData.Text = CType(cboContractDateRange.Items(SelectedIndex), String)
            cboContractDateRange.Visible = False

            ' This is the previewed item's own ID, not its parent's. It is used to expand to and
            ' select the node just inserted.
            Dim parentEventId As Integer = If(Not FollowupActivity Is Nothing, FollowupActivity.FollowUpActivityId, VendorEvent.EventId)

            tvReassign.ExpandAndShow(parentEventId)

            Dim parentNode As WicTreeNode = DirectCast(tvReassign.GetANodeWithThisID(parentEventId, True), WicTreeNode)

            ' If no node with that ID is found, the tree keeps its default selection.
            If parentNode IsNot Nothing Then
                tvReassign.SelectedNode = parentNode
            End If

            tvReassign.Focus()

        Catch ex As Exception
            ' Rethrows to the caller; when called from Load, the exception reaches that handler's
            ' HandleException.
            Throw ex
        Finally
            treeLoader = Nothing
        End Try
    End Sub


#End Region


End Class
