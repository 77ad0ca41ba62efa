' Lets a user move a vendor event or follow-up activity to a different vendor, under an entry in
' that vendor's event log. The form receives the occurrence through a constructor. The search
' button checks the input, looks up the target vendor and loads that vendor's event tree without
' the occurrence being moved. The user picks an entry in the tree, which can be filtered by
' contract date range, and can preview the result. OK checks the choice again and sends the
' reassignment to the vendor service. Every check collects its errors into a Rules list and throws
' them together as one FormVerificationException, which the click handlers pass to
' HandleException.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports System.Text
Imports System.Windows.Forms
Imports WIC.Common.HelpIntegration
Imports WIC.Shared.Security
Imports WIC.Vendor

Public Class frmReassignment
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "  Win Form Designer  "

    ''' <summary>
    ''' Only the public constructors call this one, so the input masks always get their patterns
    ''' from the cached business rules before the icon and occurrence are applied.
    ''' </summary>
    Private Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.umeVendorID.Pattern = WIC.LocalCache.BusinessRules.GetVendorIDPattern()
        Me.umeStampNumber.Pattern = WIC.LocalCache.BusinessRules.GetStampNumberPattern()
    End Sub

    ''' <summary>
    ''' Shared setup for both public constructors. It applies the icon, sorts the occurrence into
    ''' VendorEvent or FollowupActivity, and builds the caption from the event type.
    ''' </summary>
    Private Sub Initialize(ByVal FormIcon As System.Drawing.Icon, Optional ByVal Occurence As WIC.Vendor.Occurence = Nothing)

        '' Assign the Icon to this form
        Me.Icon = DirectCast(If(FormIcon IsNot Nothing, FormIcon.Clone(), Me.Icon), System.Drawing.Icon)
        Me.ShowIcon = Not (FormIcon Is Nothing)

        ' Only the two known subtypes are stored; any other Occurence subtype leaves both
        ' properties Nothing, so EventTypeID is 0 and the caption is plain "Reassign".
        If Occurence IsNot Nothing Then
            If TypeOf Occurence Is WIC.Vendor.VendorEvent Then
                Me.VendorEvent = DirectCast(Occurence, WIC.Vendor.VendorEvent)
            ElseIf TypeOf Occurence Is WIC.Vendor.FollowupActivity Then
                Me.FollowupActivity = DirectCast(Occurence, WIC.Vendor.FollowupActivity)
            End If
        End If
        If Me.EventTypeID > 0 Then
            Me.Text = "Reassign " & WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorEventTypes, CStr(Me.EventTypeID), False)
        Else
            Me.Text = "Reassign"
        End If
    End Sub

    ''' <summary>
    ''' Builds the form with an existing icon and, optionally, the event or follow-up activity being
    ''' moved.
    ''' </summary>
    Public Sub New(ByVal FormIcon As System.Drawing.Icon, Optional ByVal Occurence As WIC.Vendor.Occurence = Nothing)
        Me.New()
        Initialize(FormIcon, Occurence)
    End Sub

    ''' <summary>
    ''' Builds the form with a bitmap, turning it into an icon first; a Nothing bitmap gives a form
    ''' with no icon shown.
    ''' </summary>
    Public Sub New(ByVal FormImage As System.Drawing.Bitmap, Optional ByVal Occurence As WIC.Vendor.Occurence = Nothing)
        Me.New()

        Dim ClonedIcon As System.Drawing.Icon = Nothing

        ' Convert the bitmap to the icon
        If FormImage IsNot Nothing Then
            ' Convert the bitmap to the icon
            Dim HIcon As IntPtr = Nothing
            Dim Icon As System.Drawing.Icon = Nothing

            ' GetHicon creates a native icon handle that Icon.FromHandle does not take over. The
            ' icon is cloned into managed memory so the handle can be released in Finally, even
            ' when the clone fails.
            Try
                ' Get the icon handle
                HIcon = FormImage.GetHicon()
                Icon = System.Drawing.Icon.FromHandle(HIcon)

                ClonedIcon = DirectCast(Icon.Clone(), System.Drawing.Icon)
            Finally
                DestroyIcon(HIcon)
            End Try
        End If

        ' Assign the Icon to this form
        Initialize(ClonedIcon, Occurence)
        ' Initialize has stored its own clone, so this temporary copy can be disposed here.
        If ClonedIcon IsNot Nothing Then ClonedIcon.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Win32 call that frees the native handle made by Bitmap.GetHicon in the Bitmap constructor.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="DestroyIcon")>
    Public Shared Function DestroyIcon(ByVal handle As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' The target vendor's event collection, filled by LoadTree with the occurrence being moved
    ''' removed; preview passes a copy of it to the preview form.
    ''' </summary>
    Public Property EventTree() As VendorEvents
    ''' <summary>
    ''' VendorEvent takes precedence over FollowupActivity; 0 means no occurrence was supplied and
    ''' is what Initialize tests to pick the caption.
    ''' </summary>
    Public ReadOnly Property EventTypeID() As Integer
        Get
            If Me.VendorEvent IsNot Nothing Then
                Return Me.VendorEvent.Type
            ElseIf Me.FollowupActivity IsNot Nothing Then
                Return Me.FollowupActivity.Type
            End If
            Return 0
        End Get
    End Property
    Public Property FollowupActivity() As WIC.Vendor.FollowupActivity
        Get
            Return mFollowupActivity
        End Get
        Set(ByVal Value As WIC.Vendor.FollowupActivity)
            ' The activity is used as given and then filled in: a blank UserId gets the current
            ' staff member's name, and blank create and modify user IDs then copy that UserId.
            mFollowupActivity = Value
            With mFollowupActivity
                If .UserId Is Nothing OrElse
                .UserId.Length = 0 Then
                    .UserId = ApplicationManager.CurrentStaffMember.Identity.Name
                End If

                If .CreateUserId Is Nothing OrElse
                    .CreateUserId.Length = 0 Then
                    .CreateUserId = .UserId
                End If

                If .ModifyUserId Is Nothing OrElse
                    .ModifyUserId.Length = 0 Then
                    .ModifyUserId = .UserId
                End If

            End With

        End Set
    End Property
    Private mFollowupActivity As FollowupActivity = Nothing
    Private mResourceManager As WIC.Common.ResourceManager = Nothing
    ''' <summary>
    ''' Builds the occurrence as it would look after the move, for the preview form. With no parent
    ''' selected it has the shape of a VendorEvent; with a parent selected it has the shape of a
    ''' FollowupActivity. Either way its VendorId is the searched vendor.
    ''' </summary>
    Public ReadOnly Property PreviewEvent() As Object
        Get
            If Me.SelectedParentEventID Is Nothing OrElse Me.SelectedParentEventID.Length = 0 Then
                ' Return an Event
                Dim V As VendorEvent = Nothing
                ' Same-kind case: Copy() is used so that setting VendorId on the preview does not
                ' change the occurrence this form will later reassign.
                If Me.VendorEvent IsNot Nothing Then
                    V = DirectCast(Me.VendorEvent.Copy(), VendorEvent)
                    V.VendorId = Me.SelectedVendorID
                ElseIf Me.FollowupActivity IsNot Nothing Then
                    ' Kind-changing case: the follow-up fields are copied one by one into a new
                    ' event, and FollowUpActivityId becomes EventId. Child FollowupActivities are
                    ' shared, not copied.
                    V = New VendorEvent

                    V.ActionDate = Me.FollowupActivity.ActionDate
                    V.CreateDate = Me.FollowupActivity.CreateDate
                    V.CreateUserId = Me.FollowupActivity.CreateUserId
                    V.Description = Me.FollowupActivity.Description
                    V.EventId = Me.FollowupActivity.FollowUpActivityId
                    V.ExpirationDate = Me.FollowupActivity.ExpirationDate
                    V.FollowupActivities = Me.FollowupActivity.FollowupActivities
                    V.ModifyDate = Me.FollowupActivity.ModifyDate
                    V.ModifyUserId = Me.FollowupActivity.ModifyUserId
                    V.SanctionPoints = Me.FollowupActivity.SanctionPoints
                    V.StartDate = Me.FollowupActivity.StartDate
                    V.Type = Me.FollowupActivity.Type
                    V.UpdateRecordCode = Me.FollowupActivity.UpdateRecordCode
                    V.UserId = Me.FollowupActivity.UserId
                    V.VendorId = Me.SelectedVendorID
                End If
                Return V

            Else
                ' Return a FollowupActivity
                Dim F As FollowupActivity = Nothing
                ' When FollowupActivity is Nothing this branch reads VendorEvent, so one of the
                ' two must be set before a parent is selected.
                If Me.FollowupActivity IsNot Nothing Then
                    F = DirectCast(Me.FollowupActivity.Copy(), FollowupActivity)
                    F.VendorId = Me.SelectedVendorID
                Else
                    F = New FollowupActivity

                    ' Mirror of the mapping above: EventId becomes FollowUpActivityId and the
                    ' other fields carry over unchanged.
                    F.ActionDate = Me.VendorEvent.ActionDate
                    F.CreateDate = Me.VendorEvent.CreateDate
                    F.CreateUserId = Me.VendorEvent.CreateUserId
                    F.Description = Me.VendorEvent.Description
                    F.FollowUpActivityId = Me.VendorEvent.EventId
                    F.ExpirationDate = Me.VendorEvent.ExpirationDate
                    F.FollowupActivities = Me.VendorEvent.FollowupActivities
                    F.ModifyDate = Me.VendorEvent.ModifyDate
                    F.ModifyUserId = Me.VendorEvent.ModifyUserId
                    F.SanctionPoints = Me.VendorEvent.SanctionPoints
                    F.StartDate = Me.VendorEvent.StartDate
                    F.Type = Me.VendorEvent.Type
                    F.UpdateRecordCode = Me.VendorEvent.UpdateRecordCode
                    F.UserId = Me.VendorEvent.UserId
                    F.VendorId = Me.SelectedVendorID
                End If
                Return F
            End If
        End Get
    End Property

    Public ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            ' Created on first use and then reused for the life of the form.
            If mResourceManager Is Nothing Then mResourceManager = New WIC.Common.ResourceManager()
            Return mResourceManager
        End Get
    End Property
    ''' <summary>
    ''' ID of the occurrence on the selected tree node, or Nothing when no node is selected or the
    ''' node has no NodeInfo or no occurrence. PreviewEvent and btnOK_Click treat Nothing as meaning
    ''' no parent.
    ''' </summary>
    Public ReadOnly Property SelectedParentEventID() As String
        Get
            Dim S As String = Nothing
            If Not Me.tvReassign.SelectedNode Is Nothing AndAlso Not Me.tvReassign.SelectedNode.NodeInfo Is Nothing Then
                If Me.tvReassign.SelectedNode.NodeInfo.Occurence IsNot Nothing Then
                    S = CType(Me.tvReassign.SelectedNode.NodeInfo.Occurence.OccurenceID, String)
                End If
            End If
            Return S
        End Get
    End Property
    ''' <summary>
    ''' Set only after a search result passes ValidateSearchResult; ClearDataLabels resets it to an
    ''' empty string, and LoadTree and the loader use it to fetch the tree.
    ''' </summary>
    Public Property SelectedVendorID() As String
        Get
            Return mSelectedVendorID
        End Get
        Set(ByVal Value As String)
            mSelectedVendorID = Value
        End Set
    End Property
    Private mSelectedVendorID As String = Nothing
    Public Property VendorEvent() As WIC.Vendor.VendorEvent
        Get
            Return mVendorEvent
        End Get
        Set(ByVal Value As WIC.Vendor.VendorEvent)
            ' Unlike FollowupActivity, a Nothing value is accepted here and skips the user ID
            ' defaults. Otherwise a blank UserId takes the current staff name, and the create and
            ' modify IDs default to it.
            mVendorEvent = Value
            If mVendorEvent IsNot Nothing Then
                With mVendorEvent
                    If .UserId Is Nothing OrElse
                    .UserId.Length = 0 Then
                        .UserId = ApplicationManager.CurrentStaffMember.Identity.Name
                    End If

                    If .CreateUserId Is Nothing OrElse
                    .CreateUserId.Length = 0 Then
                        .CreateUserId = .UserId
                    End If

                    If .ModifyUserId Is Nothing OrElse
                        .ModifyUserId.Length = 0 Then
                        .ModifyUserId = .UserId
                    End If
                End With
            End If
        End Set
    End Property
    Private mVendorEvent As WIC.Vendor.VendorEvent = Nothing

    Private Const EventDeleteTitle As String = "Confirm Deletion of Event"
    Private Const FollowupActivityDeleteTitle As String = "Confirm Deletion of Follow-up Activity"
    Private Const SendVendorApplicationLetterTitle As String = "Send Vendor Application Letter"
    Private Const NewVendorAuthTitle As String = "New Vendor Authorization"
    Private Const EventImageStartIndex As Integer = 57
    Private Const EventImageEndIndex As Integer = 100
    Private Const PendingDisqualifiedStatus As String = "Disqualified"
    Private Const StatusDisqualified As String = "5"
    Private Const StatusTerminated As String = "4"
    Private Const StatusEnrolled As String = "3"


    ''' <summary>
    ''' Rejects a search hit whose VENDORID equals the vendor that already owns the occurrence. This
    ''' covers stamp-number searches, where VerifySearch has no vendor ID to compare yet.
    ''' </summary>
    Public Sub ValidateSearchResult(ByRef drData As DataRow)
        ' Do *NOT* allow a user to process an event or follow-up activity for the same Vendor that is currently assigned
        Dim Rules As Rules = Nothing
        Dim TagValue As String = Nothing

        Try
            ClearHalo()

            Rules = New Rules

            ' The error is attached to the Tag of the box that was searched on; when both boxes
            ' are filled, the stamp number box wins.
            If Me.umeStampNumber.Text <> "" Then
                TagValue = CStr(Me.umeStampNumber.Tag)
            ElseIf Me.umeVendorID.Text <> "" Then
                TagValue = CStr(Me.umeVendorID.Tag)
            End If
            If Me.FollowupActivity IsNot Nothing AndAlso Me.FollowupActivity.VendorId = drData("VENDORID").ToString() Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The follow-up activity is assigned to the vendor identified in the search.  Please correct the search criteria and try again.", "",
                          TagValue)
            ElseIf Me.VendorEvent IsNot Nothing AndAlso Me.VendorEvent.VendorId = drData("VENDORID").ToString() Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The event is assigned to the vendor identified in the search.  Please correct the search criteria and try again.", "", TagValue)
            End If

            ' Throwing makes SearchForVendor stop before it stores the vendor ID, so a rejected
            ' vendor never becomes SelectedVendorID.
            If Rules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(Rules)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Rules = Nothing
        End Try
    End Sub

    Private Sub SearchForVendor()
        ' Prefixing "" turns a Nothing Text into an empty string before the values reach the
        ' service.
        Dim dsData As DataSet = WIC.ServiceAgents.Instance.VendorServicesAgent().VendorQuickSearch("" & Me.umeVendorID.Text,
            "" & Me.umeStampNumber.Text)

        If dsData IsNot Nothing AndAlso dsData.Tables.Count > 0 AndAlso dsData.Tables(0).Rows.Count > 0 Then
            ' Only the first returned row is used, even when the quick search matches several
            ' vendors.
            Dim drResult As DataRow = dsData.Tables(0).Rows(0)

            ValidateSearchResult(drResult)

            Me.SelectedVendorID = drResult("VENDORID").ToString()

            Me.lblVendorNameData.Text = drResult("TRADENAME").ToString()
            Me.lblVendorAddressData.Text = drResult("PHYSICALADDRESS").ToString()
            Me.lblVendorCityData.Text = drResult("PHYSICALCITY").ToString()
            Me.lblVendorStateData.Text = drResult("PHYSICALSTATECD").ToString()
            Me.lblVendorZipData.Text = drResult("PHYSICALZIPCODE").ToString()
        Else
            ' An empty or missing result is reported as a business error from a resource string.
            ' The caller's catch then clears the search.
            RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, CType(WIC.Common.ResourceManager.GetString(10641, Nothing), String), "", "")
        End If
    End Sub

    ''' <summary>
    ''' Searches a VendorEvents or FollowupActivities collection, and all nested follow-up
    ''' collections, for the item whose ID matches, and removes it. Any other object type is
    ''' ignored.
    ''' </summary>
    Private Sub RemoveOldEvent(ByVal SelectedEventID As String, ByVal oNode As Object)
        Dim oOccurence As Object = Nothing

        If TypeOf oNode Is VendorEvents Then
            With DirectCast(oNode, VendorEvents)
                ' At each level, items before the match are searched recursively for it; Exit For
                ' stops at the first direct match. Removal waits until after the loop, so the
                ' collection is not changed while it is being enumerated.
                For Each oEvent As VendorEvent In DirectCast(oNode, VendorEvents)
                    ' The ID arrives as a string and is converted back to Double here. For example
                    ' "1234" matches EventId 1234; a string that is not numeric raises a cast
                    ' error.
                    If oEvent.EventId = CType(SelectedEventID, Double) Then
                        oOccurence = oEvent
                        Exit For
                    Else
                        RemoveOldEvent(SelectedEventID, DirectCast(oEvent, Occurence).FollowupActivities)
                    End If
                Next oEvent
                If oOccurence IsNot Nothing Then
                    DirectCast(oNode, VendorEvents).Remove(oOccurence)
                End If
            End With
        ElseIf TypeOf oNode Is FollowupActivities Then
            With DirectCast(oNode, FollowupActivities)
                For Each oFollowupActivity As FollowupActivity In DirectCast(oNode, FollowupActivities)
                    If oFollowupActivity.FollowUpActivityId = CType(SelectedEventID, Double) Then
                        oOccurence = oFollowupActivity
                        Exit For
                    Else
                        RemoveOldEvent(SelectedEventID, DirectCast(oFollowupActivity, Occurence).FollowupActivities)
                    End If
                Next oFollowupActivity
                If oOccurence IsNot Nothing Then
                    DirectCast(oNode, FollowupActivities).Remove(oOccurence)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Replaces EventTree with the selected vendor's events and fills the tree and the contract
    ''' range combo through VendorTreeLoader. It needs SelectedVendorID to be set first, which is
    ''' why btnSearch_Click calls it after SearchForVendor.
    ''' </summary>
    Public Sub LoadTree()
        Dim treeLoader As VendorTreeLoader = Nothing

        Try

            EventTree = Nothing

            Me.EventTree = WIC.ServiceAgents.Instance.VendorServicesAgent().GetVendorEvents(SelectedVendorID)
            'exclude the current event or activity from the tree
            If Me.VendorEvent IsNot Nothing Then
                ' The ID goes through CStr here and is converted back to Double inside
                ' RemoveOldEvent.
                RemoveOldEvent(CStr(Me.VendorEvent.EventId), Me.EventTree)
            ElseIf Me.FollowupActivity IsNot Nothing Then
                RemoveOldEvent(CStr(Me.FollowupActivity.FollowUpActivityId), Me.EventTree)
            End If
            ' Set before the loader runs so the tree knows the current user while it is being
            ' filled.
            Me.tvReassign.CurrentUserId = ApplicationManager.CurrentStaffMember.Identity.Name.Trim()
            treeLoader = New VendorTreeLoader(Me.tvReassign, Me.cboContractDateRange, Me.SelectedVendorID, Me.EventTree)

            treeLoader.Load()

        Catch ex As Exception
            Throw ex
        Finally
            treeLoader = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Load-time setup: points help at the vendor application's help file with a fixed topic ID,
    ''' then blanks the vendor labels so SelectedVendorID starts as an empty string.
    ''' </summary>
    Private Sub Initialize()
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() &
        WIC.Common.HelpIntegration.GetHelpPath(MainExecutableEnum.VendorApplication,
                                               MainExecutableModeEnum.MultiTabIndependent)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "29900")

        ClearDataLabels()
    End Sub

    Private Sub ClearDataLabels()
        Me.SelectedVendorID = ""
        Me.lblVendorNameData.Text = ""
        Me.lblVendorAddressData.Text = ""
        Me.lblVendorCityData.Text = ""
        Me.lblVendorStateData.Text = ""
        Me.lblVendorZipData.Text = ""
    End Sub

    Private Sub ClearSearch()
        ' On Error Resume Next lets every reset step run even if an earlier one fails, for example
        ' when the tree was never loaded.
        On Error Resume Next
        ClearDataLabels()

        Dim treeLoader As New VendorTreeLoader()
        ' The combo's loader handlers are detached before its DataSource is cleared.
        treeLoader.RemoveCboHandlers(Me.cboContractDateRange)
        Me.tvReassign.Clear()
        Me.cboContractDateRange.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Checks the input before any service call: at least one of stamp number or vendor ID must be
    ''' given.
    ''' </summary>
    Private Sub VerifySearch()
        Dim Rules As Rules = Nothing

        Try
            ClearHalo()
            Rules = New Rules

            ' Verify Stamp Number
            If Trim(Me.umeStampNumber.Text) = "" AndAlso
               Trim(Me.umeVendorID.Text) = "" Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, CType(WIC.Common.ResourceManager.GetString(10241, Nothing), String), "", Nothing)
            End If

            ' This catches a typed vendor ID that matches the current owner; stamp-number searches
            ' are checked later, in ValidateSearchResult.
            If Me.FollowupActivity IsNot Nothing AndAlso Me.FollowupActivity.VendorId = Me.umeVendorID.Text Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The follow-up activity is assigned to the vendor identified in the search.  Please correct the search criteria and try again.", "",
                          CStr(Me.umeVendorID.Tag))
            ElseIf Me.VendorEvent IsNot Nothing AndAlso Me.VendorEvent.VendorId = Me.umeVendorID.Text Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The event is assigned to the vendor identified in the search.  Please correct the search criteria and try again.", "",
                          CStr(Me.umeVendorID.Tag))
            End If

            If Rules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(Rules)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs one of three checks, in order: the tree is empty; no visible node is selected; or the
    ''' selection falls outside the contract period. A node hidden by the contract range filter
    ''' counts as not selected.
    ''' </summary>
    Private Sub VerifyPreview()
        Dim Rules As Rules = Nothing

        Try
            ClearHalo()
            Rules = New Rules

            If Me.tvReassign.Nodes.Count = 0 Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "There must be entries in the event log to preview the reassignment.", "", CStr(Me.umeStampNumber.Tag))
            ElseIf Me.tvReassign.SelectedNode Is Nothing OrElse
               Not Me.tvReassign.SelectedNode.IsVisible Then
                ' Both branches add the same message. When neither occurrence is set, a missing
                ' selection adds no rule.
                If Me.FollowupActivity IsNot Nothing Then
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "Please select an entry in the event log to preview the reassignment.", "", CStr(Me.tvReassign.Tag))
                ElseIf Me.VendorEvent IsNot Nothing Then
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "Please select an entry in the event log to preview the reassignment.", "", CStr(Me.tvReassign.Tag))
                End If
            Else
                VerifyContractPeriod(Rules)
            End If

            If Rules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(Rules)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same three checks as VerifyPreview, worded for completing the move; it runs before the
    ''' service call in btnOK_Click.
    ''' </summary>
    Private Sub VerifyReassignment()
        Dim Rules As Rules = Nothing

        Try
            ClearHalo()
            Rules = New Rules

            If Me.tvReassign.Nodes.Count = 0 Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "There must be entries in the event log to complete the reassignment.", "", CStr(Me.umeStampNumber.Tag))
            ElseIf Me.tvReassign.SelectedNode Is Nothing OrElse
               Not Me.tvReassign.SelectedNode.IsVisible Then
                If Me.FollowupActivity IsNot Nothing Then
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "Please select an entry in the event log to complete the reassignment.", "", CStr(Me.tvReassign.Tag))
                ElseIf Me.VendorEvent IsNot Nothing Then
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "Please select an entry in the event log to complete the reassignment.", "", CStr(Me.tvReassign.Tag))
                End If
            Else
                VerifyContractPeriod(Rules)
            End If

            If Rules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(Rules)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Rules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Adds a rule when the occurrence's StartDate falls outside the dates parsed from the selected
    ''' node's top-level text. The comparison uses ContractEndDate as the earliest allowed date and
    ''' ContractStartDate as the latest, inclusive at both ends. For example, with bounds 1/1/2020
    ''' and 12/31/2020, a StartDate of 3/15/2021 is later than the upper bound and breaks the rule.
    ''' </summary>
    Private Sub VerifyContractPeriod(ByVal BrokenRules As Rules)
        Dim TopLevelNode As WicTreeNode = tvReassign.GetTopLevelNode(tvReassign.SelectedNode)
        If TopLevelNode Is Nothing Then Return
        ' The defaults MinValue and MaxValue accept every date if the conversion leaves them
        ' unchanged.
        Dim ContractEndDate As Date = Date.MinValue
        Dim ContractStartDate As Date = Date.MaxValue
        VendorTreeLoader.ConvertContractDescToDates(TopLevelNode.Text, ContractEndDate, ContractStartDate)

        Dim OccurenceDate As Date = Date.MinValue
        Dim MessageWhenInvalid As String = Nothing
        If Me.mVendorEvent IsNot Nothing Then
            OccurenceDate = Me.mVendorEvent.StartDate
            MessageWhenInvalid = "The event cannot be reassigned within the selected " & lblContractDateRange.Text & "."
        ElseIf Me.mFollowupActivity IsNot Nothing Then
            OccurenceDate = Me.mFollowupActivity.StartDate
            MessageWhenInvalid = "The follow-up activity cannot be reassigned within the selected " & lblContractDateRange.Text & "."
        End If

        ' No occurrence means no message, and so the check is skipped.
        If (MessageWhenInvalid IsNot Nothing) Then
            If OccurenceDate < ContractEndDate OrElse
                    OccurenceDate > ContractStartDate Then
                BrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, MessageWhenInvalid, "", CStr(tvReassign.Tag)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the smaller value; on a tie it returns Val1.
    ''' </summary>
    Private Function MinOf(ByVal Val1 As Integer,
                           ByVal Val2 As Integer) _
        As Integer

        Return If(Val1 <= Val2, Val1, Val2)
    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a modal form closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmReassignment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Initialize()
        Catch exp As Exception
            ' If setup fails, the error is shown and the form closes instead of opening half set
            ' up.
            Me.HandleException(exp, Me.Text)
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The steps must run in this order. Verify first, so no service call is made on bad
            ' input; then search, to set SelectedVendorID; then load the tree for that vendor. Any
            ' failure clears the whole search, so no stale vendor or tree is left.
            VerifySearch()
            SearchForVendor()
            LoadTree()
        Catch ex As Exception
            ClearSearch()
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Try
            VerifyPreview()

            Dim PreviewTitle As String
            Dim SelectIndex As Integer
            ' Picks the combo entry whose text appears inside the top-level node's text, with the
            ' first match winning. If none matches, the current selection is kept.
            Dim TopLevelNode As WicTreeNode = tvReassign.GetTopLevelNode(tvReassign.SelectedNode)
            SelectIndex = cboContractDateRange.SelectedIndex
            If TopLevelNode IsNot Nothing Then
                For i As Integer = 0 To (cboContractDateRange.Items.Count) - 1
                    If TopLevelNode.Text.Contains(CType(cboContractDateRange.Items.Item(i), String)) Then
                        SelectIndex = i
                        Exit For
                    End If
                Next
            End If

            PreviewTitle = "Preview " & WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorEventTypes, CStr(Me.EventTypeID), True) & " Reassignment"
            ' The tree is passed as a copy, so anything the preview form does to it leaves this
            ' form's EventTree unchanged.
            Using frmPreview As New frmReassignmentPreview(Me.Icon, PreviewTitle, Me.SelectedParentEventID, Me.PreviewEvent, DirectCast(Me.EventTree.Copy(), VendorEvents))
                frmPreview.SelectedIndex = SelectIndex
                frmPreview.ShowDialog()
            End Using
        Catch exp As Exception
            Me.HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            VerifyReassignment()

            Dim VendorID As String
            Dim ParentEventID As String
            Dim IsEvent As Boolean
            Dim IsActivity As Boolean
            Dim VendorEventID As String = Nothing
            Dim VendorActivityEventID As String = Nothing
            Dim ModifiedByID As String

            ' Get the event ID for the selected event
            VendorID = Me.SelectedVendorID
            ParentEventID = Me.SelectedParentEventID
            ' IsEvent comes from the selected occurrence and IsActivity is its opposite. When
            ' nothing is selected, both are False.
            IsEvent = If(Me.tvReassign.SelectedOccurence IsNot Nothing, Me.tvReassign.SelectedOccurence.IsEvent, False)
            IsActivity = If(Me.tvReassign.SelectedOccurence IsNot Nothing, Not IsEvent, False)
            ModifiedByID = ApplicationManager.CurrentStaffMember.Identity.Name

            ' Only one of the two ID strings is filled, and FollowupActivity wins if both are set.
            ' For example, moving follow-up 42 under an event sends VendorActivityEventID "42",
            ' VendorEventID Nothing and IsEvent True.
            If Me.FollowupActivity IsNot Nothing Then
                VendorActivityEventID = CStr(Me.FollowupActivity.FollowUpActivityId)
            ElseIf Me.VendorEvent IsNot Nothing Then
                VendorEventID = CStr(Me.VendorEvent.EventId)
            End If

            WIC.ServiceAgents.Instance.VendorServicesAgent().VendorEventReassign(VendorEventID, VendorActivityEventID,
                                                                                  VendorID, ParentEventID,
                                                                                  IsEvent, IsActivity, ModifiedByID)

            ' The form closes with OK only after the service call returns; if it throws, the form
            ' stays open with the error shown.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch exp As Exception
            Me.HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' SQL errors with class 18 and state 1 have their message reported as a business rule error;
    ''' all others are rethrown. Anything thrown inside the Try, including the rethrown original,
    ''' ends in the base class handler.
    ''' </summary>
    Public Overloads Sub HandleException(ByVal ex As Exception,
                                         ByVal TitleText As String)

        Try
            If TypeOf (ex) Is System.Data.SqlClient.SqlException Then
                Dim SqlEx As SqlException = CType(ex, SqlException)
                If (SqlEx.Class = "18" AndAlso SqlEx.State = 1) Then
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
                Else
                    Throw ex
                End If
            Else
                Throw ex
            End If
        Catch exp As Exception
            MyBase.HandleException(exp, TitleText)
        End Try
    End Sub

    ''' <summary>
    ''' Every control added directly to the form gets the Enter handler that picks the default
    ''' button; OnControlRemoved detaches it again.
    ''' </summary>
    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        AddHandler e.Control.Enter, AddressOf Me.Child_Enter
    End Sub

    Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
        RemoveHandler e.Control.Enter, AddressOf Me.Child_Enter
        MyBase.OnControlRemoved(e)
    End Sub

    ''' <summary>
    ''' Entering the search group or one of its controls makes Enter run a search; focus anywhere
    ''' else makes Enter press OK.
    ''' </summary>
    Public Sub Child_Enter(ByVal sender As Object,
                           ByVal e As System.EventArgs)
        If (sender IsNot Nothing) AndAlso
           (sender Is Me.grpSearch OrElse sender.Parent Is Me.grpSearch) Then
            Me.AcceptButton = Me.btnSearch
        Else
            Me.AcceptButton = Me.btnOK
        End If
    End Sub

    Private Sub cboContractDateRange_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboContractDateRange.SelectedIndexChanged

        Try
            Me.Cursor = Cursors.WaitCursor
            ' "ALL", in any letter case, shows every node. Any other value shows only the matching
            ' node, which hides the rest; the verify methods then treat a hidden selection as no
            ' selection.
            If (cboContractDateRange.SelectedValue.toupper = "ALL") Then
                tvReassign.ShowAllNodes()
            Else
                tvReassign.ShowThisNodeOnly(cboContractDateRange.SelectedValue)
            End If

        Catch exp As Exception
            Me.HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
End Class
