' Opens the right editing surface for an event or follow-up activity chosen in the vendor's event
' log, picking it by the occurrence's Type. Most types build a specific form and pass it, with the
' occurrence and the requested mode, to OpenGenericDialog. Some types go to dedicated helpers
' instead. Application, Contract, IssueRenewalContract and IssueContract build a query-string URL
' carrying the encrypted staff user name and start a browser process with it; the last two then
' close the hosting vendor folder. Compliance Buy in Add mode first saves a new event or follow-up
' through the vendor services and inserts it into the tree. Every branch reads the shared
' mVendorInfo and tvEventLog state, and some read mContractStart and mContractEnd.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Windows.Common
Imports WIC.Windows.Vendor
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Windows
Imports System.Security.Principal
Imports WIC.Security
Imports DRALENIA.BPDS.Windows.Forms
Partial Public Class ctlEvents
    Inherits ctlTabBase

    ''' <summary>
    ''' EorF is the occurrence being opened and mode is the requested form mode. Only the Document,
    ''' Claim, CivilMoneyPenalty, Fine, Rescission, Collection and CompleteComplianceBuy branches
    ''' use parent, and only the Document branch uses parentEvent.
    ''' </summary>
    Private Sub OpenDialog(ByVal EorF As Occurence, _
                           ByVal mode As FormModeTypeEnum, _
                           Optional ByVal parent As Occurence = Nothing, _
                           Optional ByVal parentEvent As Occurence = Nothing)

        ' Exactly one branch runs for each call; a Type that matches no Case leaves the method
        ' without opening anything.
        Select Case EorF.Type
            Case Constants.OccurrenceType.Application

                Dim CRUrl As String
                ' The base address is fetched from the vendor services under the key "VOA" each
                ' time a browser launch is prepared. The query string is appended to it further
                ' down.
                CRUrl = ServiceAgents.ServiceInstance.VendorServices().GetCommRequestURL("VOA")
                Dim userId As String
                ' The current staff member is treated as an IPrincipal, and its identity name
                ' becomes the UserId query value after it is encrypted below.
                userId = CType(ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name.ToString
                Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider

                Dim pwd As String = ""
                Dim saltValue As String = ""

                ' GetParts is called with pwd and saltValue before Encrypt, which takes both as
                ' its key inputs, so this call has to stay ahead of the encryption.
                Utilities.GetParts(pwd, saltValue)

                ' userId is overwritten with its encrypted form; from here on only the ciphertext
                ' is used when the URL is built.
                userId = crypto.Encrypt(userId, pwd, saltValue)

                ' faid stays 0 unless a follow-up activity of type "74" or "6" is found, and the
                ' first such match in FollowupActivities order wins. For example, with follow-ups
                ' [type 12 id 500, type 6 id 501, type 74 id 502], faid becomes 501.
                Dim faid As Integer
                Dim eventName As String
                faid = 0

                ' eventName stays "View" whatever the mode; the requested mode travels separately
                ' in the Mode parameter.
                eventName = "View"
                ' A Terminated vendor always sends FollowupActivityID=0. Every other status,
                ' applicant or not, scans the follow-ups as described above.
                If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant Or mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.InProgressApplicant Then
                    For Each oc As Occurence In EorF.FollowupActivities
                        If oc.Type = "74" Or oc.Type = "6" Then
                            faid = oc.OccurenceID
                            Exit For
                        End If
                    Next
                ElseIf mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Terminated Then
                    faid = 0
                Else
                    For Each oc As Occurence In EorF.FollowupActivities
                        If oc.Type = "74" Or oc.Type = "6" Then
                            faid = oc.OccurenceID
                            Exit For
                        End If
                    Next
                End If

                ' Only Add and Edit map to their own words; any other mode value is sent as
                ' "View".
                Dim mode1 As String
                If mode = FormModeTypeEnum.AddMode Then
                    mode1 = "Add"
                ElseIf mode = FormModeTypeEnum.EditMode Then
                    mode1 = "Edit"
                Else
                    mode1 = "View"

                End If
                ' TK #3551 Make sure the event exists/has been created before doing a comm request
                If mVendorInfo.Vendor.VendorId.Substring(0, 1) <> "P" Then
                    If Not ServiceAgents.ServiceInstance.VendorServices().HasAppVendorRecord(mVendorInfo.Vendor.VendorId, faid) Then
                        MsgBox(String.Format(UnavailableHistory, "event"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Event Log")
                        Exit Sub
                    End If
                End If

                ' Example: with base B, VendorId V1, Edit mode, faid 501 and occurrence ID 42, the
                ' URL is
                ' B?UserId=<cipher>&VendorID=V1&Event=View&Mode=Edit&FollowupActivityID=501&EventID=42.
                CRUrl = CRUrl.ToString() + "?UserId=" + userId + "&VendorID=" + mVendorInfo.Vendor.VendorId + "&Event=" + eventName + "&Mode=" + mode1 + "&FollowupActivityID=" + faid.ToString() + "&EventID=" + EorF.OccurenceID.ToString
                ' Process.Start launches the browser with the URL as its command-line argument.
                ' The Using block only disposes the returned Process object, so the method does
                ' not wait for the browser to exit.
                Using browserProcess As Process = Process.Start("iexplore.exe", CRUrl)
                End Using

            Case Constants.OccurrenceType.ChangeApplicant

                ' The parent node is looked up in the tree by EorF.ParentID, and its occurrence is
                ' handed to frmLogApplicant. The result is dereferenced directly, so the parent
                ' must be present in tvEventLog.
                Dim parent1 As Occurence = tvEventLog.GetANodeWithThisID(EorF.ParentID, True).NodeInfo.Occurence
                OpenGenericDialog(EorF, mode, New frmLogApplicant(mVendorInfo, parent1))


            Case Constants.OccurrenceType.Complaint
                OpenGenericDialog(EorF, mode, New frmComplaint(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Complaint)))

            Case Constants.OccurrenceType.ComplianceBuy

                ' The ComplianceBuyEBT rule picks the path. When it is on, Add saves a new record
                ' and other modes open the management form. When it is off, the wizard opens
                ' unless the selected node is itself a compliance buy.
                If BusinessRules.ComplianceBuyEBT Then
                    Dim rfi_ID As Integer = 0

                    ' In Add mode the occurrence is saved through the vendor services before any
                    ' UI appears. EorF is then replaced by the saved object, so the tree receives
                    ' a record with its server-side ID.
                    If mode = FormModeTypeEnum.AddMode Then

                        ' CBevetn is the template that is serialised only in the top-level event
                        ' branch (no parent).
                        Dim CBevetn As New VendorEvent

                        With CBevetn
                            .VendorId = mVendorInfo.Vendor.VendorId
                            .StartDate = EorF.StartDate
                            .Description = EorF.Description
                            .ParentID = EorF.ParentID
                            .Type = OccurrenceType.ComplianceBuy
                        End With


                        ' A ParentID above zero makes the compliance buy a follow-up under an
                        ' existing node. Zero or a negative value makes it a new top-level event.
                        If EorF.ParentID > 0 Then
                            'Create a follow-up activity for the compliance buy and save it
                            Dim newFollowupActivity As New FollowupActivity
                            Dim tempCBFollowUp As New FollowupActivity
                            Dim tempCBTranslator As New DRALENIA.BPDS.DataAccess.Translator
                            With tempCBFollowUp
                                .VendorId = mVendorInfo.Vendor.VendorId
                                .StartDate = EorF.StartDate
                                .Description = EorF.Description
                                .ParentID = EorF.ParentID
                                .Type = OccurrenceType.ComplianceBuy
                            End With
                            Dim tempCBFollowUpXML As String = String.Empty
                            ' EorF itself is serialised and sent together with its start date,
                            ' parent ID and parent-is-event flag. The XML that comes back is read
                            ' into tempCBFollowUp, which then holds the saved record.
                            tempCBTranslator.toXML(EorF, tempCBFollowUpXML)

                            ' Return an object to get the updated ID.
                            Dim tempCBFollowUpSaveXML As String = ServiceAgents.ServiceInstance.VendorServices().SaveComplianceBuyFollowupNode(EorF.StartDate, EorF.ParentID, EorF.ParentIsAnEvent, tempCBFollowUpXML)
                            tempCBTranslator.fromXML(tempCBFollowUpSaveXML, tempCBFollowUp)

                            ' ParentID is set again after deserialisation so that the tree insert
                            ' below attaches the node to the original parent, whatever the
                            ' returned XML contained.
                            tempCBFollowUp.ParentID = EorF.ParentID
                            EorF = tempCBFollowUp

                        Else
                            ' If no parentID then it belongs to an event
                            Dim newEvent As New VendorEvent

                            Dim tempEventXml As String = String.Empty
                            Dim tempEventTranslator As New DRALENIA.BPDS.DataAccess.Translator
                            tempEventTranslator.toXML(CBevetn, tempEventXml)
                            ' SaveEvent returns the stored event as XML. newEvent is filled from
                            ' it and replaces EorF, so the new event's ID comes from the service.
                            Dim newEvenetXml As String = ServiceAgents.ServiceInstance.VendorServices().SaveEvent(tempEventXml)
                            tempEventTranslator.fromXML(newEvenetXml, newEvent)


                            EorF = newEvent
                        End If

                        ' AddOccurence places the saved occurrence under its ParentID. For the
                        ' top-level case this is whatever ParentID the saved event came back with.
                        Me.tvEventLog.AddOccurence(EorF, EorF.ParentID)

                    Else

                        ' Outside Add mode, the tree selection is moved to EorF and focused before
                        ' the modal management form opens.
                        tvEventLog.SyncTreeToOccurence(EorF)
                        tvEventLog.Focus()

                        Dim FI As FollowupActivity
                        ' Each ReturnChecks follow-up overwrites rfi_ID, so the last one in the
                        ' list wins, and rfi_ID stays 0 when there are none. For example,
                        ' ReturnChecks follow-ups mapping to 7 then 9 leave rfi_ID = 9.
                        For Each FI In EorF.FollowupActivities
                            If FI.Type = OccurrenceType.ReturnChecks Then

                                rfi_ID = ServiceAgents.ServiceInstance.VendorServices().GetReturnedFIByComplianceBuyReturnedId(FI.FollowUpActivityId)

                            End If
                        Next

                        ' The management form receives only the returned-FI identifier. ShowDialog
                        ' blocks until the user closes it.
                        Dim myCoreDialog As New frmComplianceBuyManagement
                        myCoreDialog.ReturnedComplianceBuyFIId = rfi_ID
                        myCoreDialog.ShowDialog()
                    End If


                    ' After either the Add or the management path, any mode other than View raises
                    ' VendorEventChanged for this vendor, whatever the shown form returned.
                    If mode <> FormModeTypeEnum.ViewMode Then
                        Me.RaiseVendorInfoChanged(VendorInfoChangedEnum.VendorEventChanged, mVendorInfo.Vendor.VendorId)
                    End If

                Else
                    ' Without EBT, a selected tree node whose TypeId is ComplianceBuy stops here
                    ' with the message. Any other selection falls through to the wizard.
                    ' SelectedNode must not be Nothing.
                    If tvEventLog.SelectedNode.NodeInfo.TypeId = OccurrenceType.ComplianceBuy Then
                        MsgBox("Compliance Buys are currently implemented for paper-based check benefits. " & _
                               "A Compliance Buy Event or it's associated Follow-up Activities can only be viewed " & _
                               "when Compliance Buys are implemented for Electronic Benefit Transfer (EBT) benefits. " & _
                               "Please see the supervisor.", MsgBoxStyle.Exclamation, "Event Type")

                        Exit Sub
                    End If
                    OpenGenericDialog(EorF, mode, New frmComplianceBuyWizard)
                End If

            Case Constants.OccurrenceType.ReturnChecks

                ' Without EBT, the block applies only when the selected node's TypeId is not 68
                ' and its parent node's occurrence is a ComplianceBuy. With EBT on, the
                ' checks-returned wizard always opens.
                If Not BusinessRules.ComplianceBuyEBT AndAlso tvEventLog.SelectedNode.NodeInfo.TypeId <> 68 Then

                    If tvEventLog.SelectedNode.Parent.NodeInfo.Occurence.Type = Constants.OccurrenceType.ComplianceBuy Then
                        MsgBox("Compliance Buys are currently implemented for paper-based check benefits. " & _
                               "A Compliance Buy Event or it's associated Follow-up Activities can only be viewed " & _
                               "when Compliance Buys are implemented for Electronic Benefit Transfer (EBT) benefits. " & _
                               "Please see the supervisor.", MsgBoxStyle.Exclamation, "Event Type")

                        Exit Sub

                    End If

                End If

                ' Reached whenever neither exit above was taken.
                OpenGenericDialog(EorF, mode, New frmComplianceBuyChecksReturnedWizard(mVendorInfo))

            ' Uses the same URL and encrypted-user setup as the Application branch. Here
            ' FollowupActivityID carries EorF's own occurrence ID and no EventID is sent.
            Case Constants.OccurrenceType.Contract
                Dim CRUrl As String
                CRUrl = ServiceAgents.ServiceInstance.VendorServices().GetCommRequestURL("VOA")
                Dim userId As String
                userId = CType(ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name.ToString
                Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider

                Dim pwd As String = ""
                Dim saltValue As String = ""

                Utilities.GetParts(pwd, saltValue)

                userId = crypto.Encrypt(userId, pwd, saltValue)

                ' faid is a String in this branch, so the integer OccurenceID is converted
                ' implicitly. Applicant and in-progress applicant vendors send an empty value and
                ' skip the record check.
                Dim faid As String

                If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant Or mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.InProgressApplicant Then
                    faid = ""
                Else
                    faid = EorF.OccurenceID
                    ' TK #3551 Make sure the event exists/has been created before doing a comm request
                    If mVendorInfo.Vendor.VendorId.Substring(0, 1) <> "P" Then
                        ' For non-applicants whose ID does not start with "P", a missing
                        ' application record stops the launch with UnavailableHistory filled with
                        ' "activity".
                        If Not ServiceAgents.ServiceInstance.VendorServices().HasAppVendorRecord(mVendorInfo.Vendor.VendorId, faid) Then
                            MsgBox(String.Format(UnavailableHistory, "activity"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Event Log")
                            Exit Sub
                        End If
                    End If

                End If


                Dim mode1 As String
                If mode = FormModeTypeEnum.AddMode Then
                    mode1 = "Add"
                ElseIf mode = FormModeTypeEnum.EditMode Then
                    mode1 = "Edit"

                Else
                    mode1 = "View"
                End If

                ' Event is fixed to View. For an applicant the URL ends with
                ' "&FollowupActivityID=" and nothing after it.
                CRUrl = CRUrl.ToString() + "?UserId=" + userId + "&VendorID=" + mVendorInfo.Vendor.VendorId + "&Event=View&Mode=" + mode1 + "&FollowupActivityID=" + faid
                Using browserProcess As Process = Process.Start("iexplore.exe", CRUrl)
                End Using

            ' faid is filled only in View mode, from the first type "74" or "6" follow-up. eid is
            ' filled only in Edit mode. The mode1 value set for non-View modes is recomputed below
            ' in every case.
            Case Constants.OccurrenceType.IssueRenewalContract
                Dim faid As String
                Dim eid As String
                Dim mode1 As String
                faid = ""
                eid = ""
                faid = ""

                If mode = FormModeTypeEnum.ViewMode Then
                    For Each oc As Occurence In EorF.FollowupActivities
                        If oc.Type = "74" Or oc.Type = "6" Then
                            faid = oc.OccurenceID
                            Exit For
                        End If
                    Next

                Else
                    mode1 = "Edit"
                End If

                Dim CRUrl As String
                CRUrl = ServiceAgents.ServiceInstance.VendorServices().GetCommRequestURL("VOA")
                Dim userId As String
                userId = CType(ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name.ToString
                Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider

                Dim pwd As String = ""
                Dim saltValue As String = ""

                Utilities.GetParts(pwd, saltValue)

                userId = crypto.Encrypt(userId, pwd, saltValue)

                ' Add sends empty FollowupActivityID and EventID values. Edit sends the occurrence
                ' ID as EventID. View sends the matched follow-up ID, if one was found.
                If mode = FormModeTypeEnum.AddMode Then
                    mode1 = "Add"
                ElseIf mode = FormModeTypeEnum.EditMode Then
                    mode1 = "Edit"
                    eid = EorF.OccurenceID
                Else
                    mode1 = "View"
                    ' TK #3551 Make sure the event exists/has been created before doing a comm request
                    If faid.Length > 0 Then
                        If mVendorInfo.Vendor.VendorId.Substring(0, 1) <> "P" Then
                            If Not ServiceAgents.ServiceInstance.VendorServices().HasAppVendorRecord(mVendorInfo.Vendor.VendorId, faid) Then
                                MsgBox(String.Format(UnavailableHistory, "event"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Event Log")
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' Example in Edit mode with occurrence ID 42:
                ' ...&Event=Renewal&Mode=Edit&FollowupActivityID=&EventID=42.
                CRUrl = CRUrl.ToString() + "?UserId=" + userId + "&VendorID=" + mVendorInfo.Vendor.VendorId + "&Event=Renewal&Mode=" + mode1 + "&FollowupActivityID=" + faid + "&EventID=" + eid
                ' The notice comes before the launch because the folder is closed as soon as the
                ' browser process has been started.
                MsgBox("Vendor Folder will be closed during the Renewal process.", MsgBoxStyle.Information, "Vendor Folder")
                Using browserProcess As Process = Process.Start("iexplore.exe", CRUrl)
                End Using
                ' The control expects its third ancestor to be a frmVendorFolder; if it is hosted
                ' another way, the CType fails with an InvalidCastException.
                CType(Me.Parent.Parent.Parent, frmVendorFolder).Close()

            Case Constants.OccurrenceType.TerminateVendor
                ' Like the Denial and Probation branches, this passes the VendorStatusChanged
                ' notification kind and an extra True argument to OpenGenericDialog.
                OpenGenericDialog(EorF, mode, New frmTermination(mVendorInfo, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Termination), mode), VendorInfoChangedEnum.VendorStatusChanged, True)

            ' MonitoringVisit and NewVendorAuthorization share frmMonitoringVisit, and so do the
            ' Training and OrientationMeeting branches.
            Case Constants.OccurrenceType.MonitoringVisit, WIC.Vendor.EventsTypeEnum.NewVendorAuthorization
                OpenGenericDialog(EorF, mode, New frmMonitoringVisit(mVendorInfo))

            Case Constants.OccurrenceType.Stamp
                ' Viewing a stamp replacement has no preconditions. Any other mode first needs
                ' Enrolled status, then a vendor ID that does not start with "P" in either case;
                ' the first failing check shows its message and returns.
                If mode = FormModeTypeEnum.ViewMode Then
                    OpenGenericDialog(EorF, mode, New frmReplaceVendorStamp(mVendorInfo), VendorInfoChangedEnum.VendorStampChanged)
                Else
                    If mVendorInfo.Vendor.CurrentStatus <> VendorStatusEnum.Enrolled Then
                        MsgBox("Vendor must be Enrolled to have a stamp replaced.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Vendor Folder")
                        Exit Sub
                    End If
                    If mVendorInfo.Vendor.VendorId.ToUpper().StartsWith("P") Then
                        MsgBox("This vendor has no stamp to replace.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Vendor Folder")
                        Exit Sub
                    End If
                    OpenGenericDialog(EorF, mode, New frmReplaceVendorStamp(mVendorInfo), VendorInfoChangedEnum.VendorStampChanged)
                End If

            Case Constants.OccurrenceType.Training
                OpenGenericDialog(EorF, mode, New frmMonitoringVisit(mVendorInfo))

            Case Constants.OccurrenceType.LetterSent
                ' An event opens the letter dialog with no parent. A follow-up looks up its parent
                ' node by ParentID, which must exist in the tree.
                If EorF.IsEvent Then
                    OpenLetterSentDialog(Nothing, mode)
                Else
                    Dim parent1 As Occurence = tvEventLog.GetANodeWithThisID(EorF.ParentID, True).NodeInfo.Occurence
                    OpenLetterSentDialog(parent1, mode)
                End If

            Case Constants.OccurrenceType.Violation
                OpenGenericDialog(EorF, mode, New frmViolation(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Violation)))

            Case Constants.OccurrenceType.Sanction
                OpenGenericDialog(EorF, mode, New frmSanction)

            Case Constants.OccurrenceType.Denial
                ' Adding or editing a Denial needs Applicant status; View mode always opens the
                ' form.
                If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant Or mode = FormModeTypeEnum.ViewMode Then
                    OpenGenericDialog(EorF, mode, New frmDenyVendor(mVendorInfo), VendorInfoChangedEnum.VendorStatusChanged, True)
                Else
                    MsgBox("A Denial activity can only be added for an Applicant.", MsgBoxStyle.Information, "Follow-up Activities")
                End If

            Case Constants.OccurrenceType.IssueStamp
                ' Outside View mode the vendor must be Enrolled. It must also either have an ID
                ' starting with "P" or a blank StampNumber, which must not be Nothing for Trim to
                ' succeed.
                If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Enrolled Or mode = FormModeTypeEnum.ViewMode Then
                    If mVendorInfo.Vendor.VendorId.ToUpper().StartsWith("P") Or mode = FormModeTypeEnum.ViewMode Or mVendorInfo.Vendor.StampNumber.Trim().Length = 0 Then
                        ' In this branch the DialogResult returned by OpenGenericDialog is used,
                        ' and only OK goes on to the notification check.
                        If OpenGenericDialog(EorF, mode, New frmIssueVendorStamp(mVendorInfo)) = Windows.Forms.DialogResult.OK Then
                            If mode = FormModeTypeEnum.AddMode Then
                                ' StampNumber is read again after the form closes.
                                ' VendorStampChanged is raised only for an Add that still leaves
                                ' the stamp number blank.
                                If mVendorInfo.Vendor.StampNumber.Trim().Length = 0 Then
                                    Me.VendorInfoHasChanged(VendorInfoChangedEnum.VendorStampChanged, False)
                                End If
                            End If
                        End If
                    Else
                        MsgBox("A stamp has already been issued to this vendor.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Vendor Folder")
                    End If

                Else
                    MsgBox("Vendor must be Enrolled to have a stamp issued.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Vendor Folder")
                End If

            Case Constants.OccurrenceType.Signature
                ShowSignaturePage(EorF, mode)
            Case OccurrenceType.ChecksApproved
                OpenGenericDialog(EorF, mode, New frmChecksApproved(mVendorInfo))
            Case Constants.OccurrenceType.SpecialTraining
                ShowSpecialTrainingDialog(EorF, mode)

            Case Constants.OccurrenceType.FinalDisposition
                ' The sanction points come from the currently selected tree node, not from EorF,
                ' so a node must be selected.
                OpenGenericDialog(EorF, mode, New frmFinalDisposition(tvEventLog.SelectedNode.NodeInfo.CumulativeSanctionPoints))

            Case OccurrenceType.ChecksApprovedWithAdjustmentPayAmount
                OpenGenericDialog(EorF, mode, New frmChecksApprovedAdjustedPayAmount(mVendorInfo))

            Case Constants.OccurrenceType.ChecksNotApproved
                OpenGenericDialog(EorF, mode, New frmChecksNotApproved(mVendorInfo))

            Case Constants.OccurrenceType.ScheduleHearingDate
                ' The hearing form is built with False here and with True for
                ' ScheduleAppealHearingDate, each with its own icon.
                OpenGenericDialog(EorF, mode, New frmScheduleHearingDate(mVendorInfo, False, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ScheduleHearingDate)))

            Case Constants.OccurrenceType.Appeal
                ' The form's Icon is set through an object initializer instead of a constructor
                ' argument.
                OpenGenericDialog(EorF, mode, New frmAppeal() With {.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Appeal)})

            Case Constants.OccurrenceType.Disqualification
                ' The disqualification helper is called with False as its third argument.
                OpenDisqualificationDialog(EorF, mode, False)

            Case Constants.OccurrenceType.FineCollected
                OpenGenericDialog(EorF, mode, New frmFineCollected)

            Case Constants.OccurrenceType.FirstDenialLetterReturned
                OpenGenericDialog(EorF, mode, New frmFirstDenialLetterReturned(mVendorInfo))

            Case OccurrenceType.ScheduleAppealHearingDate
                OpenGenericDialog(EorF, mode, New frmScheduleHearingDate(mVendorInfo, True, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ScheduleAppealHearingDate)))

            Case OccurrenceType.ComplaintResolved
                OpenGenericDialog(EorF, mode, New frmComplaintResolved(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ResolveComplaint)))

            Case Constants.OccurrenceType.SecondDenialLetterReturned
                OpenGenericDialog(EorF, mode, New frmSecondDenialLetterReturned(mVendorInfo))

            Case Constants.OccurrenceType.ReturnStamps
                OpenGenericDialog(EorF, mode, New frmStampReturned(mVendorInfo))

            Case Constants.OccurrenceType.Probation
                ' Probation follows the same rule as Denial, but requires Enrolled status instead
                ' of Applicant.
                If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Enrolled Or mode = FormModeTypeEnum.ViewMode Then
                    OpenGenericDialog(EorF, mode, New frmProbation(mVendorInfo), VendorInfoChangedEnum.VendorStatusChanged, True)
                Else
                    MsgBox("A Probation activity can only be added to an Enrolled vendor.", MsgBoxStyle.Information, "Follow-up Activities")
                End If

            ' These three scheduling types share one form, and the attended types in the next Case
            ' share another.
            Case Constants.OccurrenceType.ApplicantScheduleHearingDate, Constants.OccurrenceType.EnrolledScheduleHearingDate, Constants.OccurrenceType.ScheduleGroupTraining
                OpenGenericDialog(EorF, mode, New frmScheduledTrainingDate(mVendorInfo))

            Case Constants.OccurrenceType.ApplicantHearingDateAttended, Constants.OccurrenceType.EnrolledHearingDateAttended, Constants.OccurrenceType.GroupTraining, Constants.OccurrenceType.AttendGroupTraining
                OpenGenericDialog(EorF, mode, New frmTrainingAttendedDate(mVendorInfo))


            Case Constants.OccurrenceType.Reinstate
                ' Add is turned into Edit before the reinstate form opens. mode is ByVal, so the
                ' caller's value does not change.
                If mode = FormModeTypeEnum.AddMode Then
                    mode = FormModeTypeEnum.EditMode
                End If
                OpenGenericDialog(EorF, mode, New frmReinstate())

            Case Constants.OccurrenceType.Call
                OpenGenericDialog(EorF, mode, New frmTelephoneCall(mVendorInfo))

            Case Constants.OccurrenceType.OrientationMeeting
                OpenGenericDialog(EorF, mode, New frmMonitoringVisit(mVendorInfo))

            Case Constants.OccurrenceType.InventoryAudit
                OpenInventoryAuditDialog(EorF, mode)

            Case Constants.OccurrenceType.InventoryAuditComplete
                OpenInventoryAuditCompleteDialog(EorF, mode)

            Case Constants.OccurrenceType.ScheduleMonitoringVisit
                OpenScheduleMonitoringVisitDialog(EorF, mode)

            Case Constants.OccurrenceType.MarkMonitoringVisitCompleted
                MarkMonitoringVisitCompleted(EorF, mode)

            Case Constants.OccurrenceType.Document
                ' A VendorEvent document ignores the supplied parent and parentEvent. A follow-up
                ' document forwards both.
                If TypeOf EorF Is VendorEvent Then
                    OpenDocumentDialog(EorF, mode, Nothing, Nothing)
                Else
                    OpenDocumentDialog(EorF, mode, parent, parentEvent)
                End If

            Case Constants.OccurrenceType.Snap
                OpenGenericDialog(EorF, mode, New frmSnap)

            Case Constants.OccurrenceType.Claim
                ' Claim, CivilMoneyPenalty, Fine, Rescission and Collection pass the supplied
                ' parent to their forms. Fine, Rescission and Collection also pass the contract
                ' start and end held by this control.
                OpenGenericDialog(EorF, mode, New frmClaim(mVendorInfo, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Claim), parent))

            Case Constants.OccurrenceType.CivilMoneyPenalty
                OpenGenericDialog(EorF, mode, New frmCivilMoneyPenalty(mVendorInfo, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.CivilMoneyPenalty), parent))

            Case Constants.OccurrenceType.Fine
                OpenGenericDialog(EorF, mode, New frmFine(mVendorInfo, mContractStart, mContractEnd, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Fine), parent))

            Case Constants.OccurrenceType.Rescission
                OpenGenericDialog(EorF, mode, New frmRescission(mVendorInfo, mContractStart, mContractEnd, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Rescission), parent))

            Case Constants.OccurrenceType.Collection
                OpenGenericDialog(EorF, mode, New frmCollection(mVendorInfo, mContractStart, mContractEnd, ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Collection), parent))

            Case OccurrenceType.CertificationStep
                OpenGenericDialog(EorF, mode, New frmGenericVendorCertificationStep(mVendorInfo))

            Case Constants.OccurrenceType.CostContainmentVerification
                OpenCostContainmentVerificationDialog(EorF, mode)

            Case Constants.OccurrenceType.HighRiskInvestigation
                OpenGenericDialog(EorF, mode, New frmHiRisk_InitiateComplianceInvestigation(mVendorInfo))

            Case Constants.OccurrenceType.CompleteComplianceBuy
                OpenGenericDialog(EorF, mode, New frmCompleteComplianceBuy(parent, mVendorInfo))

            Case Constants.OccurrenceType.CorrectiveActionPlan
                OpenGenericDialog(EorF, mode, New frmCorrectiveActionPlan())

            Case Constants.OccurrenceType.CorrectiveAction
                OpenGenericDialog(EorF, mode, New frmCorrectiveAction())

            Case Constants.OccurrenceType.EducationalBuy
                OpenGenericDialog(EorF, mode, New frmEducationalBuy(mVendorInfo))

            Case Constants.OccurrenceType.WaitingList
                ' Only Add mode does anything here; Edit and View fall through silently. Each
                ' confirmation defaults to No through DefaultButton2.
                If mode = FormModeTypeEnum.AddMode Then
                    If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant Or mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.WaitingList Then
                        If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant Then
                            If MsgBox("The vendor's status will be changed to Waiting List. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Follow-up Activities") = MsgBoxResult.Yes Then
                                ' Applicant moves to WaitingList and WaitingList moves back to
                                ' Applicant. The local CurrentStatus is set right after
                                ' OpenWaitingList returns, so the in-memory vendor reflects the
                                ' new status even though nothing returned by the call is checked.
                                OpenWaitingList(EorF, mode, VendorStatusEnum.WaitingList)
                                mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.WaitingList
                            End If
                        ElseIf mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.WaitingList Then
                            If MsgBox("The vendor's status will be changed to Applicant. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Follow-up Activities") = MsgBoxResult.Yes Then
                                OpenWaitingList(EorF, mode, VendorStatusEnum.Applicant)
                                mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant
                            End If
                        End If
                    Else
                        MsgBox("The vendor must be in Applicant or Waiting List status to add this activity.", MsgBoxStyle.Information, "Follow-up Activities")
                    End If
                End If

            Case Constants.OccurrenceType.IssueContract

                ' Applicant, InProgressApplicant and Enrolled vendors may continue. Any other
                ' status gets the message at the end and nothing is launched.
                If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant Or mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.InProgressApplicant Or mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Enrolled Then
                    If mode = FormModeTypeEnum.AddMode Then
                        ' Adding is refused only when both an IssueContract and an
                        ' IssueRenewalContract follow-up already exist; either one alone lets the
                        ' launch go ahead.
                        Dim existsApp As Boolean = IsFollowupActivityExists(Constants.OccurrenceType.IssueContract)
                        Dim existsContact As Boolean = IsFollowupActivityExists(Constants.OccurrenceType.IssueRenewalContract)

                        If existsApp And existsContact Then
                            MsgBox("Contact has already been issued.", MsgBoxStyle.Exclamation, Me.ParentForm.Text)
                            Exit Sub
                        End If
                    End If

                    Dim ContCRUrl2 As String = String.Empty
                    ContCRUrl2 = ServiceAgents.ServiceInstance.VendorServices().GetCommRequestURL("VOA")
                    Dim userId As String = CType(ApplicationManager.CurrentStaffMember, IPrincipal).Identity.Name.ToString
                    Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider
                    Dim pwd As String = ""
                    Dim saltValue As String = ""

                    Utilities.GetParts(pwd, saltValue)

                    userId = crypto.Encrypt(userId, pwd, saltValue)

                    Dim mode1 As String
                    If mode = FormModeTypeEnum.AddMode Then
                        mode1 = "Add"
                    ElseIf mode = FormModeTypeEnum.EditMode Then
                        mode1 = "Edit"
                    Else
                        mode1 = "View"
                        ' TK #4135 In view mode, check here if saved contract is accessible in the Application Extract database. 
                        If Not mVendorInfo.Vendor.VendorId.Substring(0, 1) = "P" Then
                            ' In View mode, vendor IDs that do not start with "P" must have an
                            ' application record for this occurrence ID, or the user sees
                            ' UnavailableHistory filled with "activity" and nothing opens.
                            If Not ServiceAgents.ServiceInstance.VendorServices().HasAppVendorRecord(mVendorInfo.Vendor.VendorId, EorF.OccurenceID) Then
                                MsgBox(String.Format(UnavailableHistory, "activity"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Event Log")
                                Exit Sub
                            End If
                        End If
                    End If

                    ' Here EventID carries EorF.ParentID and FollowupActivityID carries
                    ' EorF.OccurenceID. For example, a follow-up 77 under event 42 gives
                    ' ...&Event=IssueContract&Mode=View&EventID=42&FollowupActivityID=77.
                    ContCRUrl2 = ContCRUrl2.ToString() + "?UserId=" + userId + "&VendorID=" + mVendorInfo.Vendor.VendorId + "&Event=" + "IssueContract" + "&Mode=" + mode1 + "&EventID=" + EorF.ParentID.ToString() + "&FollowupActivityID=" + EorF.OccurenceID.ToString()
                    MsgBox("Vendor Folder will be closed during Contract Issuance process.", MsgBoxStyle.Information, "Vendor Folder")
                    Using Process2 As Process = Process.Start("iexplore.exe", ContCRUrl2)
                    End Using
                    ' As in the renewal branch, the vendor folder three ancestors up is closed
                    ' after the browser has been started.
                    CType(Me.Parent.Parent.Parent, frmVendorFolder).Close()
                Else
                    MsgBox("The vendor must be in Applicant status to add this activity.", MsgBoxStyle.Information, "Follow-up Activities")
                    Exit Sub
                End If
        End Select
    End Sub

End Class
