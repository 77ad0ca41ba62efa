' Shows one participant's nutrition education contacts, goal-setting contacts, peer counselor
' referrals and, when BusinessRules.CollectMaterialGiven is on, materials given, as a tree with up
' to three roots. LoadValues rebuilds the tree from the participant's collections and a service
' call, and keeps those collections in fields. Each contact node's Tag holds its index into the
' matching collection. tvNutritionEducation_AfterSelect maps the chosen node back to a contact
' object in mSelectedContact and a category text in mContactMethod, then enables Edit and Delete
' by creation date, mode and business rules. The add, edit and delete handlers check staff
' permissions and then open a dialog or call the participant service. Afterwards they reassign
' Participant and call Refresh, with tree node states saved before the dialog and restored after
' it.
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Windows.Common
Imports WIC.Windows.Common.UI
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.Security
Imports WIC.[Shared].Security

''' <summary>
''' User control hosted in a participant form. It overrides the base OnSetControlValues,
''' OnGetControlValues and EnableControls hooks, and reports every caught error through the parent
''' form's HandleException.
''' </summary>
Public Class ctlNutritionContact
    Inherits ctlParticipantControlBase


#Region "Declarations"

#Region "Constants"
    ''' <summary>
    ''' Node-text prefix for individual education contacts. AfterSelect, Edit and Delete classify
    ''' the selected node with StartsWith on this text, so changing it here changes that
    ''' classification too.
    ''' </summary>
    Private Const Individual As String = "Individual - "
    ''' <summary>
    ''' Prefix given to every education contact whose type description does not start with
    ''' "Individual". AfterSelect then looks such contacts up under the Group key.
    ''' </summary>
    Private Const GroupEducation As String = "Group Education - "
    ''' <summary>
    ''' Prefix for goal contact nodes. It is also the only category whose Edit button stays
    ''' available for contacts not created today.
    ''' </summary>
    Private Const GoalSetting As String = "Goal Setting - "
    ''' <summary>
    ''' Serves three purposes: the node-text prefix for referral nodes, the key of the referral
    ''' collection in mPeerCounselorReferralListItems, and the StartsWith test that marks a
    ''' selection as a referral.
    ''' </summary>
    Private Const Referral As String = "Referral"
    Private Const ParentNodeHeader As String = "Education Contacts"
    ''' <summary>
    ''' Key under which the goal contacts are stored in mEducationContactListItems, next to the
    ''' per-contact-type education collections.
    ''' </summary>
    Private Const Goals As String = "Goals"
    Private Const ReferralNodeHeader As String = "Peer Counselor Referrals"
    Private Const Hyphen As String = "-"
    ''' <summary>
    ''' Contact method code passed to frmEducationContact for group contacts, both when adding and
    ''' when editing.
    ''' </summary>
    Private Const GroupContactMethod As String = "2"
    ''' <summary>
    ''' Contact method code passed to frmEducationContact for individual contacts, both when adding
    ''' and when editing.
    ''' </summary>
    Private Const IndividualContactMethod As String = "1"
    Private Const MessageBoxCaption As String = "Nutrition Contact"
    ''' <summary>
    ''' Text placed into resource string 5001 at its #MSG# marker when the user lacks permission to
    ''' delete.
    ''' </summary>
    Private Const MessageText As String = "delete an Education Contact."
    Private Const MessageTextEditGoal As String = "update a Goal Setting Contact."
    Private Const MessageTextAddGroup As String = "add a Group Education Contact."
    Private Const MessageTextAddGoal As String = "add a Goal Setting Contact."
    Private Const MessageTextAddIndividual As String = "add an Individual Contact."
    ''' <summary>
    ''' Suffix for education, goal and referral nodes. Placeholder 0 is the create date and
    ''' placeholder 1 is the contact or referral date, both in MM/dd/yyyy form.
    ''' </summary>
    Private Const DateLogLower As String = " created on {0:MM/dd/yyyy} for {1:MM/dd/yyyy}"
    ''' <summary>
    ''' Full text of a materials node. AfterSelect reads the last ten characters of that text back
    ''' as the material date, so the for-date must stay the final MM/dd/yyyy field.
    ''' </summary>
    Private Const DateLogUpper As String = " Created on {0:MM/dd/yyyy} for {1:MM/dd/yyyy}"
    ''' <summary>
    ''' Key AfterSelect uses to fetch group contacts from mEducationContactListItems. That
    ''' collection is keyed by EducationContactType descriptions, so this lookup expects one
    ''' description to equal this text.
    ''' </summary>
    Private Const Group As String = "Group"
    Private Const DeleteReferralMessage As String = "Do you want to delete this Education Contact?"
    Private Const DeletePeerCounselorReferralMessage As String = "Do you want to delete this peer counselor referral contact?"

    ''' <summary>
    ''' Set to True by AfterSelect when a node under the materials root is chosen, and cleared at
    ''' the start of every selection. Edit and Delete test it before any prefix check.
    ''' </summary>
    Private mMaterialSelected As Boolean = False

    ''' <summary>
    ''' Written into mContactMethod for materials selections, so that the StartsWith(Material)
    ''' checks in Edit and Delete recognise them.
    ''' </summary>
    Private Const Material As String = "Material"
    Private Const MaterialNodeHeader As String = "Materials Given"
    Private Const MessageTextAddMaterial As String = "add a Material Contact."
    Private Const DeleteMaterialMessage As String = "Do you want to delete this material contact?"


    ''' <summary>
    ''' Label of the child node added under an education contact marked Refused.
    ''' </summary>
    Private Const Refused As String = "Client Refused"
    Private Const NoShow As String = "No Show"

#End Region

#Region "Variables"

    ''' <summary>
    ''' Replaced on every LoadValues call from local reference data. It is used to find each contact
    ''' item's topic description, and it is handed to the group education dialog.
    ''' </summary>
    Private mEducationTopics As EducationTopics
    Private mEducationMethod As String
    ''' <summary>
    ''' Text of the selected contact-level node, or the Material constant for materials. It stays
    ''' Nothing until the first selection, and Edit and Delete call StartsWith on it.
    ''' </summary>
    Private mContactMethod As String
    ''' <summary>
    ''' Object behind the current selection: an EducationContact, a GoalContact, a
    ''' PeerCounselorReferral, or, for materials, the MaterialConts filtered to one date.
    ''' </summary>
    Private mSelectedContact As Object
    ''' <summary>
    ''' Maps each EducationContactType description to its contacts filtered by contact method, plus
    ''' Goals to the goal contacts. AfterSelect indexes into these collections using node Tags.
    ''' </summary>
    Private mEducationContactListItems As EducationContactListItems
    ''' <summary>
    ''' Supplies the tree images by resource number and the permission-denied message template 5001.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    Private mNodeArrayList As New ArrayList
    ''' <summary>
    ''' Education type handed to the individual contact dialog. The constructor sets it to
    ''' Secondary.
    ''' </summary>
    Private mDefaultEducationType As frmEducationContact.EducationTypeEnum
    ''' <summary>
    ''' Holds a single entry, keyed by Referral, with the participant's referrals in the order used
    ''' for node Tags.
    ''' </summary>
    Private mPeerCounselorReferralListItems As PeerCounselorReferralListItems
    ''' <summary>
    ''' Every material given to the member, fetched by StateWicId in LoadValues. AfterSelect filters
    ''' it by date.
    ''' </summary>
    Private mMaterialContacts As MaterialConts
    ''' <summary>
    ''' Zero means the whole date group of materials is selected. A non-zero value is the ID of the
    ''' single material under the clicked child node.
    ''' </summary>
    Private mMaterialID As Int32 = 0
    ''' <summary>
    ''' Date parsed from the selected materials node text. A single-material delete uses it together
    ''' with SelectedMaterialID.
    ''' </summary>
    Private mMaterialDate As Date = Date.MinValue
    ''' <summary>
    ''' Set to etMaterialContact after a material dialog returns OK.
    ''' </summary>
    Private mInvokedBy As InvokedFromDialogEnum = InvokedFromDialogEnum.etNothing
    ''' <summary>
    ''' Switches AfterSelect to its guided-script enabling rules, and is passed on to
    ''' frmEducationContact.
    ''' </summary>
    Private mInvokedByCGS As Boolean = False
#End Region

#End Region

#Region "Constructor"
    ''' <summary>
    ''' The default education type is set after InitializeComponent so the designer-built controls
    ''' already exist. A host can change it through DefaultEducationType before the individual add
    ''' dialog opens.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        mDefaultEducationType = frmEducationContact.EducationTypeEnum.Secondary

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Gives the host direct access to the individual-contact add button.
    ''' </summary>
    Public ReadOnly Property AddButton() As System.Windows.Forms.Button
        Get
            Return btnAddIndividualContact
        End Get
    End Property

    ''' <summary>
    ''' LoadValues replaces this value on every reload, so anything a host assigns here lasts only
    ''' until the next load.
    ''' </summary>
    Public Property EducationTopics() As EducationTopics
        Get
            Return mEducationTopics
        End Get
        Set(ByVal Value As EducationTopics)
            mEducationTopics = Value
        End Set
    End Property

    Public Property EducationMethod() As String
        Get
            Return mEducationMethod
        End Get
        Set(ByVal Value As String)
            mEducationMethod = Value
        End Set
    End Property

    Public Property DefaultEducationType() As frmEducationContact.EducationTypeEnum
        Get
            Return mDefaultEducationType
        End Get
        Set(ByVal Value As frmEducationContact.EducationTypeEnum)
            mDefaultEducationType = Value
        End Set
    End Property

    ''' <summary>
    ''' AfterSelect writes the backing field directly from the materials node text. Delete reads it
    ''' when removing a single material item.
    ''' </summary>
    Public Property MaterialDate() As Date
        Get
            Return mMaterialDate
        End Get
        Set(ByVal Value As Date)
            mMaterialDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Backs mMaterialID. AfterSelect sets it, and the delete path reads it to choose between
    ''' removing the single item and removing the whole date group.
    ''' </summary>
    Private Property SelectedMaterialID() As Int32
        Get
            Return mMaterialID
        End Get
        Set(ByVal Value As Int32)
            mMaterialID = Value
        End Set
    End Property

    ''' <summary>
    ''' Records which dialog last changed the data. It starts as etNothing.
    ''' </summary>
    Public Property InvokedBy() As InvokedFromDialogEnum
        Get
            Return mInvokedBy
        End Get
        Set(ByVal Value As InvokedFromDialogEnum)
            mInvokedBy = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, node selection follows the guided-script rules in AfterSelect, and education
    ''' dialogs receive the flag.
    ''' </summary>
    Public Property InvokedByCGS() As Boolean
        Get
            Return mInvokedByCGS
        End Get
        Set(ByVal Value As Boolean)
            mInvokedByCGS = Value
        End Set
    End Property


#End Region

#Region "Public Methods"
    ''' <summary>
    ''' The BeginUpdate/EndUpdate bracket stops the tree from repainting after each node moves. Each
    ''' Tag stays on its node, so index lookups in AfterSelect still match after sorting.
    ''' </summary>
    Public Sub ProcessTreeViewSort()

        Me.tvNutritionEducation.BeginUpdate()
        Me.tvNutritionEducation.Sort()
        Me.tvNutritionEducation.EndUpdate()
    End Sub

    ''' <summary>
    ''' Saves the tree's node states before a dialog opens. The flag is not passed to the tree when
    ''' saving. Every caller pairs this with RestoreNodeStates using the same flag value.
    ''' </summary>
    Private Sub SaveNodeStates(ByVal IsEdit As Boolean)
        tvNutritionEducation.SaveNodeStates()
    End Sub
    ''' <summary>
    ''' Passes the edit flag to the tree's restore. Callers invoke it only after a dialog returns OK
    ''' and the participant has been reassigned.
    ''' </summary>
    Private Sub RestoreNodeStates(ByVal IsEdit As Boolean)
        tvNutritionEducation.RestoreNodeStates(IsEdit)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree. Root 0 holds education and goal contacts, root 1 holds peer
    ''' counselor referrals, and root 2 holds materials when CollectMaterialGiven is on. Along the
    ''' way it refills the lookup collections that AfterSelect indexes by node Tag. Later code in
    ''' this method addresses the roots by position, so they must be added in that order.
    ''' </summary>
    Private Sub LoadValues()

        ' Update repaints the control now, so the wait cursor shows before the slow loading
        ' starts.
        Me.ParentForm.Cursor = Cursors.WaitCursor
        Me.Update()

        Me.Cursor = Cursors.WaitCursor

        Dim oTopicList As DictionaryListItems
        Dim oEducationContact As WIC.Participant.EducationContact
        Dim oEducationContactItems As EducationContactItems
        Dim oEducationContacts As WIC.Participant.EducationContacts
        Dim oGoalContacts As GoalContacts
        Dim oGoalTopicList As DictionaryListItems
        Dim sDateLog As System.Text.StringBuilder
        Dim oContactNode As System.Windows.Forms.TreeNode
        Dim oTopicNode As System.Windows.Forms.TreeNode
        Dim iCount As Integer

        Dim iMaterialIndex As Integer = 0

        Dim iResultLoop As Short
        Dim oResultTypeNode As System.Windows.Forms.TreeNode

        Dim oImageList As System.Windows.Forms.ImageList = New System.Windows.Forms.ImageList
        Dim oView As DataView
        Dim sDateLogMaterial As System.Text.StringBuilder
        Dim oEducationTopics As EducationTopics
        Dim oPeerCounselorReferrals As PeerCounselorReferrals
        Dim oPeerCounselorReferral As PeerCounselorReferral
        Dim sDateLogReferral As System.Text.StringBuilder
        Dim oReferralNode As System.Windows.Forms.TreeNode
        oView = New DataView

        Try
            ' Clears old nodes first, so each reload rebuilds the tree from scratch rather than
            ' adding to it.
            Me.tvNutritionEducation.Nodes.Clear()
            ' The order of these Add calls fixes the image indexes used below: 0 for education
            ' contact nodes, 1 for roots and detail nodes, 2 for goal nodes, 3 for referral nodes
            ' and 4 for material date nodes.
            oImageList.Images.Add(mResourceManager.GetImage(28))
            oImageList.Images.Add(mResourceManager.GetImage(25))
            oImageList.Images.Add(mResourceManager.GetImage(26))
            oImageList.Images.Add(mResourceManager.GetImage(40))
            oImageList.Images.Add(mResourceManager.GetImage(92))
            ' The new list is assigned before the old one is disposed, so the tree never points at
            ' a disposed ImageList and repeated reloads do not pile up lists.
            Dim oOldImageList As System.Windows.Forms.ImageList = Me.tvNutritionEducation.ImageList
            Me.tvNutritionEducation.ImageList = oImageList
            If Not oOldImageList Is Nothing Then oOldImageList.Dispose()

            ' This contact-type list drives both how education contacts are grouped and the order
            ' of the groups under root 0.
            oTopicList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.EducationContactType, False, False)
            oGoalContacts = Me.Participant.GoalContacts

            Dim oRefData As New LocalReferenceData
            ' A fresh EducationTopics is filled from the local reference cache, so topic lookups
            ' below use current reference data.
            Me.EducationTopics = New EducationTopics
            oRefData.GetData(LocalReferenceData.TableEnum.EducationTopics, WIC.Participant.Mapping.EducationTopicMapping.GetMappings, Me.EducationTopics, Nothing, False)

            oEducationContacts = mParticipant.EducationContacts

            mEducationContactListItems = New EducationContactListItems

            ' Adds one collection per contact type, keyed by the type's Description and filtered
            ' by its ExternalID as the contact method code.
            For Each oTopicListItem As DictionaryListItem In oTopicList
                mEducationContactListItems.Add(oTopicListItem.Description, oEducationContacts.FilterByContactMethod(oTopicListItem.ExternalID))
            Next

            ' Goal contacts share the same keyed collection, under Goals, so AfterSelect reaches
            ' both kinds of contact through one field.
            mEducationContactListItems.Add(Goals, oGoalContacts)

            'Referral Contact List
            Dim oPeerCounselorReferralTypeList As DictionaryListItems
            oPeerCounselorReferralTypeList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.PeerCounselorReferralContactType, False, False)


            ' All referrals go into a single entry keyed by Referral. Their node Tags index into
            ' this collection.
            oPeerCounselorReferrals = mParticipant.PeerCounselorReferrals
            mPeerCounselorReferralListItems = New PeerCounselorReferralListItems
            mPeerCounselorReferralListItems.Add(Referral, oPeerCounselorReferrals)

            'Materials Given Grid
            mMaterialContacts = Instance.ParticipantServicesAgent().GetMaterialContactByStatewicid(Me.Participant.Member.StateWicId, "", "")


            If Not mEducationContactListItems Is Nothing Then
                'Add Top Level Node
                Dim oTopNode As System.Windows.Forms.TreeNode

                ' Root 0. Root nodes use image 1, and AfterSelect ignores them because they have
                ' no level-1 ancestor.
                oTopNode = Me.tvNutritionEducation.Nodes.Add(ParentNodeHeader)
                Me.tvNutritionEducation.Nodes(0).ImageIndex = 1
                Me.tvNutritionEducation.Nodes(0).SelectedImageIndex = 1

                ' Orders the contact types by ExternalID, so their contact nodes appear grouped in
                ' that order under root 0.
                oTopicList.Sort("ExternalID")

                For Each oTopic As DictionaryListItem In oTopicList
                    ' Looks up, by description, the collection built for this type above.
                    oEducationContacts = mEducationContactListItems(oTopic.Description)

                    ' The Tag assigned below counts positions in this sorted order. AfterSelect
                    ' indexes the same stored collection by that Tag, so the two agree as long as
                    ' the sort reorders the stored collection itself.
                    oEducationContacts.Sort("ContactDate", SortDirection.Ascending)
                    ' The counter restarts for each contact type, so a Tag is a position inside
                    ' that type's collection, not a position across root 0.
                    iCount = 0

                    For Each oEducationContact In oEducationContacts

                        ' Only types whose description starts with "Individual" get the Individual
                        ' prefix. Every other type is labelled as group education and is later
                        ' looked up under the Group key.
                        If oTopic.Description.StartsWith("Individual") Then
                            sDateLog = New System.Text.StringBuilder(Individual)
                        Else
                            sDateLog = New System.Text.StringBuilder(GroupEducation)
                        End If

                        ' Builds the node text as prefix, then the ContactType description, then
                        ' the dates. For example: "Individual - " followed by the type description
                        ' and " created on <create date> for <contact date>".
                        sDateLog.Append(Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.ContactType, oEducationContact.TypeCode, False))
                        sDateLog.Append(String.Format(DateLogLower, oEducationContact.CreateDate, oEducationContact.ContactDate))

                        oContactNode = New System.Windows.Forms.TreeNode(sDateLog.ToString())
                        ' Tag equals the contact's index in this type's sorted collection. Child
                        ' nodes carry no Tag, because AfterSelect climbs to this node before
                        ' reading one.
                        oContactNode.Tag = iCount
                        oContactNode.ImageIndex = 0
                        oContactNode.SelectedImageIndex = 0
                        oTopNode.Nodes.Add(oContactNode)
                        iCount = iCount + 1

                        With oContactNode
                            ' Refused and No Show become level-2 detail nodes. Selecting one
                            ' resolves to this parent contact.
                            If oEducationContact.Refused Then
                                Dim oRefused As New System.Windows.Forms.TreeNode(Refused)
                                oRefused.ImageIndex = 1
                                oRefused.SelectedImageIndex = 1
                                .Nodes.Add(oRefused)
                            End If
                            If oEducationContact.NoShow Then
                                Dim oNoShow As New System.Windows.Forms.TreeNode(NoShow)
                                oNoShow.ImageIndex = 1
                                oNoShow.SelectedImageIndex = 1
                                .Nodes.Add(oNoShow)
                            End If

                            ' Adds one child per contact item, labelled with the matching topic
                            ' description.
                            oEducationContactItems = oEducationContact.EducationContactItems
                            For Each oEducationContactItem As EducationContactItem In oEducationContactItems
                                ' Narrows the topics by the item's method, type and topic codes in
                                ' turn, to find the topic description.
                                oEducationTopics = Me.EducationTopics.FilterByContactMethod(oEducationContactItem.MethodCode).FilterByContactType(oEducationContactItem.TypeCode).FilterByTopicCode(oEducationContactItem.TopicCode)
                                ' Reset so a topic node from an earlier item is not added again
                                ' when this item matches nothing.
                                oTopicNode = Nothing

                                ' If several topics match, the last one supplies the label. If
                                ' none match, the item gets no child node.
                                For Each oEducationTopic As EducationTopic In oEducationTopics
                                    oTopicNode = New System.Windows.Forms.TreeNode(oEducationTopic.Description)
                                Next

                                If (Not oTopicNode Is Nothing) Then
                                    oTopicNode.ImageIndex = 1
                                    oTopicNode.SelectedImageIndex = 1
                                    .Nodes.Add(oTopicNode)
                                End If

                            Next
                        End With
                    Next
                Next

                'Add Goals folder
                oGoalContacts = mEducationContactListItems(Goals)
                ' Goal Tags count positions in this ascending order, using the same rule as the
                ' education contacts.
                oGoalContacts.Sort("ContactDate", SortDirection.Ascending)

                ' The goal dictionary depends on the member's WIC status. A goal contact whose
                ' GoalCode is not in the chosen list gets no node but still advances iCount.
                If Me.Participant.Member.WicStatusCode = WicStatusCode.Child Then
                    oGoalTopicList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ChildGoal, False, False)
                ElseIf Me.Participant.Member.WicStatusCode = "I" Then
                    oGoalTopicList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.InfantGoal, False, False)
                Else
                    oGoalTopicList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ProgramGoal, False, False)
                End If


                ' Goal Tags restart at zero because they index the Goals collection, not the
                ' education collections.
                iCount = 0

                For Each oGoalContact As GoalContact In oGoalContacts
                    ' Searches the goal dictionary for the contact's GoalCode. Exit For stops at
                    ' the first match, so each goal contact gets at most one node.
                    For Each oGoalTopic As DictionaryListItem In oGoalTopicList
                        If oGoalContact.GoalCode = oGoalTopic.ExternalID Then
                            sDateLog = New System.Text.StringBuilder(GoalSetting)
                            sDateLog.Append(oGoalTopic.Description)
                            sDateLog.Append(String.Format(DateLogLower, oGoalContact.CreateDate, oGoalContact.ContactDate))

                            oTopicNode = New System.Windows.Forms.TreeNode(sDateLog.ToString())
                            ' Tag is the goal contact's position in the Goals collection.
                            ' AfterSelect uses it as the index into that collection.
                            oTopicNode.Tag = iCount
                            ' Image 2 marks goal nodes. The single child node shows the GoalResult
                            ' description.
                            oTopicNode.ImageIndex = 2
                            oTopicNode.SelectedImageIndex = 2
                            oTopNode.Nodes.Add(oTopicNode)

                            With oTopicNode

                                oContactNode = New System.Windows.Forms.TreeNode(Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.GoalResult, oGoalContact.GoalResultCode, False))
                                oContactNode.ImageIndex = 1
                                oContactNode.SelectedImageIndex = 1
                                .Nodes.Add(oContactNode)
                            End With
                            Exit For
                        End If
                    Next
                    ' For example, with three goal contacts where the second has an unknown code,
                    ' nodes are created for the first and third, with Tags 0 and 2.
                    iCount = iCount + 1
                Next


                ' Expands root 0, and also its first child when root 0 has any children.
                Me.tvNutritionEducation.Nodes(0).Expand()

                If Me.tvNutritionEducation.Nodes(0).Nodes.Count > 0 Then
                    If Not Me.tvNutritionEducation.Nodes(0).Nodes(0) Is Nothing Then
                        Me.tvNutritionEducation.Nodes(0).Nodes(0).Expand()
                    End If
                End If
            End If

            'Peer Counselor Referral
            If Not mPeerCounselorReferralListItems Is Nothing Then
                Dim oTopNode As System.Windows.Forms.TreeNode
                iCount = 0
                ' Root 1. Its Tag value is never read, because AfterSelect leaves before reading
                ' Tags on level-0 nodes.
                oTopNode = Me.tvNutritionEducation.Nodes.Add(ReferralNodeHeader)
                Me.tvNutritionEducation.Nodes(1).ImageIndex = 1
                Me.tvNutritionEducation.Nodes(1).SelectedImageIndex = 1
                Me.tvNutritionEducation.Nodes(1).Tag = 1

                ' Referral Tags count positions in this ascending ReferralDate order.
                oPeerCounselorReferrals.Sort("ReferralDate", SortDirection.Ascending)
                For Each oPeerCounselorReferral In oPeerCounselorReferrals

                    ' The node text starts with Referral, which is how AfterSelect recognises the
                    ' selection as a referral.
                    sDateLogReferral = New System.Text.StringBuilder(Referral)

                    sDateLogReferral.Append(String.Format(DateLogLower, oPeerCounselorReferral.CreateDate, oPeerCounselorReferral.ReferralDate))

                    oReferralNode = New System.Windows.Forms.TreeNode(sDateLogReferral.ToString())
                    oReferralNode.Tag = iCount
                    ' Image 3 marks referral contact nodes.
                    oReferralNode.ImageIndex = 3
                    oReferralNode.SelectedImageIndex = 3
                    oTopNode.Nodes.Add(oReferralNode)
                    iCount = iCount + 1

                    With oReferralNode

                        ' Reassigning oReferralNode inside the loop does not retarget the With
                        ' block, because VB evaluates the With expression once. The topic children
                        ' therefore all attach to the referral node.
                        For Each oPeerCounselorReferralItem As PeerCounselorReferralItem In oPeerCounselorReferral.PeerCounselorReferralItems

                            ' Each referral item becomes a child node labelled with its
                            ' TopicDiscussed description.
                            oReferralNode = New System.Windows.Forms.TreeNode(Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.TopicDiscussed, oPeerCounselorReferralItem.RefDictExternalID, False))
                            oReferralNode.ImageIndex = 1
                            oReferralNode.SelectedImageIndex = 1
                            .Nodes.Add(oReferralNode)
                        Next
                    End With

                Next
                ' Expands the referral root.
                Me.tvNutritionEducation.Nodes(1).Expand()

                If Not Me.tvNutritionEducation.Nodes(1).NextNode Is Nothing Then
                    If Not Me.tvNutritionEducation.Nodes(1).Nodes(0) Is Nothing Then
                        Me.tvNutritionEducation.Nodes(1).Nodes(0).Expand()
                    End If
                End If
            End If

            'Materials Given
            'Order of list entries: Nutrition Education, Peer Counseling, Materials Given
            If BusinessRules.CollectMaterialGiven Then

                ' True when the current material starts a new date group and so needs a node. It
                ' is reset to True after every item.
                Dim TopNodePropIsSet As Boolean = True
                Dim iIndex As Integer = 0
                ' Position of the materials root, which is added third after the education and
                ' referral roots.
                Dim iGridIndex As Short = 2
                ' Image 4 marks material date nodes.
                Dim iImageNum As Integer = 4
                iMaterialIndex = 4
                Dim oTopNode As System.Windows.Forms.TreeNode
                ' Root 2. Its children are one node per date, and under each date the material
                ' names.
                oTopNode = Me.tvNutritionEducation.Nodes.Add(MaterialNodeHeader)
                Me.tvNutritionEducation.Nodes(iGridIndex).ImageIndex = 1
                Me.tvNutritionEducation.Nodes(iGridIndex).SelectedImageIndex = 1
                Me.tvNutritionEducation.Nodes(iGridIndex).Tag = 1
                'Materials Given Grid
                If Not mMaterialContacts Is Nothing Then
                    If mMaterialContacts.Count > 0 Then
                        ' dtContactDateSave holds the previous item's date, so only neighbouring
                        ' items with equal dates share a node.
                        Dim dtContactDate As Date = Date.MinValue
                        Dim dtContactDateSave As Date = Date.MinValue
                        Dim blnFirstPass As Boolean = True

                        Dim oResult As WIC.Participant.MaterialConts
                        For Each oMaterialsGiven As WIC.Participant.MaterialCont In mMaterialContacts
                            dtContactDate = oMaterialsGiven.MaterialDate
                            ' For example, items dated A, A, B produce two date nodes, while A, B,
                            ' A produce three. Grouping follows the order in which the service
                            ' returned the items.
                            If dtContactDate.Equals(dtContactDateSave) Then
                                TopNodePropIsSet = False
                            End If

                            If TopNodePropIsSet = True Then
                                Dim MaterialNameList As New ArrayList

                                sDateLogMaterial = New System.Text.StringBuilder
                                ' The text has no category prefix. AfterSelect therefore falls
                                ' through to its materials branch and reads the date from the end
                                ' of the text.
                                sDateLogMaterial.Append(String.Format(DateLogUpper, oMaterialsGiven.CreateDate, oMaterialsGiven.MaterialDate))
                                oReferralNode = New System.Windows.Forms.TreeNode(sDateLogMaterial.ToString())
                                With oReferralNode
                                    ' Tag counts date nodes, not positions in mMaterialContacts.
                                    ' AfterSelect locates materials by date instead of by this
                                    ' Tag.
                                    .Tag = iIndex
                                    .ImageIndex = iImageNum
                                    .SelectedImageIndex = iImageNum
                                End With

                                oTopNode.Nodes.Add(oReferralNode)
                                iIndex = iIndex + 1

                                With oReferralNode

                                    oResult = New WIC.Participant.MaterialConts()
                                    ' The child names come from filtering the full list by this
                                    ' date, not only the neighbouring items that were just
                                    ' grouped.
                                    oResult = mMaterialContacts.FilterByMaterialDate(dtContactDate)
                                    For Each oMaterial As WIC.Participant.MaterialCont In oResult
                                        MaterialNameList.Add(oMaterial.MaterialName)
                                    Next
                                    If (Not MaterialNameList Is Nothing) Then
                                        ' Sorts the names alphabetically with the default comparer
                                        ' before they become child nodes.
                                        MaterialNameList.Sort()
                                    End If

                                    For iResultLoop = 0 To MaterialNameList.Count - 1
                                        oResultTypeNode = New System.Windows.Forms.TreeNode(CStr(MaterialNameList(iResultLoop)))
                                        oResultTypeNode.ImageIndex = 1
                                        oResultTypeNode.SelectedImageIndex = 1
                                        .Nodes.Add(oResultTypeNode)
                                    Next
                                End With
                            End If
                            ' Remembers this item's date so the next item can tell whether it
                            ' belongs to the same group.
                            dtContactDateSave = dtContactDate
                            blnFirstPass = False
                            TopNodePropIsSet = True
                        Next
                    End If

                End If
                ' Expands the materials root after its date nodes are built.
                Me.tvNutritionEducation.Nodes(iGridIndex).Expand()
                If Not Me.tvNutritionEducation.Nodes(iGridIndex).NextNode Is Nothing Then
                    If Not Me.tvNutritionEducation.Nodes(iGridIndex).Nodes(0) Is Nothing Then
                        Me.tvNutritionEducation.Nodes(iGridIndex).Nodes(0).Expand()
                    End If
                End If
            End If

        Catch ex As Exception
            ' Errors go to the hosting form, which must be a DRALENIA.BPDS.Windows.Forms.Form. The
            ' Finally block resets the cursors either way.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' Releases the local collection references. The field copies used by AfterSelect stay
            ' in place.
            oEducationContactItems = Nothing
            oEducationContacts = Nothing

            ' Restores both cursors even when loading failed, undoing the wait cursors set at the
            ' start.
            Me.Cursor = Cursors.Default
            Me.ParentForm.Cursor = Cursors.Default
            Me.Update()

        End Try

    End Sub

    ''' <summary>
    ''' Returns False only when the participant has a certification whose IsValid is True. It
    ''' returns True when there is no certification or when the certification is not valid.
    ''' </summary>
    Private Function DoesCertificationCompleted(ByVal certStartDate As String) As Boolean

        DoesCertificationCompleted = True

        If mParticipant.Certification Is Nothing = False Then
            If mParticipant.Certification.IsValid = True Then
                DoesCertificationCompleted = False
            End If
        Else
            DoesCertificationCompleted = True
        End If
    End Function

    ''' <summary>
    ''' Fetches material reference data from the participant service and returns it with all rows
    ''' marked unchanged. Exceptions pass on to the caller.
    ''' </summary>
    Private Function GetMaterials() As WIC.Participant.dsMaterial

        Dim oDataSet As WIC.Participant.dsMaterial

        Try
            oDataSet = New WIC.Participant.dsMaterial

            oDataSet = Instance.ParticipantServicesAgent().GetMaterial()

            ' AcceptChanges marks every row Unchanged, so later change tracking on the dataset
            ' sees only edits made after this point.
            oDataSet.AcceptChanges()
            Return oDataSet
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs when the base control pushes values into the UI. It sets captions for the current
    ''' material rule, rebuilds the tree, and leaves Edit and Delete off until a node is selected.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()

        ' The referral add button is switched on only for editable views without a pending
        ' certification. AndAlso keeps the pending check from running when there is no
        ' certification.
        If Not IsViewOnly And Not (mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certification.IsPending()) Then
            btnAddPeerCounselorReference.Enabled = True
        End If

        If BusinessRules.CollectMaterialGiven Then
            btnAddMaterialContact.Visible = True
            Me.grpNutritionContacts.Text = "Nutrition Education Contacts/Peer Counselor Referrals/Materials Given for Household Member"
            btnEditContact.Text = "&Edit Contact, Material or Referral"
            btnDeleteContact.Text = "&Delete Contact, Material or Referral"
        Else
            btnAddMaterialContact.Visible = False
            Me.grpNutritionContacts.Text = "Education/Peer Counselor Referral Contacts"
            btnEditContact.Text = "&Edit Contact or Referral"
            btnDeleteContact.Text = "&Delete Contact or Referral"
        End If

        ' Rebuilding the tree clears any selection, so Edit and Delete are disabled afterwards to
        ' match.
        LoadValues()


        btnEditContact.Enabled = False
        btnDeleteContact.Enabled = False


    End Sub

    ''' <summary>
    ''' Writes nothing back. This control changes data only through its dialogs and direct service
    ''' calls.
    ''' </summary>
    Protected Overrides Sub OnGetControlValues()

    End Sub

    ''' <summary>
    ''' Enables or disables the add buttons and the tree together. Edit and Delete are only ever
    ''' switched off here, and AfterSelect decides when to turn them on. Outside guided-script mode,
    ''' an invalid certification or an invalid mid-certification assessment turns every action
    ''' button off, even when enable is True.
    ''' </summary>
    Public Overrides Sub EnableControls(ByVal enable As Boolean)
        Try

            btnAddGoalSettingContact.Enabled = enable
            btnAddGroupEducationContact.Enabled = enable
            btnAddIndividualContact.Enabled = enable
            ' Edit and Delete are not turned on when enable is True, because they depend on having
            ' a qualifying selected node.
            If enable = False Then
                btnDeleteContact.Enabled = enable
                btnEditContact.Enabled = enable
            End If
            btnAddMaterialContact.Enabled = enable
            btnAddPeerCounselorReference.Enabled = enable
            tvNutritionEducation.Enabled = enable

            ' Guided-script mode skips these validity checks, so its buttons follow the enable
            ' argument alone.
            If Me.Mode <> ModeEnum.CertGuidedScript AndAlso Me.mParticipant IsNot Nothing Then
                If mParticipant.Certification IsNot Nothing AndAlso Not mParticipant.Certification.IsValid Then
                    btnAddMaterialContact.Enabled = False
                    btnAddIndividualContact.Enabled = False
                    btnAddGoalSettingContact.Enabled = False
                    btnAddGroupEducationContact.Enabled = False
                    btnAddPeerCounselorReference.Enabled = False
                    btnEditContact.Enabled = False
                    btnDeleteContact.Enabled = False
                End If
                If mParticipant.MidCertificationAssessment IsNot Nothing AndAlso Not mParticipant.MidCertificationAssessment.IsValid() Then
                    btnAddMaterialContact.Enabled = False
                    btnAddIndividualContact.Enabled = False
                    btnAddGoalSettingContact.Enabled = False
                    btnAddGroupEducationContact.Enabled = False
                    btnAddPeerCounselorReference.Enabled = False
                    btnEditContact.Enabled = False
                    btnDeleteContact.Enabled = False
                End If
            End If


        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Opens the material dialog in add mode. After OK it takes back the participant from the
    ''' dialog, refreshes, and restores the node states saved before the dialog opened.
    ''' </summary>
    Private Sub btnAddMaterialContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddMaterialContact.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oMaterialContact As New frmMaterialContact

        Try
            ' Either Add or Edit permission on EducationContactAddUpdate allows adding. Or
            ' evaluates both permission checks.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.EducationContactAddUpdate) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.EducationContactAddUpdate) Then
                With oMaterialContact
                    .Mode = frmMaterialContact.ModeEnum.etAdd
                    .Participant = CType(Me.Participant, WIC.Participant.Participant)
                    .IsViewOnly = Me.IsViewOnly
                    SaveNodeStates(False)
                    If .ShowDialog() = DialogResult.OK Then
                        mInvokedBy = InvokedFromDialogEnum.etMaterialContact
                        Me.Participant = CType(.Participant, WIC.Participant.Participant)
                        Me.Refresh()
                        RestoreNodeStates(False)
                    End If
                End With
            Else
                ' Fills resource message 5001 by replacing its #MSG# marker with the action text,
                ' then shows it as a warning.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", MessageTextAddMaterial), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            ' Dispose is needed because a form shown with ShowDialog is only hidden when it
            ' closes, not disposed.
            oMaterialContact.Dispose()
            oMaterialContact = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Opens the education contact dialog for the individual method code, with the default
    ''' education type and the guided-script flag. Node states are saved before the dialog and
    ''' restored only after OK.
    ''' </summary>
    Private Sub btnAddIndividualContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddIndividualContact.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oEducationaContact As New frmEducationContact
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.EducationContactAddUpdate) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.EducationContactAddUpdate) Then

                With oEducationaContact
                    .Participant = CType(Me.Participant, WIC.Participant.Participant)
                    .ContactMethod = IndividualContactMethod
                    .DefaultEducationType = mDefaultEducationType
                    .IsViewOnly = Me.IsViewOnly
                    .InvokedByCGS = Me.InvokedByCGS
                    SaveNodeStates(False)
                    If .ShowDialog() = DialogResult.OK Then
                        Me.Participant = CType(.Participant, WIC.Participant.Participant)
                        Me.Refresh()
                        RestoreNodeStates(False)
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", MessageTextAddIndividual), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            oEducationaContact.Dispose()
            oEducationaContact = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Deleting needs Edit permission; Add alone is not enough. The prompt depends on the kind of
    ''' selection. Contacts with a certification start date are refused while the view is read-only.
    ''' After confirmation the contact is deleted through the service and removed from the
    ''' participant's in-memory collection.
    ''' </summary>
    Private Sub btnDeleteContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteContact.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oTopicList As DictionaryListItems

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.EducationContactAddUpdate) Then
                Dim sMessage As String
                Dim sTitle As String


                'Get Prompts for Message
                If mMaterialSelected Then
                    sMessage = DeleteMaterialMessage
                    sTitle = "Material Contact"
                ElseIf mContactMethod.StartsWith(Referral) Then
                    sMessage = DeletePeerCounselorReferralMessage
                    sTitle = "Peer Counselor Referral Contact"
                    ' The date literal is midnight of 1 January of year 1, which is Date.MinValue.
                    ' Any other CertStartDate marks a contact entered with a certification, and
                    ' such contacts are blocked only when IsViewOnly is True.
                    If CDate(CType(mSelectedContact, PeerCounselorReferral).CertStartDate) <> #12:00:00 AM# And IsViewOnly() = True Then
                        MsgBox("The contact selected was entered as part of a certification and cannot be deleted.", _
                               MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, _
                               MessageBoxCaption)
                        Exit Sub
                    End If
                ElseIf mContactMethod.StartsWith(Individual) Or mContactMethod.StartsWith(GroupEducation) Then
                    sMessage = DeleteReferralMessage
                    sTitle = MessageBoxCaption
                    If CDate(CType(mSelectedContact, WIC.Participant.EducationContact).CertStartDate) <> #12:00:00 AM# And IsViewOnly() = True Then
                        MsgBox("The contact selected was entered as part of a certification and cannot be deleted.", _
                               MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, _
                               MessageBoxCaption)
                        Exit Sub
                    End If
                ElseIf mContactMethod.StartsWith(GoalSetting) Then
                    sMessage = DeleteReferralMessage
                    sTitle = MessageBoxCaption
                    If CDate(CType(mSelectedContact, GoalContact).CertStartDate) <> #12:00:00 AM# And IsViewOnly() = True Then
                        MsgBox("The contact selected was entered as part of a certification and cannot be deleted.", _
                               MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, _
                               MessageBoxCaption)
                        Exit Sub
                    End If
                Else
                    sMessage = DeleteReferralMessage
                    sTitle = MessageBoxCaption
                End If

                ' DefaultButton2 makes No the default choice, so pressing Enter does not delete.
                If MsgBox(sMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, sTitle) = MsgBoxResult.Yes Then
                    Dim colDictionary As Dictionary.DictionaryCategoryEnum

                    colDictionary = Dictionary.DictionaryCategoryEnum.EducationContactType
                    oTopicList = Dictionary.GetList(colDictionary, False, False)

                    ' With SelectedMaterialID at 0, the whole date group was selected and every
                    ' material in mSelectedContact is deleted. Otherwise only the one material
                    ' with MaterialDate and that ID is deleted.
                    If mMaterialSelected AndAlso mContactMethod.StartsWith(Material) Then
                        SaveNodeStates(False)

                        If SelectedMaterialID = 0 Then
                            For Each oMaterialsGiven As WIC.Participant.MaterialCont In mSelectedContact
                                Instance.ParticipantServicesAgent().DeleteMaterialContact(Me.Participant.Member.StateWicId, oMaterialsGiven.MaterialDate, oMaterialsGiven.MaterialID)
                            Next
                        Else
                            Instance.ParticipantServicesAgent().DeleteMaterialContact(Me.Participant.Member.StateWicId, MaterialDate, SelectedMaterialID)
                        End If

                        ' Assigning the property to itself runs the Participant setter again with
                        ' the same object before Refresh.
                        Me.Participant() = Me.Participant()
                        Me.Refresh()
                        RestoreNodeStates(False)

                    ElseIf mContactMethod.StartsWith(Individual) Or mContactMethod.StartsWith(GroupEducation) Then
                        SaveNodeStates(False)

                        ' The service delete runs first. Then the contact is removed from the
                        ' participant's collection so the in-memory data matches.
                        Instance.ParticipantServicesAgent().DeleteEducationContact(CType(mSelectedContact, WIC.Participant.EducationContact))
                        Me.Participant.EducationContacts.Remove(CType(mSelectedContact, WIC.Participant.EducationContact))
                        Me.Participant() = Me.Participant()
                        Me.Refresh()
                        RestoreNodeStates(False)

                    ElseIf mContactMethod.StartsWith(GoalSetting) Then
                        SaveNodeStates(False)

                        ' Goals follow the same two steps, deleted through the service and then
                        ' removed from the participant's GoalContacts.
                        Instance.ParticipantServicesAgent().DeleteGoal(CType(mSelectedContact, GoalContact))
                        Me.Participant.GoalContacts.Remove(CType(mSelectedContact, GoalContact))
                        Me.Participant() = Me.Participant()
                        Me.Refresh()
                        RestoreNodeStates(False)

                    ElseIf mContactMethod.StartsWith(Referral) Then
                        SaveNodeStates(False)

                        ' Referrals follow the same two steps, deleted through the service and
                        ' then removed from PeerCounselorReferrals.
                        Instance.ParticipantServicesAgent().DeletePeerCounselorReferral(CType(mSelectedContact, PeerCounselorReferral))
                        Me.Participant.PeerCounselorReferrals.Remove(CType(mSelectedContact, PeerCounselorReferral))
                        Me.Participant() = Me.Participant()
                        Me.Refresh()
                        RestoreNodeStates(False)

                    End If

                End If
            Else
                ' Shown when the staff member lacks Edit permission on EducationContactAddUpdate.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", MessageText), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            oTopicList = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Opens the goal dialog in its default mode. Participant and IsViewOnly are assigned before
    ''' Initialize, in the same order as the goal edit path.
    ''' </summary>
    Private Sub btnAddGoalSettingContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddGoalSettingContact.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oGoal As New frmGoal

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.EducationContactAddUpdate) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.EducationContactAddUpdate) Then

                With oGoal
                    .Participant = CType(Me.Participant, WIC.Participant.Participant)
                    .IsViewOnly = Me.IsViewOnly
                    .Initialize()
                    SaveNodeStates(False)
                    If .ShowDialog() = DialogResult.OK Then
                        Me.Participant = CType(.Participant, WIC.Participant.Participant)
                        Me.Refresh()
                        RestoreNodeStates(False)
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", MessageTextAddGoal), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If


        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            oGoal.Dispose()
            oGoal = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Like the individual add, but with the group method code, and the dialog also gets the topics
    ''' loaded by LoadValues.
    ''' </summary>
    Private Sub btnAddGroupEducationContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddGroupEducationContact.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oEducationContact As New frmEducationContact

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.EducationContactAddUpdate) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.EducationContactAddUpdate) Then

                With oEducationContact
                    .Participant = CType(Me.Participant, WIC.Participant.Participant)
                    .EducationTopics = Me.EducationTopics
                    .ContactMethod = GroupContactMethod
                    .IsViewOnly = Me.IsViewOnly
                    .InvokedByCGS = Me.InvokedByCGS
                    SaveNodeStates(False)
                    If .ShowDialog() = DialogResult.OK Then
                        Me.Participant = CType(.Participant, WIC.Participant.Participant)
                        Me.Refresh()
                        RestoreNodeStates(False)
                    End If
                End With

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", MessageTextAddGroup), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            oEducationContact.Dispose()
            oEducationContact = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Opens the referral dialog in its default mode. The permission message uses its own action
    ''' text instead of a constant.
    ''' </summary>
    Private Sub btnAddPeerCounselorReference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPeerCounselorReference.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oPeerCounselorReferral As frmPeerCounselorReferral = New frmPeerCounselorReferral
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.EducationContactAddUpdate) Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.EducationContactAddUpdate) Then
                With oPeerCounselorReferral
                    .Participant = CType(Me.Participant, WIC.Participant.Participant)
                    .IsViewOnly = Me.IsViewOnly
                    SaveNodeStates(False)
                    If .ShowDialog() = DialogResult.OK Then
                        Me.Participant = CType(.Participant, WIC.Participant.Participant)
                        Me.Refresh()
                        RestoreNodeStates(False)
                    End If
                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", "add Breastfeeding Peer Counselor Referral."), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            oPeerCounselorReferral.Dispose()
            oPeerCounselorReferral = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Editing needs Edit permission. The dialog is chosen by mMaterialSelected and then by the
    ''' mContactMethod prefix, and gets the selected object. The states saved with the edit flag are
    ''' restored after OK.
    ''' </summary>
    Private Sub btnEditContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditContact.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oGoal As frmGoal = Nothing
        Dim oPeerCounselorReferral As frmPeerCounselorReferral = Nothing
        Dim oMaterialContact As frmMaterialContact = Nothing

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.EducationContactAddUpdate) Then

                ' A material edit receives the parsed date and the date-group collection, not a
                ' single material.
                If mMaterialSelected AndAlso mContactMethod.StartsWith(Material) Then
                    oMaterialContact = New frmMaterialContact
                    With oMaterialContact
                        .Mode = frmMaterialContact.ModeEnum.etEdit
                        .MaterialDate = mMaterialDate
                        .SelectedContact = mSelectedContact
                        .Participant = CType(Me.Participant, WIC.Participant.Participant)
                        .IsViewOnly = Me.IsViewOnly
                        SaveNodeStates(True)
                        If .ShowDialog() = DialogResult.OK Then
                            mInvokedBy = InvokedFromDialogEnum.etMaterialContact
                            Me.Participant = CType(.Participant, WIC.Participant.Participant)
                            Me.Refresh()
                            RestoreNodeStates(True)
                        End If
                    End With
                ElseIf mContactMethod.StartsWith(Individual) Or mContactMethod.StartsWith(GroupEducation) Then
                    SaveNodeStates(True)

                    ' The contact method code is derived from the node prefix, so a group contact
                    ' reopens in group mode.
                    With New frmEducationContact
                        .Mode = frmEducationContact.ModeEnum.etEdit
                        .Participant = CType(Me.Participant, WIC.Participant.Participant)
                        .IsViewOnly = Me.IsViewOnly
                        .SelectedContact = CType(mSelectedContact, WIC.Participant.EducationContact)
                        .InvokedByCGS = Me.InvokedByCGS


                        If mContactMethod.StartsWith(Individual) Then
                            .ContactMethod = IndividualContactMethod
                        Else
                            .ContactMethod = GroupContactMethod
                        End If

                        If .ShowDialog() = DialogResult.OK Then
                            Me.Participant = CType(.Participant, WIC.Participant.Participant)
                            Me.Refresh()
                            RestoreNodeStates(True)
                        End If

                    End With
                ElseIf mContactMethod.StartsWith(GoalSetting) Then
                    oGoal = New frmGoal
                    With oGoal
                        ' Initialize runs after Participant and SelectedContact are assigned, so
                        ' the dialog starts with both already set.
                        .Mode = WIC.Windows.Participant.frmGoal.ModeEnum.etEdit
                        .Participant = CType(Me.Participant, WIC.Participant.Participant)
                        .SelectedContact = CType(mSelectedContact, GoalContact)
                        .Initialize()
                        SaveNodeStates(True)
                        If .ShowDialog() = DialogResult.OK Then
                            Me.Participant = CType(.Participant, WIC.Participant.Participant)
                            Me.Refresh()
                            RestoreNodeStates(True)
                        End If
                    End With
                ElseIf mContactMethod.StartsWith(Referral) Then
                    SaveNodeStates(True)
                    oPeerCounselorReferral = New frmPeerCounselorReferral
                    With oPeerCounselorReferral
                        .Mode = frmPeerCounselorReferral.ModeEnum.etEdit
                        .Participant = CType(Me.Participant, WIC.Participant.Participant)
                        .IsViewOnly = Me.IsViewOnly
                        .SelectedReferral = CType(mSelectedContact, PeerCounselorReferral)
                        If .ShowDialog() = DialogResult.OK Then
                            Me.Participant = CType(.Participant, WIC.Participant.Participant)
                            Me.Refresh()
                            RestoreNodeStates(True)
                        End If
                    End With
                End If
            Else
                ' Shown when the staff member lacks Edit permission.
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", MessageTextEditGoal), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, MessageBoxCaption)

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            If Not oGoal Is Nothing Then oGoal.Dispose()
            If Not oPeerCounselorReferral Is Nothing Then oPeerCounselorReferral.Dispose()
            If Not oMaterialContact Is Nothing Then oMaterialContact.Dispose()
            oGoal = Nothing
            oMaterialContact = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Climbs parents until it reaches a level-1 node, the contact or date node that carries the
    ''' Tag. For example, a Refused node at level 2 returns its contact node. A root at level 0 has
    ''' no parent and returns Nothing.
    ''' </summary>
    Private Function GetSelectedNode(ByVal oNode As System.Windows.Forms.TreeNode) As System.Windows.Forms.TreeNode

        If oNode Is Nothing Then
            Return Nothing
        End If

        If oNode.Level = 1 Then
            Return oNode
        Else
            Return GetSelectedNode(oNode.Parent)
        End If

    End Function

    ''' <summary>
    ''' Maps the chosen node to a contact and decides whether Edit and Delete may be used. It
    ''' resolves the contact-level node and reads its Tag and text. It then fetches the contact from
    ''' the matching stored collection and applies date and mode rules. The Finally block then turns
    ''' everything off again when the certification is invalid.
    ''' </summary>
    Private Sub tvNutritionEducation_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvNutritionEducation.AfterSelect
        Dim dContactDateString, dSelectedMaterialDate As String
        Dim dCertDateString As String = ""
        Dim dCreateDateString As String = ""
        Dim bFound As Boolean = False
        Dim oTempNode As New System.Windows.Forms.TreeNode
        Dim bIsReferral As Boolean = False

        Try
            ' Both buttons start disabled and the material flag is cleared, so any early exit
            ' leaves nothing enabled.
            btnDeleteContact.Enabled = False
            btnEditContact.Enabled = False
            mMaterialSelected = False

            ' Returns Nothing for roots, which sends them to the exit below.
            oTempNode = GetSelectedNode(e.Node)

            'If selected node is not first level and level one node or <Materials Given> level(grid) then Get out..
            If oTempNode Is Nothing OrElse (e.Node.ImageIndex = 1 And e.Node.Level = 0) Then
                Exit Sub
            End If

            Dim oContactIndex As Object
            Dim oSelectedNode As String
            ' For a detail node, the index and text come from its level-1 parent. bFound records
            ' that a level-2 node was clicked, which for materials means one item, not the whole
            ' date.
            If e.Node.Level = 2 Then
                oContactIndex = oTempNode.Tag
                oSelectedNode = oTempNode.Text
                bFound = True
            Else
                oContactIndex = e.Node.Tag
                oSelectedNode = oTempNode.Text
            End If

            ' The text of the level-1 node decides the category through the prefix tests below.
            mContactMethod = oSelectedNode

            If mContactMethod.StartsWith(Individual) Then
                ' Uses the Tag as an index into the collection stored under "Individual". The
                ' dates are kept as strings, and the create date is parsed back for the check
                ' against today.
                dContactDateString = CType(CType(mEducationContactListItems("Individual"), WIC.Participant.EducationContacts)(oContactIndex).ContactDate, String)
                dCertDateString = CType(CType(mEducationContactListItems("Individual"), WIC.Participant.EducationContacts)(oContactIndex).CertStartDate, String)
                mSelectedContact = CType(mEducationContactListItems("Individual"), WIC.Participant.EducationContacts)(oContactIndex)

                dCreateDateString = CType(CType(mEducationContactListItems("Individual"), WIC.Participant.EducationContacts)(oContactIndex).CreateDate, String)
            ElseIf mContactMethod.StartsWith(GroupEducation) Then
                ' Group contacts are read from the collection stored under the Group key.
                dContactDateString = CType(CType(mEducationContactListItems(Group), WIC.Participant.EducationContacts)(oContactIndex).ContactDate, String)
                dCertDateString = CType(CType(mEducationContactListItems(Group), WIC.Participant.EducationContacts)(oContactIndex).CertStartDate, String)
                mSelectedContact = CType(mEducationContactListItems(Group), WIC.Participant.EducationContacts)(oContactIndex)

                dCreateDateString = CType(CType(mEducationContactListItems(Group), WIC.Participant.EducationContacts)(oContactIndex).CreateDate, String)
            ElseIf mContactMethod.StartsWith(GoalSetting) Then
                ' Goal contacts are read from the Goals entry, using the Tag counted in the goal
                ' loop of LoadValues.
                dContactDateString = CType(CType(mEducationContactListItems(Goals), GoalContacts)(oContactIndex).ContactDate, String)
                dCertDateString = CType(CType(mEducationContactListItems(Goals), GoalContacts)(oContactIndex).CertStartDate, String)
                mSelectedContact = CType(mEducationContactListItems(Goals), GoalContacts)(oContactIndex)
                dCreateDateString = CType(CType(mEducationContactListItems(Goals), GoalContacts)(oContactIndex).CreateDate, String)
            ElseIf mContactMethod.StartsWith(Referral) Then
                ' Referrals are read from the single Referral entry. bIsReferral is set below.
                dContactDateString = CType(CType(mPeerCounselorReferralListItems(Referral), PeerCounselorReferrals)(oContactIndex).ReferralDate, String)
                dCertDateString = CType(CType(mPeerCounselorReferralListItems(Referral), PeerCounselorReferrals)(oContactIndex).CertStartDate, String)
                mSelectedContact = CType(mPeerCounselorReferralListItems(Referral), PeerCounselorReferrals)(oContactIndex)
                dCreateDateString = CType(CType(mPeerCounselorReferralListItems(Referral), PeerCounselorReferrals)(oContactIndex).CreateDate, String)
                bIsReferral = True
            Else

                'Set variables for MaterialsGiven grid
                dSelectedMaterialDate = mContactMethod.Substring(mContactMethod.Length - 10)
                ' The last ten characters of a materials node are the MM/dd/yyyy for-date from
                ' DateLogUpper. Assigning the string to a Date field converts it using the current
                ' culture.
                mMaterialDate = dSelectedMaterialDate
                ' mContactMethod becomes Material, so Edit and Delete take their material
                ' branches.
                oSelectedNode = CType(Material, String)
                mContactMethod = oSelectedNode

                ' Selects every material with that date. Its first item supplies the create date
                ' for the check against today.
                mSelectedContact = mMaterialContacts.FilterByMaterialDate(CType(dSelectedMaterialDate, Date))
                If Not mSelectedContact Is Nothing Then
                    dCreateDateString = CType(mSelectedContact(0).CreateDate, String)
                End If
                If bFound Then
                    ' For a child node, the material's ID is looked up by its displayed name and
                    ' the member's status code.
                    mMaterialID = Instance.ParticipantServicesAgent().GetMaterialIDByName(e.Node.Text.Trim, Me.Participant.Member.WicStatusCode)
                    SelectedMaterialID = mMaterialID
                Else

                    ' Zero marks a whole-date selection, which the delete handler handles by
                    ' removing every item of that date.
                    mMaterialID = 0
                End If
                mMaterialSelected = True
            End If

            ' In guided-script mode, Edit and Delete are enabled only for a level-1 node whose
            ' create date, passed through FloorOfDate, equals today. Otherwise only goal nodes get
            ' Edit. For example, a goal created yesterday can be edited but not deleted.
            If InvokedByCGS() Then
                If WIC.Common.Utilities.FloorOfDate(CType(dCreateDateString, Date)) = CType(Date.Today, Date) AndAlso bFound = False Then
                    If mMaterialSelected = False Then
                        btnDeleteContact.Enabled = True
                    ElseIf mMaterialSelected = True AndAlso BusinessRules.CollectMaterialGiven() Then
                        btnDeleteContact.Enabled = True
                    ElseIf bIsReferral Then
                        btnDeleteContact.Enabled = True
                    End If
                    btnEditContact.Enabled = True
                Else
                    If oSelectedNode.StartsWith(GoalSetting) Then btnEditContact.Enabled = True
                End If
            Else
                ' Outside guided-script mode, the CGSOnly and managercgs application modes leave
                ' both buttons off. Other modes need a today-created level-1 node and a
                ' certification whose EndDate is set.
                If WIC.Common.Utilities.ApplicationMode <> WIC.Common.Utilities.ApplicationModeType.CGSOnly And WIC.Common.Utilities.ApplicationMode <> WIC.Common.Utilities.ApplicationModeType.managercgs Then
                    If WIC.Common.Utilities.FloorOfDate(CType(dCreateDateString, Date)) = CType(Date.Today, Date) AndAlso bFound = False Then
                        If Not mParticipant.Certification Is Nothing Then

                            If mParticipant.Certification.EndDate <> #12:00:00 AM# Then

                                ' Non-material deletes depend on IsDeleteEdContact, and materials
                                ' depend on CollectMaterialGiven. A referral still reaches the
                                ' third branch when IsDeleteEdContact is False, so it stays
                                ' deletable.
                                If BusinessRules.IsDeleteEdContact() = True And mMaterialSelected = False Then
                                    btnDeleteContact.Enabled = True
                                ElseIf mMaterialSelected = True AndAlso BusinessRules.CollectMaterialGiven() Then
                                    btnDeleteContact.Enabled = True
                                ElseIf bIsReferral Then
                                    btnDeleteContact.Enabled = True
                                End If
                                btnEditContact.Enabled = True
                            End If

                        End If
                    Else
                        ' Goal nodes keep Edit even when they were not created today or a detail
                        ' node was clicked.
                        If oSelectedNode.StartsWith(GoalSetting) Then btnEditContact.Enabled = True
                    End If
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default

            Try
                ' Runs even after an early exit or an error. Outside guided-script mode, an
                ' invalid certification overrides every button state set above and clears the
                ' material flag.
                If Mode <> ModeEnum.CertGuidedScript AndAlso Me.mParticipant IsNot Nothing Then
                    If mParticipant.Certification IsNot Nothing AndAlso Not mParticipant.Certification.IsValid Then
                        btnAddMaterialContact.Enabled = False
                        btnAddIndividualContact.Enabled = False
                        btnAddGoalSettingContact.Enabled = False
                        btnAddGroupEducationContact.Enabled = False
                        btnAddPeerCounselorReference.Enabled = False
                        btnEditContact.Enabled = False
                        btnDeleteContact.Enabled = False
                        mMaterialSelected = False
                    End If
                End If

            Catch ex As Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End Try
        End Try

    End Sub


#End Region

#Region "Other private methods"
    ''' <summary>
    ''' etNothing is the default for InvokedBy, and Folder is another name for the same value.
    ''' etMaterialContact is set after a material dialog returns OK.
    ''' </summary>
    Public Enum InvokedFromDialogEnum
        etMaterialContact = 0
        etNothing
        Folder = etNothing
    End Enum

#End Region

End Class
