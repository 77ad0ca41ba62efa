' Shows one participant's breastfeeding peer counselor contacts as a tree and lets clinic staff
' add or edit them. On load the form fetches the contact history for StateWicId through the
' breastfeeding service agent and stores it in mBFCounselorContactListItems. Initialize rebuilds
' the whole tree from that list, with one date-and-counselor node per contact and child nodes for
' its topics. Add and edit open frmContact as a dialog, change the in-memory list on OK and then
' call Initialize again. Each contact node's Tag holds carriage-return-separated fields that the
' selection handler and EditCounselor read by position.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Text
Imports System.Windows.Forms
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Utilities
Imports Wic.Common
Imports Wic.Breastfeeding
Imports Wic.Breastfeeding.Mapping
Imports Wic.Windows.Common
Imports Wic.LocalCache
Imports Wic.ServiceAgents
Imports Wic.Shared
Imports Wic.Shared.Security
Imports Wic.Security

Partial Public Class frmContactHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Appended to the window title by Initialize.
    ''' </summary>
    Private mName As String
    ''' <summary>
    ''' Key for the history lookup on load; also stamped on new contacts created by AddCounselor.
    ''' </summary>
    Private mStateWicId As String
    ''' <summary>
    ''' Holds the contact list shown in the tree; it is replaced on load, and add and edit change it
    ''' in place before the tree is rebuilt.
    ''' </summary>
    Private mBFCounselorContactListItems As BFCounselorContactListItems = New BFCounselorContactListItems()

    Private Const ParentNodeHeader As String = "Contacts"
    Private Const Title As String = "Breastfeeding Peer Counselor Contacts for "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property ParticipantName() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property


    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the tree from scratch each time it runs, so AddCounselor and EditCounselor call it
    ''' after changing the list.
    ''' </summary>
    Public Sub Initialize()
        Dim treeImages As New ImageList
        Dim firstTime As Boolean = True
        Dim RootNode As TreeNode
        Dim BreastFeedingCounselorNode As TreeNode
        Dim headerNode As TreeNode
        Dim topicHeader As TreeNode
        Dim searchFilters As Filters
        Dim rm As New ResourceManager
        Dim contactTopics As New BFContactTopics
        Dim referenceData As New LocalReferenceData()


        Me.Text = Title & mName

        Try
            Me.Icon = rm.GetIcon(ResourceIconIndex.History)
            ' Topic descriptions come from local reference data, so each child node's text is
            ' looked up here by topic id rather than carried on the contact.
            referenceData.GetData(LocalReferenceData.TableEnum.BFContactTopics, BFContactTopicMapping.GetMappings, contactTopics, Nothing, False)
            referenceData = Nothing
            ' Clearing first keeps a rebuild after add or edit from duplicating nodes.
            tvContacts.Nodes.Clear()
            treeImages.Images.Add(rm.GetIcon(ResourceIconIndex.History))
            treeImages.Images.Add(rm.GetIcon(ResourceIconIndex.Child))
            tvContacts.ImageList = treeImages
            If Not mBFCounselorContactListItems Is Nothing Then
                RootNode = tvContacts.Nodes.Add(ParentNodeHeader)
                tvContacts.Nodes(0).ImageIndex = 0
                ' Sorting ascending puts the oldest contact directly under the root.
                mBFCounselorContactListItems.Sort("ContactDate", SortDirection.ASC)
                For Each item As BFCounselorContactListItem In CType(mBFCounselorContactListItems, System.Collections.ArrayList)
                    Dim contactDate As DateTime = item.ContactDate
                    ' A contact on 3 March 2024 by counselor X gives the node text "03/04/2024 X "
                    ' in this format, with a trailing space.
                    Dim itemHeader As New StringBuilder(contactDate.ToString("MM/dd/yyyy"))
                    headerNode = New TreeNode(itemHeader.Append(" ").Append(item.BFCounselorName).Append(" ").ToString)
                    Dim contactText As New StringBuilder()


                    ' Tag layout is name, contact id, created date, each separated by vbCr;
                    ' EditCounselor reads index 1 and tvContacts_AfterSelect reads index 2, so the
                    ' order must stay.
                    contactText.Append(item.BFCounselorName)
                    contactText.Append(vbCr)
                    contactText.Append(item.BFCounselorContactID)
                    contactText.Append(vbCr)
                    contactText.Append(item.CreatedDate)
                    headerNode.Tag = contactText.ToString()
                    headerNode.ImageIndex = 0
                    headerNode.SelectedImageIndex = 0
                    RootNode.Nodes.Add(headerNode)
                    BreastFeedingCounselorNode = headerNode
                    For Each contactTopic As BFCounselorContactTopic In CType(item.BFCounselorContactTopics, System.Collections.ArrayList)
                        Dim i As Integer = 0
                        ' Only topics whose contact id matches the parent contact become children
                        ' of that contact's node.
                        If contactTopic.BFCounselorContactId = item.BFCounselorContactId Then

                            searchFilters = New Filters
                            searchFilters.Add(New Filter("BFContactTopicId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, contactTopic.BFContactTopicId), ComparerType.And_)
                            Dim connectText As New StringBuilder()

                            ' Uses the first reference row whose BFContactTopicId equals the
                            ' topic's id.
                            connectText.Append(CType(contactTopics.Search(searchFilters), BFContactTopics).Item(0).Description)

                            topicHeader = New TreeNode(connectText.ToString)

                            topicHeader.ImageIndex = 1
                            topicHeader.SelectedImageIndex = 1
                            BreastFeedingCounselorNode.Nodes.Add(topicHeader)
                        End If
                    Next
                    BreastFeedingCounselorNode = Nothing
                    ' Only the first node added, the oldest contact after sorting, is fully
                    ' expanded.
                    If firstTime Then
                        headerNode.ExpandAll()
                        firstTime = False
                    End If
                Next
                RootNode = Nothing
                tvContacts.Nodes(0).Expand()
                ' Selecting the root fires tvContacts_AfterSelect, and because the root has no Tag
                ' the Edit button is disabled.
                tvContacts.SelectedNode = tvContacts.Nodes(0)
            End If
            ' Add and Edit are offered only in local clinic mode; in any other mode both buttons
            ' stay hidden.
            If ApplicationMode = ApplicationModeType.LocalClinic Then
                btnAdd.Visible = True
                btnEdit.Visible = True
            Else
                btnAdd.Visible = False
                btnEdit.Visible = False
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            headerNode = Nothing
            topicHeader = Nothing
            contactTopics = Nothing
            rm = Nothing
            treeImages = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new contact for this participant and opens frmContact in add mode; on OK the
    ''' contact is appended and the tree rebuilt, otherwise the selection returns to the root.
    ''' </summary>
    Private Sub AddCounselor()

        Try
            Using frmEditContacts As frmContact = New frmContact
                frmEditContacts.BFCounselorContactListitem = New BFCounselorContactListItem
                frmEditContacts.BFCounselorContactListitem.StateWicId = mStateWicId
                frmEditContacts.IsEdit() = False
                If (frmEditContacts.ShowDialog() = DialogResult.OK) Then
                    CType(mBFCounselorContactListItems, System.Collections.ArrayList).Add(frmEditContacts.BFCounselorContactListitem)
                    Me.Initialize()
                Else
                    Me.tvContacts.SelectedNode = tvContacts.Nodes(0)
                End If
            End Using

        Catch ex As Exception
            ' Passes errors up to btnAdd_Click, which reports them.
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the selected contact by the id stored in its Tag, opens it in frmContact in edit mode
    ''' and, on OK, swaps the old item for the edited one before rebuilding the tree.
    ''' </summary>
    Private Sub EditCounselor()
        Dim EditedBfItems As BFCounselorContactListItems
        Dim frmEditContacts As frmContact
        Dim searchFilters As Filters
        Dim listValues() As String

        Try
            frmEditContacts = New frmContact()
            searchFilters = New Filters
            ' Index 1 of the split Tag is the contact id written by Initialize.
            listValues = tvContacts.SelectedNode.Tag.split(vbCr)
            searchFilters.Add(New Filter("BFCounselorContactID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, listValues(1)), ComparerType.And_)
            EditedBfItems = CType(mBFCounselorContactListItems.Search(searchFilters), BFCounselorContactListItems)
            ' The contact's topic list is cut down to topics matching the same contact id before
            ' it is passed to the dialog.
            EditedBfItems(0).BFCounselorContactTopics = CType(EditedBfItems(0).BFCounselorContactTopics.Search(searchFilters), BFCounselorContactTopics)
            frmEditContacts.BFCounselorContactListitem = EditedBfItems(0)
            frmEditContacts.IsEdit() = True
            If (frmEditContacts.ShowDialog() = DialogResult.OK) Then
                ' The edited item is removed and added again, so it ends up at the end of the
                ' list; Initialize re-sorts by date, so the tree order is unchanged.
                CType(mBFCounselorContactListItems, System.Collections.ArrayList).Remove(EditedBfItems(0))
                CType(mBFCounselorContactListItems, System.Collections.ArrayList).Add(frmEditContacts.BFCounselorContactListitem)
                Me.Initialize()
            Else
                Me.tvContacts.SelectedNode = tvContacts.Nodes(0)
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            ' The dialog is disposed whether it was confirmed, cancelled or failed.
            If Not frmEditContacts Is Nothing Then frmEditContacts.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Sets up F1 help for this screen, then loads the history and builds the tree; the wait cursor
    ''' covers the service call.
    ''' </summary>
    Private Sub frmContactHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
        HelpProvider1.SetShowHelp(Me, True)
        ' The help file path is resolved relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        HelpProvider1.SetHelpKeyword(Me, "Common\Breastfeeding_Peer_Counselor_Contacts_SCREEN.htm")
        Try
            mBFCounselorContactListItems = ServiceAgents.Instance.BreastfeedingServicesAgent.GetBFCounselorContactHistory(StateWicId)
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only staff with Update access to peer counselor contact info may add; anyone else gets the
    ''' permission-denied message instead.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim rm As New ResourceManager
        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Update, Wic.Security.FeatureTypeEnum.BreastfeedingPeerCounselorContactInfo) Then
                'proceed
                AddCounselor()
            Else
                ' The generic denied text has its #MSG# placeholder replaced with the description
                ' of the access that was refused.
                MsgBox(rm.GetString(MessageNumberEnum.PermissionDeniedInClinic).Replace("#MSG#", rm.GetString(MessageNumberEnum.AccessTypeUpdateBFCounselorContacts)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rm = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses the same Update permission check as adding, with its own denied message.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Dim rm As New ResourceManager
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Update, Wic.Security.FeatureTypeEnum.BreastfeedingPeerCounselorContactInfo) Then
                'proceed
                EditCounselor()
            Else
                MsgBox(rm.GetString(MessageNumberEnum.PermissionDeniedInClinic).Replace("#MSG#", rm.GetString(MessageNumberEnum.AccessTypeEditBFCounslorContacts)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rm = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Edit is enabled only for a contact node whose created date is today; the root and topic
    ''' nodes have no Tag, so they always disable it.
    ''' </summary>
    Private Sub tvContacts_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvContacts.AfterSelect
        If Not tvContacts.SelectedNode.Tag Is Nothing AndAlso tvContacts.SelectedNode.Tag.Length > 0 Then
            Dim attributes As String() = tvContacts.SelectedNode.Tag.split(vbCr)
            ' Index 2 of the Tag is the contact's CreatedDate, turned back into a DateTime here.
            Dim date_Renamed As DateTime = CType(attributes(2), DateTime)
            ' Comparing short date strings checks the calendar day only and ignores the time of
            ' day.
            If date_Renamed.ToShortDateString.Equals(Today.Date.ToShortDateString) Then
                Me.btnEdit.Enabled = True
            Else
                Me.btnEdit.Enabled = False
            End If
        Else
            Me.btnEdit.Enabled = False
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
