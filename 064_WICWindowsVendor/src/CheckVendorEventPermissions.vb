''' <summary>
''' Decides whether the current staff member may view, add, edit, delete or reassign vendor events
''' and follow-up activities, and reports refusals. The shared Has...Permission entry points start a
''' message list and walk a tree node or occurrence, creating one instance per node. Each
''' constructor turns the button text and type id into an access level and a feature.
''' CheckPermission asks the staff member's HasPermission and queues any refusal through
''' ProcessSecurityMessage. ShowPermissionMessage then shows one sorted, de-duplicated text, or
''' throws it when no title is given. Has...Capability instead asks the occurrence whether it
''' supports the action.
''' </summary>
Public Class CheckVendorEventPermissions
    ''' <summary>
    ''' The member names double as text: GetAccessLevelType parses the action string against them
    ''' and CheckPermission lowercases Enum.GetName of the action into its message, so renaming a
    ''' member changes both the accepted button text and the wording shown.
    ''' </summary>
    Private Enum ActionType As Byte
        None = 0
        [View] = 1
        Add = 2
        Edit = 3
        Delete = 4
        Reassign = 5
    End Enum
    ''' <summary>
    ''' Description of the node's event/activity type, looked up in the constructor with the third
    ''' argument False; the refusal message in CheckPermission does its own lookup with True.
    ''' </summary>
    Dim SelectedNodeText As String = ""
    ''' <summary>
    ''' Set from the button text in the constructor before FeatureType is computed, because
    ''' GetFeatureTypeEnum reads it to choose the reassign lookup.
    ''' </summary>
    Dim Action As ActionType
    Private mResourceManager As New WIC.Common.ResourceManager
    Dim TitleText As String
    Dim selectedNodeType As Integer
    ''' <summary>
    ''' Access level demanded for FeatureType; GetAccessLevelType maps View to read access, Add to
    ''' create-read access, and Edit, Delete and Reassign to create-read-update access.
    ''' </summary>
    Dim AccessLevel As WIC.Security.AccessLevelTypeEnum
    Dim xnodeInfoType As String
    ''' <summary>
    ''' Feature whose permission is checked; a value of zero makes CheckPermission allow the action
    ''' without asking the staff member.
    ''' </summary>
    Dim FeatureType As WIC.Security.FeatureTypeEnum
    Dim TreeNodeType As TreeNodeTypeEnum

    Public Sub New(ByVal selectedNodeType As Integer, ByVal accessLevel As WIC.Security.AccessLevelTypeEnum, ByVal TreeNodeType As TreeNodeTypeEnum, ByVal buttonType As String, ByVal TitleText As String)
        'Creates an instance of the CheckVendorEventPermissions object
        Me.TitleText = TitleText
        Me.selectedNodeType = selectedNodeType
        Me.AccessLevel = accessLevel
        Me.TreeNodeType = TreeNodeType
        ' GetActionType returns a Decimal, so the value is converted back to ActionType here;
        ' unknown button text throws from inside the constructor.
        Me.Action = CType(GetActionType(TreeNodeType, buttonType), ActionType)
        Me.SelectedNodeText = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EventActivityType, CStr(selectedNodeType), False)
        ' Must follow the Action assignment: with Action still None the reassign branch would be
        ' skipped and type 57 would resolve to Vendor_AddFollowupActivity instead of
        ' Vendor_ReassignActivity.
        Me.FeatureType = GetFeatureTypeEnum(selectedNodeType)
    End Sub

    ''' <summary>
    ''' Reassign has its own feature for only two type ids, 51 and 57; every other id returns None
    ''' instead of throwing as LookupFeatureTypeEnum does.
    ''' </summary>
    Public Shared Function LookupReassignFeatureTypeEnum(ByVal TypeId As Integer) As WIC.Security.FeatureTypeEnum
        Select Case TypeId
            Case 51
                Return WIC.Security.FeatureTypeEnum.Vendor_ReassignFuEc
            Case 57
                Return WIC.Security.FeatureTypeEnum.Vendor_ReassignActivity
            Case Else
                Return WIC.Security.FeatureTypeEnum.None
        End Select
    End Function
    ''' <summary>
    ''' Several ids share one feature: 1, 7 and 74 all map to Tracking_SpewGlobalNote, 9 and 11 to
    ''' Vendor_AddOtherVendorEvent, and 13 and 75 to Tracking_AppealDecision.
    ''' </summary>
    Public Shared Function LookupFeatureTypeEnum(ByVal TypeId As Integer) As WIC.Security.FeatureTypeEnum
        'Returns the FeatureType for the activity/event based on the TypeId passed in
        Select Case TypeId
            Case 1 : Return WIC.Security.FeatureTypeEnum.Tracking_SpewGlobalNote
            Case 2 : Return WIC.Security.FeatureTypeEnum.Tracking_EnrollAtVendor
            Case 3 : Return WIC.Security.FeatureTypeEnum.Tracking_AddVoucher
            Case 4 : Return WIC.Security.FeatureTypeEnum.Vendor_AddImagingRequestEvent
            Case 5 : Return WIC.Security.FeatureTypeEnum.Tracking_AddStateNote
            Case 6 : Return WIC.Security.FeatureTypeEnum.Tracking_ChangeParticipantContactInfo
            Case 7 : Return WIC.Security.FeatureTypeEnum.Tracking_SpewGlobalNote
            Case 8 : Return WIC.Security.FeatureTypeEnum.Vendor_AddVendorVisitEvent
            Case 9 : Return WIC.Security.FeatureTypeEnum.Vendor_AddOtherVendorEvent
            Case 10 : Return WIC.Security.FeatureTypeEnum.Vendor_AddInformationEvent
            Case 11 : Return WIC.Security.FeatureTypeEnum.Vendor_AddOtherVendorEvent
            Case 12 : Return WIC.Security.FeatureTypeEnum.Tracking_StopServices
            Case 13 : Return WIC.Security.FeatureTypeEnum.Tracking_AppealDecision
            Case 14 : Return WIC.Security.FeatureTypeEnum.Tracking_AdministrativeHearing
            Case 15 : Return WIC.Security.FeatureTypeEnum.Tracking_AddClinicReferral
            Case 16 : Return WIC.Security.FeatureTypeEnum.Tracking_ReassignEACV
            Case 17 : Return WIC.Security.FeatureTypeEnum.Tracking_CloseOutEnrollment
            Case 18 : Return WIC.Security.FeatureTypeEnum.Tracking_TransferEnrollment
            Case 19 : Return WIC.Security.FeatureTypeEnum.Tracking_CorrectEnrollment
            Case 20 : Return WIC.Security.FeatureTypeEnum.WIC_AddCardAcknowledgement
            Case 21 : Return WIC.Security.FeatureTypeEnum.Vendor_AddInventoryEvent
            Case 22 : Return WIC.Security.FeatureTypeEnum.Vendor_AddImagingEvent
            Case 23 : Return WIC.Security.FeatureTypeEnum.Vendor_AddFuECEvent
            Case 24 : Return WIC.Security.FeatureTypeEnum.Vendor_AddCaseNoteActivity
            Case 25 : Return WIC.Security.FeatureTypeEnum.Vendor_AddSendCertifyActivity
            Case 26 : Return WIC.Security.FeatureTypeEnum.Vendor_AddUpdateEBTInfo
            Case 27 : Return WIC.Security.FeatureTypeEnum.Vendor_AddRemittanceAdvice
            Case 28 : Return WIC.Security.FeatureTypeEnum.Vendor_AddSetAsideIssued
            Case 29 : Return WIC.Security.FeatureTypeEnum.Tracking_AddMoveFromWaitingList
            Case 30 : Return WIC.Security.FeatureTypeEnum.Tracking_AddAchievedAgeOutLetter
            Case 37 : Return WIC.Security.FeatureTypeEnum.WIC_RescindAssignment
            Case 38 : Return WIC.Security.FeatureTypeEnum.Tracking_ReEnrollInWICEnrollment
            Case 39 : Return WIC.Security.FeatureTypeEnum.Tracking_ReactivateBreastfeedingEACV
            Case 40 : Return WIC.Security.FeatureTypeEnum.Vendor_AddVendorVisitActivity
            Case 41 : Return WIC.Security.FeatureTypeEnum.Vendor_AddImagingRequestActivity
            Case 42 : Return WIC.Security.FeatureTypeEnum.Vendor_AddInventoryActivity
            Case 43 : Return WIC.Security.FeatureTypeEnum.Vendor_AddImagingActivity
            Case 44 : Return WIC.Security.FeatureTypeEnum.Vendor_AddSetAsideNotConfirmed
            Case 45 : Return WIC.Security.FeatureTypeEnum.Vendor_AddSetAsideNotIssued
            Case 46 : Return WIC.Security.FeatureTypeEnum.WIC_BypassNextAppointment
            Case 48 : Return WIC.Security.FeatureTypeEnum.WIC_ChangeParticipantCaseLoad
            Case 51 : Return WIC.Security.FeatureTypeEnum.Vendor_AddFuECActivity
            Case 52 : Return WIC.Security.FeatureTypeEnum.Vendor_EditActivity
            Case 53 : Return WIC.Security.FeatureTypeEnum.Vendor_AddTolerabilityNote
            Case 54 : Return WIC.Security.FeatureTypeEnum.Vendor_AddViolation
            Case 55 : Return WIC.Security.FeatureTypeEnum.Vendor_AddMudLetter
            Case 56 : Return WIC.Security.FeatureTypeEnum.Vendor_AddAssignmentOfRights
            Case 57 : Return WIC.Security.FeatureTypeEnum.Vendor_AddFollowupActivity
            Case 59 : Return WIC.Security.FeatureTypeEnum.Vendor_AddStateAgencyReview
            Case 60 : Return WIC.Security.FeatureTypeEnum.Vendor_AddPICS
            Case 62 : Return WIC.Security.FeatureTypeEnum.Vendor_AddNoticeOfCorrectiveAction
            Case 63 : Return WIC.Security.FeatureTypeEnum.Vendor_AddSendLeadLetter
            Case 64 : Return WIC.Security.FeatureTypeEnum.Vendor_AddNonCompliance
            Case 65 : Return WIC.Security.FeatureTypeEnum.Vendor_AddObservation
            Case 66 : Return WIC.Security.FeatureTypeEnum.Vendor_AddRFCSubmission
            Case 67 : Return WIC.Security.FeatureTypeEnum.Vendor_AddStoreInspection
            Case 68 : Return WIC.Security.FeatureTypeEnum.Vendor_AddSpecialConditions
            Case 69 : Return WIC.Security.FeatureTypeEnum.Vendor_CreatePLABundle
            Case 70 : Return WIC.Security.FeatureTypeEnum.Vendor_AddStatePurchase
            Case 71 : Return WIC.Security.FeatureTypeEnum.Vendor_AddHealthReferral
            Case 72 : Return WIC.Security.FeatureTypeEnum.Vendor_AddSupplierChange
            Case 73 : Return WIC.Security.FeatureTypeEnum.Tracking_BatchPrintLetters
            Case 74 : Return WIC.Security.FeatureTypeEnum.Tracking_SpewGlobalNote
            Case 75 : Return WIC.Security.FeatureTypeEnum.Tracking_AppealDecision
            Case Else
                ' Ids without a case, such as 31 to 36, 47, 49, 50, 58 or 61, throw; because the
                ' constructor calls this, one unmapped type on any node in a recursive check
                ' aborts the whole check.
                Throw New Exception("Unchecked Event/Activity Type in CheckVendorPermissions: " & TypeId.ToString)
        End Select
    End Function
    ''' <summary>
    ''' Only Reassign uses the separate two-entry table; View, Add, Edit and Delete all use the same
    ''' per-type feature, and only the access level distinguishes them.
    ''' </summary>
    Public Function GetFeatureTypeEnum(ByVal TypeID As Integer) As WIC.Security.FeatureTypeEnum
        'Returns the FeatureType for the activity/event based on the TypeId passed in
        If Me.Action = ActionType.Reassign Then
            Return LookupReassignFeatureTypeEnum(TypeID)
        End If
        Return LookupFeatureTypeEnum(TypeID)
    End Function
    ''' <summary>
    ''' Button captions may carry an ellipsis, so "Edit..." becomes "Edit" and yields
    ''' ActionType.Edit; the comparisons are case-sensitive, so "edit" or an empty string reaches
    ''' the throw.
    ''' </summary>
    Private Function GetActionType(ByVal TreeNodeType As TreeNodeTypeEnum, ByVal buttonType As String) As Decimal
        'Returns the ActionType for the button.
        buttonType = Replace(buttonType, "...", "")

        If buttonType = "View" Then Return ActionType.View
        If buttonType = "Edit" Then Return ActionType.Edit
        If buttonType = "Delete" Then Return ActionType.Delete
        If buttonType = "Reassign" Then Return ActionType.Reassign
        If buttonType = "Add" Then Return ActionType.Add

        Throw New Exception("Unable to calculate Action Type in CheckVendorEventPermissions")
    End Function
    Public Function CheckPermission(Optional ByRef SecurityMessages As System.Collections.ArrayList = Nothing) As Boolean
        Try
            'Checks whether the current staff might has access to the specific action item or not
            If Not FeatureType = 0 Then
                ' HasPermission is asked for the pair of access level and feature; only a refusal
                ' produces a message.
                If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevel, FeatureType) Then

                    Dim selectedListItem As String
                    selectedListItem = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EventActivityType, CStr(selectedNodeType), True)

                    Dim msg As String = ""
                    ' Events and activities use different resource templates, each formatted with
                    ' the lowercase action name (e.g. "delete") and the type's description.
                    If TreeNodeType = TreeNodeTypeEnum.tntEvent Then
                        msg = String.Format(mResourceManager.GetString(ResourceItem.EventCannot_BeAdded_Modified_Deleted), _
                            System.Enum.GetName(Me.Action.GetType, Me.Action).ToLower, selectedListItem)
                    Else
                        msg = String.Format(mResourceManager.GetString(ResourceItem.ActivityCannot_BeAdded_Modified_Deleted), _
                            System.Enum.GetName(Me.Action.GetType, Me.Action).ToLower, selectedListItem)
                    End If

                    ' Returns False whenever the message is non-empty, whether it was shown in a
                    ' box or queued into SecurityMessages.
                    Return ProcessSecurityMessage(SecurityMessages, msg, TitleText)
                End If
            End If
            ' Reached when the feature is zero or the staff member holds the permission.
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Passing Nothing for SecurityMessages shows the prompt at once; passing a list defers display
    ''' to ShowPermissionMessage. An empty or Nothing prompt counts as no refusal and returns True.
    ''' </summary>
    Private Function ProcessSecurityMessage(ByRef SecurityMessages As System.Collections.ArrayList, ByVal Prompt As String, ByVal TitleText As String) As Boolean
        If Not Prompt Is Nothing AndAlso Prompt.Length > 0 Then
            If SecurityMessages Is Nothing Then
                MsgBox(Prompt, MsgBoxStyle.Exclamation, TitleText)
            Else
                ' Group 1 is the message body and optional group 2 a trailing sentence from
                ' "Please" to "supervisor" with an optional period; because group 1 is lazy and
                ' the pattern is anchored at both ends, "X. Please see your supervisor." splits
                ' into "X. " and "Please see your supervisor.".
                Dim rxExtractMsgParts As System.Text.RegularExpressions.Regex = _
                    New System.Text.RegularExpressions.Regex("^(.*?)(Please.*?supervisor[\.]{0,1}){0,1}$", _
                    System.Text.RegularExpressions.RegexOptions.IgnoreCase)

                ' Strips the trailing action sentence from the previous entry, so only the last
                ' entry in the list ever carries it and Contains below can match its body.
                If SecurityMessages.Count > 0 Then
                    Dim LastMsg As String = CStr(SecurityMessages(SecurityMessages.Count - 1))
                    SecurityMessages(SecurityMessages.Count - 1) = Trim(rxExtractMsgParts.Replace(LastMsg, "$1"))
                End If

                ' ActionMsg is empty when the prompt has no Please...supervisor sentence, so a
                ' duplicate then appends only two spaces to the last entry.
                Dim ShortMsg As String = Trim(rxExtractMsgParts.Replace(Prompt, "$1"))
                Dim ActionMsg As String = Trim(rxExtractMsgParts.Replace(Prompt, "$2"))
                ' Duplicates are found by body text only, and a repeat re-appends its action
                ' sentence to the last entry instead of adding a new one. Example: ["A. Please…"]
                ' plus "A. Please…" gives ["A.  Please…"], while plus "B. Please…" gives ["A.",
                ' "B. Please…"].
                If Not SecurityMessages.Contains(ShortMsg) Then
                    SecurityMessages.Add(Prompt)
                Else
                    SecurityMessages(SecurityMessages.Count - 1) &= "  " & ActionMsg
                End If
            End If
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Asks the occurrence itself whether it supports the action, apart from staff rights.
    ''' bHasPermission holds the answer from the first Supports call and bHasPermissionWithWarnings
    ''' the answer from the second, made with different flag arguments.
    ''' </summary>
    Private Shared Function CheckCapability(ByVal Node As WIC.Vendor.Occurence, ByVal ActionName As String, ByVal TitleText As String) As Boolean
        Dim bHasPermission As Boolean = False
        Dim bHasPermissionWithWarnings As Boolean = False
        Dim sActionCompletePast As String = Nothing

        ' An action name other than these four leaves both flags False and sActionCompletePast
        ' Nothing, so the method reports a refusal.
        Select Case ActionName.ToUpper
            Case "VIEW"
                bHasPermission = Node.SupportsView
                ' View has a single answer, so the second flag is forced True and only
                ' SupportsView decides.
                bHasPermissionWithWarnings = True
                sActionCompletePast = "viewed"
            Case "DELETE"
                bHasPermission = Node.SupportsDelete(False, False)
                bHasPermissionWithWarnings = Node.SupportsDelete(True, True)
                sActionCompletePast = "deleted"
            Case "EDIT"
                bHasPermission = Node.SupportsEdit(False, False)
                bHasPermissionWithWarnings = Node.SupportsEdit(False, True)
                sActionCompletePast = "edited"
            Case "REASSIGN"
                bHasPermission = Node.SupportsReassign(False)
                bHasPermissionWithWarnings = Node.SupportsReassign(True)
                sActionCompletePast = "reassigned"
        End Select

        ' Three outcomes: both True returns True; a False first answer gives the "cannot be"
        ' message; a True first answer with a False second answer gives the "may not be" message.
        If Not bHasPermission OrElse Not bHasPermissionWithWarnings Then
            ' ***** Set Resource Manager
            Dim _resourceMgr As New WIC.Common.ResourceManager()
            ' ***** Create Message
            Dim sMsg As String = Nothing
            If Not bHasPermission Then
                ' Templates take the type description and then the past-tense verb; an occurrence
                ' that is neither a VendorEvent nor a FollowupActivity gets no message, but the
                ' method still returns False.
                If TypeOf Node Is WIC.Vendor.VendorEvent Then
                    sMsg = _resourceMgr.GetString(ResourceItem.EventVendorCannotBe_AddedModifiedDeleted)
                    sMsg = String.Format(sMsg, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EventActivityType, CStr(Node.Type), True), sActionCompletePast)
                ElseIf TypeOf Node Is WIC.Vendor.FollowupActivity Then
                    sMsg = _resourceMgr.GetString(ResourceItem.ActivityVendorCannotBe_AddedModifiedDeleted)
                    sMsg = String.Format(sMsg, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EventActivityType, CStr(Node.Type), True), sActionCompletePast)
                End If
            Else
                If TypeOf Node Is WIC.Vendor.VendorEvent OrElse TypeOf Node Is WIC.Vendor.FollowupActivity Then
                    If TypeOf Node Is WIC.Vendor.VendorEvent Then
                        sMsg = _resourceMgr.GetString(ResourceItem.EventVendorMayNotBe_AddedModifiedDeleted)
                        sMsg = String.Format(sMsg, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EventActivityType, CStr(Node.Type), True), sActionCompletePast)
                    Else
                        sMsg = _resourceMgr.GetString(ResourceItem.ActivityMayNotBe_AddedModifiedDeleted)
                        sMsg = String.Format(sMsg, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EventActivityType, CStr(Node.Type), True), sActionCompletePast)
                    End If
                End If
            End If

            ' With a title the message box is shown and False returned; without one a
            ' BusinessObjectException carrying one Error rule is thrown, so callers without a
            ' title must catch it.
            If Not sMsg Is Nothing AndAlso sMsg.Length > 0 Then
                If Not TitleText Is Nothing AndAlso TitleText.Length > 0 Then
                    MsgBox(sMsg, MsgBoxStyle.Exclamation, TitleText)
                Else
                    Dim rules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules()
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, sMsg, "", "")
                    Throw New DRALENIA.BPDS.BusinessObjectException(rules)
                End If
            End If

            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Distinct bodies are sorted and joined by line breaks, then the first non-empty action
    ''' sentence is appended once. Example: ["B.", "A.  Please see supervisor."] becomes "A." and
    ''' "B." on separate lines followed by a line with "Please see supervisor."; with a single body
    ''' the sentence follows after two spaces.
    ''' </summary>
    Public Shared Sub ShowPermissionMessage(ByRef SecurityMessages As ArrayList, ByVal TitleText As String)
        Dim nc As New ArrayList()
        Dim sMsg As String
        Dim rxExtractMsgParts As System.Text.RegularExpressions.Regex = _
            New System.Text.RegularExpressions.Regex("^(.*?)(Please.*?supervisor[\.]{0,1}){0,1}$", _
            System.Text.RegularExpressions.RegexOptions.IgnoreCase)

        Dim sShortMsg As String = Nothing
        Dim sActionMsg As String = Nothing
        Dim sThisActionMsg As String = Nothing
        Dim sSecurityMsg As String
        ' The String loop variable casts each element, so the list must hold only strings.
        For Each sSecurityMsg In SecurityMessages
            sShortMsg = "" & Trim(rxExtractMsgParts.Replace(sSecurityMsg, "$1"))
            sActionMsg = "" & Trim(rxExtractMsgParts.Replace(sSecurityMsg, "$2"))

            If Not nc.Contains(sShortMsg) Then
                nc.Add(sShortMsg)
            End If
            ' Only the first non-empty action sentence is kept; later ones, even if different, are
            ' dropped.
            If sThisActionMsg Is Nothing OrElse sThisActionMsg.Length = 0 Then
                sThisActionMsg = sActionMsg
            End If
        Next

        ' ArrayList.Sort uses the default comparer, so bodies appear in culture-sensitive string
        ' order, not the order they were queued.
        nc.Sort()

        sMsg = ""
        Dim sSortedMessages As String
        For Each sSortedMessages In nc
            If sMsg.Length > 0 Then sMsg &= vbCrLf
            sMsg &= sSortedMessages
        Next

        If Not sThisActionMsg Is Nothing AndAlso sThisActionMsg.Length > 0 Then
            If sMsg.Length > 0 Then sMsg &= If(nc.Count = 1, "  ", vbCrLf)
            sMsg &= sThisActionMsg
        End If

        ' As in CheckCapability, a title shows a message box and its absence throws a
        ' BusinessObjectException; an empty result does neither.
        If sMsg.Length > 0 Then
            If Not TitleText Is Nothing AndAlso TitleText.Length > 0 Then
                MsgBox(sMsg, MsgBoxStyle.Exclamation, TitleText)
            Else
                Dim rules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules()
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, sMsg, "", "")
                Throw New DRALENIA.BPDS.BusinessObjectException(rules)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The View, Add and Edit overloads pass bRecurse False and check only the given node; the
    ''' Delete and Reassign overloads rely on the default True and also check every descendant.
    ''' </summary>
    Public Shared Function HasViewPermission(ByVal Node As WicTreeNode, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "View", TitleText, False)
    End Function
    Public Shared Function HasViewPermission(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "View", TitleText, False)
    End Function
    ''' <summary>
    ''' Capability checks never recurse and consult only the occurrence's Supports methods, not the
    ''' staff member's rights.
    ''' </summary>
    Public Shared Function HasViewCapability(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckCapability(Node, "View", TitleText)
    End Function
    Public Shared Function HasAddPermission(ByVal Node As WicTreeNode, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Add", TitleText, False)
    End Function
    Public Shared Function HasAddPermission(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Add", TitleText, False)
    End Function
    Public Shared Function HasEditPermission(ByVal Node As WicTreeNode, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Edit", TitleText, False)
    End Function
    Public Shared Function HasEditPermission(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Edit", TitleText, False)
    End Function
    Public Shared Function HasEditCapability(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckCapability(Node, "Edit", TitleText)
    End Function
    Public Shared Function HasDeletePermission(ByVal Node As WicTreeNode, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Delete", TitleText)
    End Function
    Public Shared Function HasDeletePermission(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Delete", TitleText)
    End Function
    Public Shared Function HasDeleteCapability(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckCapability(Node, "Delete", TitleText)
    End Function
    Public Shared Function HasReassignPermission(ByVal Node As WicTreeNode, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Reassign", TitleText)
    End Function
    Public Shared Function HasReassignCapability(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckCapability(Node, "Reassign", TitleText)
    End Function
    Public Shared Function HasReassignPermission(ByVal Node As WIC.Vendor.Occurence, ByVal TitleText As String) As Boolean
        Return CheckPermissionRecursively(Node, "Reassign", TitleText)
    End Function
    ''' <summary>
    ''' A fresh list gathers every refusal from the walk so the user sees one combined message, and
    ''' any refusal anywhere makes the result False.
    ''' </summary>
    Private Shared Function CheckPermissionRecursively(ByVal Node As WicTreeNode, ByVal Action As String, ByVal TitleText As String, Optional ByVal bRecurse As Boolean = True) As Boolean
        Dim SecurityMessages As ArrayList = New ArrayList()
        CheckNodePermission(Node, Action, SecurityMessages, TitleText, bRecurse)

        If Not SecurityMessages Is Nothing AndAlso SecurityMessages.Count > 0 Then
            ShowPermissionMessage(SecurityMessages, TitleText)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same flow for occurrences, whose children come from FollowupActivities instead of tree
    ''' nodes.
    ''' </summary>
    Private Shared Function CheckPermissionRecursively(ByVal Node As WIC.Vendor.Occurence, ByVal Action As String, ByVal TitleText As String, Optional ByVal bRecurse As Boolean = True) As Boolean
        Dim SecurityMessages As ArrayList = New ArrayList()
        CheckNodePermission(Node, Action, SecurityMessages, TitleText, bRecurse)

        If Not SecurityMessages Is Nothing AndAlso SecurityMessages.Count > 0 Then
            ShowPermissionMessage(SecurityMessages, TitleText)
            Return False
        End If
        Return True
    End Function
    Private Shared Sub CheckNodePermission(ByVal Node As WicTreeNode, ByVal Action As String, ByRef SecurityMessages As ArrayList, ByVal TitleText As String, Optional ByVal bRecurse As Boolean = True)

        ' A new instance per node turns the node's type id and the action text into a feature and
        ' an access level; the list is passed on so refusals from every node accumulate in it.
        Dim cNodeInfo As CheckVendorEventPermissions = New CheckVendorEventPermissions(Node.NodeInfo.TypeId, GetAccessLevelType(Action), Node.NodeInfo.TreeNodeType, Action, TitleText)
        cNodeInfo.CheckPermission(SecurityMessages)

        ' Depth-first, parent before children; each child is checked with the same action and
        ' title.
        If bRecurse AndAlso Not Node.Nodes Is Nothing Then
            Dim nn As WicTreeNode
            For Each nn In Node.Nodes
                CheckNodePermission(nn, Action, SecurityMessages, TitleText, bRecurse)
            Next
        End If
    End Sub
    Private Shared Sub CheckNodePermission(ByVal Node As WIC.Vendor.Occurence, ByVal Action As String, ByRef SecurityMessages As ArrayList, ByVal TitleText As String, Optional ByVal bRecurse As Boolean = True)

        ' IsEvent picks which message template CheckPermission uses for this node, event or
        ' activity.
        Dim cNodeInfo As CheckVendorEventPermissions = New CheckVendorEventPermissions(Node.Type, GetAccessLevelType(Action), If(Node.IsEvent, TreeNodeTypeEnum.tntEvent, TreeNodeTypeEnum.tntActivity), Action, TitleText)
        cNodeInfo.CheckPermission(SecurityMessages)

        If bRecurse AndAlso Not Node.FollowupActivities Is Nothing Then
            Dim nn As WIC.Vendor.Occurence
            ' FollowupActivities must be an ArrayList for this CType to succeed, and each element
            ' must be an Occurence.
            For Each nn In CType(Node.FollowupActivities, ArrayList)
                CheckNodePermission(nn, Action, SecurityMessages, TitleText, bRecurse)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Accepts the same caption forms as GetActionType, such as "Delete..."; text that does not
    ''' parse, including an empty string or a differently cased name, yields None instead of
    ''' throwing. Enum.Parse also accepts numeric strings, so "3" maps like Edit.
    ''' </summary>
    Private Shared Function GetAccessLevelType(ByVal Action As String) As WIC.Security.AccessLevelTypeEnum
        Try
            Action = Replace("" & Action, "...", "")
            Select Case CType([Enum].Parse(GetType(ActionType), Action), ActionType)
                Case ActionType.View : Return WIC.Security.AccessLevelTypeEnum.R_Access
                Case ActionType.Add : Return WIC.Security.AccessLevelTypeEnum.CR_Access
                Case ActionType.Edit, ActionType.Delete, ActionType.Reassign : Return WIC.Security.AccessLevelTypeEnum.CRU_Access
                Case Else : Return WIC.Security.AccessLevelTypeEnum.None
            End Select
        Catch ex As Exception
            Return WIC.Security.AccessLevelTypeEnum.None
        End Try
    End Function
End Class
