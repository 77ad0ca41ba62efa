' Handles the participant list form's actions for opening a participant's folder, transferring a
' participant into the current clinic, creating members and households through the prescreen
' dialog, toggling on-site status, marking appointments kept, and shutting the application down.
' Many actions first check the current staff member's permission. When it is missing they show
' resource string 5001 with its "#MSG#" placeholder replaced by a feature-specific text. The
' actions share the form's list item collection and a working item field, mParticipantListItem,
' which is loaded from the grid's current row and cleared in Finally blocks. After changing the
' collection they rebind the grid by setting its data source to Nothing and back, then reselect a
' row by index. Opening a folder runs through OpenParticipantFolder, which may branch into
' transfer or household creation, and then DisplayParticipantFolderWindow, which limits how often
' the same state ID can be reopened.
Imports System.Data.SqlClient
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports System.IO
Imports WIC.MailMerge
Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.LocalCache.ParticipantCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess

Partial Public Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Controls"
#End Region

#Region "Fields"
    '************************************************************************
    ' Setting ParticipantListItem as a class level field so that a double
    ' click on the DataGrid as well as the selection of the Details button
    ' will have readily available the ParticipantListItem object 
    ' requiring of the wizard
    '************************************************************************

    'Holds the previous participant list

    'mSettings is used for setting visibility of Roster row button.  
    'ApplicationMode should also be checked in addition to mSettings

    'To check duplicate window is requested for StateWicID

#End Region

#Region "Constants"
#End Region

    ''' <summary>
    ''' Opens the waiting list manager modally, but only when HasPermission grants ReadOnly access
    ''' to the waiting-list feature; otherwise it shows the shared permission message.
    ''' </summary>
    Private Sub ShowWaitingListDialog()

        Dim WaitingListDialog As WIC.Windows.Participant.frmWaitingListManager

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadOnly, WIC.Security.FeatureTypeEnum.ViewWaitingList) Then

                WaitingListDialog = New WIC.Windows.Participant.frmWaitingListManager
                WaitingListDialog.ShowDialog()
                ' A form shown with ShowDialog is only hidden when it closes, not disposed, so
                ' Dispose is called here once the dialog returns.
                WaitingListDialog.Dispose()

            Else

                ' Resource string 5001 is a template whose "#MSG#" token is replaced by the text
                ' for the denied feature; the same pattern, with other resource IDs, appears in
                ' every permission branch below.
                MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", ViewWaitingListPermissionMessage), MsgBoxStyle.Exclamation, Me.Text)

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Shuts the application down in a fixed order: clear the halo, kill external participant
    ''' folder processes, close calendar processes in Clinic mode, drop the form's collections and
    ''' resource manager, then call Application.Exit.
    ''' </summary>
    Private Sub CloseClinicApplication()

        Try

            ClearHalo()
            ' Folder windows run as separate processes, so they are ended before Application.Exit;
            ' exiting this process would not end them.
            CloseParticipantFolderWindows()

            ' Only Clinic mode closes the calendar processes; in other modes they keep running
            ' after this application exits.
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.Clinic Then
                Dim processName As String = "MasterCalendar"
                Utilities.CloseApplicationInstances(processName)
            End If

            ' These fields are released before Application.Exit, so any handler that runs during
            ' the exit sequence finds them as Nothing.
            mParticipantListItems = Nothing
            mPreviousParticipantListItems = Nothing
            mResourceManager = Nothing

            Application.Exit()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Force-terminates every process named ParticipantFolder that GetProcessesByName returns,
    ''' whichever participant it shows; Process.Kill gives the folder no chance to prompt or save.
    ''' </summary>
    Private Sub CloseParticipantFolderWindows()

        Dim ParticipantFolders() As System.Diagnostics.Process
        Dim ParticipantFolder As System.Diagnostics.Process

        Try

            ParticipantFolders = WIC.Common.Utilities.GetProcessesByName("ParticipantFolder")
            ' A Nothing result means there is nothing to kill, and the loop is skipped.
            If Not ParticipantFolders Is Nothing Then
                For Each ParticipantFolder In ParticipantFolders
                    ParticipantFolder.Kill()
                Next
            End If
            ParticipantFolders = Nothing

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Opens the folder for the selected grid row. In Caseload mode a participant at another clinic
    ''' is offered for transfer first. When searching external data, a participant without a state
    ''' ID leads into household creation instead.
    ''' </summary>
    Private Sub OpenParticipantFolder()

        Dim ClinicStatus As ClinicStatusWithLocks

        Dim RemoteXferOkay As Boolean
        Dim DifferentAgency As Boolean
        Dim SecurityManager As AuthenticationManager
        Dim CurrentLocation As WIC.Security.Location

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadOnly, WIC.Security.FeatureTypeEnum.OpenParticipantFolder) Then
                ' The grid's current row index is used directly as an index into
                ' mParticipantListItems, so the grid must list the collection in the same order it
                ' holds it.
                mParticipantListItem = mParticipantListItems(dgParticipantList.CurrentCellAddress.Y)
                ' Rows from an external search may not carry state-level IDs. The service is asked
                ' for more information by ExternalID, and on success the returned state,
                ' household, agency and clinic IDs are copied onto the row's item.
                If radExternalData.Checked Then
                    Dim ExternalData As ParticipantListItem
                    ExternalData = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMoreParticipantInfo(mParticipantListItem.ExternalID)
                    ' An empty StateWicId in the reply is treated the same as a Nothing reply: the
                    ' participant is not known at state level yet.
                    If Not ExternalData Is Nothing AndAlso ExternalData.StateWicId.Length > 0 Then
                        mParticipantListItem.StateWicId = ExternalData.StateWicId
                        mParticipantListItem.HouseholdId = ExternalData.HouseholdId
                        mParticipantListItem.AgencyId = ExternalData.AgencyId
                        mParticipantListItem.ClinicId = ExternalData.ClinicId
                    Else
                        ' The item is passed as a parameter, so the prefilled household dialog
                        ' still has it when the Finally block below clears mParticipantListItem
                        ' after Exit Sub.
                        ShowCreateNewHouseholdPrepopulate(mParticipantListItem)
                        Exit Sub
                    End If
                End If

                ' In Caseload mode the folder opens directly only when both the agency and the
                ' clinic match the form's current location; any mismatch leads to the duplicate
                ' check and the transfer offer.
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.Caseload Then

                    If mCurrentAgencyId = mParticipantListItem.AgencyId And mCurrentClinicId = mParticipantListItem.ClinicId Then
                        ' Opening a local participant folder
                        DisplayParticipantFolderWindow()
                    Else

                        ' A participant marked as a duplicate of another record is never offered
                        ' for transfer; the message is shown and the method stops.
                        If DisplayDuplicateMessage() Then
                            Exit Sub
                        End If

                        ClinicStatus = WIC.ServiceAgents.Instance.SystemServicesAgent().GetClinicStatus(mParticipantListItem.AgencyId, mParticipantListItem.ClinicId)

                        ' Only the Active_down and Active_All_Online statuses set RemoteXferOkay;
                        ' every other status leaves it False. The flag becomes the dialog's
                        ' ParticipantIsRemote argument, so for Active_down the question begins
                        ' with the offline sentence.
                        If ClinicStatus = ClinicStatusWithLocks.Active_down Or ClinicStatus = ClinicStatusWithLocks.Active_All_Online Then
                            RemoteXferOkay = True

                        Else
                            RemoteXferOkay = False
                        End If

                        ' Same agency but a different clinic gives DifferentAgency = False, so the
                        ' address-update reminder is left out of the confirmation text.
                        If mCurrentAgencyId <> mParticipantListItem.AgencyId Then
                            DifferentAgency = True

                        Else
                            DifferentAgency = False
                        End If

                        ' The transfer permission (FullAccess) is checked only after the user
                        ' answers Yes, so a user without it still sees the question and then the
                        ' 5014 message.
                        If ShowParticipantTransferConfirmationDialog(RemoteXferOkay, DifferentAgency) Then
                            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.FullAccess, WIC.Security.FeatureTypeEnum.ParticipantTransfer) Then
                                ' TransferParticipant rebinds the grid and clears
                                ' mParticipantListItem. DisplayParticipantFolderWindow therefore
                                ' reloads the row itself, and it passes "TRUE" so the folder knows
                                ' the participant was just transferred.
                                TransferParticipant()

                                ' Note: transferring the MI now occurs during the opening of the particpant folder.
                                DisplayParticipantFolderWindow("TRUE")
                            Else

                                MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5014))), MsgBoxStyle.Exclamation, InitialWindowTitle)
                            End If


                        End If

                    End If

                Else

                    ' In the other modes the folder opens only if the form's current agency and
                    ' clinic resolve to a location in the security manager; otherwise message 5005
                    ' is shown.
                    SecurityManager = New AuthenticationManager
                    CurrentLocation = SecurityManager.Locations.GetLocation(mCurrentAgencyId, mCurrentClinicId)
                    SecurityManager = Nothing

                    If Not CurrentLocation Is Nothing Then

                        ' Here the return value is not checked: the duplicate notice is only
                        ' informational, and the folder opens after it is dismissed.
                        DisplayDuplicateMessage()

                        DisplayParticipantFolderWindow()
                    Else

                        MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5005))), MsgBoxStyle.Exclamation, InitialWindowTitle)

                    End If

                End If

            Else

                ' The missing-permission branch reuses the same 5005 text as the unknown-location
                ' branch above.
                MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5005))), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If

        Catch ex As Exception

            Throw ex

        Finally
            ' Runs on every path, including the Exit Sub returns and exceptions, so the working
            ' item never outlives this call.
            mParticipantListItem = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns True after telling the user which record this one duplicates, or False when
    ''' DuplicateOf is empty. In VB a Nothing string compares equal to "", so Nothing also returns
    ''' False. For example, DuplicateOf "A1" shows "This participant is a duplicate of A1." and
    ''' returns True.
    ''' </summary>
    Private Function DisplayDuplicateMessage() As Boolean
        Dim sMessage As String

        If Not (mParticipantListItem.DuplicateOf = "") Then
            sMessage = "This participant is a duplicate of {0}."
            MsgBox(String.Format(sMessage, mParticipantListItem.DuplicateOf), MsgBoxStyle.OkOnly, Me.Text)

            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Starts the calendar-building executable from the folder of the executing assembly, so the
    ''' working directory does not matter. The staff member's agency ID is its only argument, and
    ''' FullAccess to the feature is required.
    ''' </summary>
    Private Sub OpenBuildMasterCalendar()

        Dim Processor As System.Diagnostics.Process
        Dim rm As ResourceManager

        Try
            rm = New ResourceManager

            Try
                Processor = New System.Diagnostics.Process

                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.FullAccess, WIC.Security.FeatureTypeEnum.BuildMasterCalendar) Then

                    With Processor
                        .StartInfo.FileName = IO.Path.Combine(IO.Path.GetDirectoryName( _
                            System.Reflection.Assembly.GetExecutingAssembly.Location), "MasterCalendar.exe")
                        .StartInfo.WindowStyle = ProcessWindowStyle.Normal
                        .StartInfo.Arguments = ApplicationManager.CurrentStaffMember.Location.AgencyId
                        .Start()
                    End With

                    ' The process ID is read while the Process object is still alive; disposing it
                    ' in the Finally block below only releases the handle, and the started program
                    ' keeps running.
                    AppendProcess(FolderManager.CallerLocation.MasterCalendar, Processor.Id)

                Else

                    MsgBox(rm.GetString(CShort(5001)).Replace("#MSG#", BuildMasterCalendar), MsgBoxStyle.Exclamation, Me.Text)
                    ' Exit Sub still runs both Finally blocks, so the resource manager is dropped
                    ' and the Process object disposed on the denied path too.
                    Exit Sub

                End If

            Catch ex As Exception
                Throw ex
            Finally
                rm = Nothing
                If Not Processor Is Nothing Then Processor.Dispose()
            End Try
        Catch ex As Exception
            Throw ex
        Finally
            mParticipantListItem = Nothing
        End Try


    End Sub

    Private Shared Sub AppendProcess(ByVal InvokedFrom As FolderManager.CallerLocation, ByVal processId As Integer)

        Dim ActiveProcesses As SortedList
        ActiveProcesses = New SortedList()
        If Not ActiveProcesses.Contains(InvokedFrom) Then
            ActiveProcesses.Add(InvokedFrom, New ArrayList)
        End If

        CType(ActiveProcesses.Item(InvokedFrom), ArrayList).Add(processId)

    End Sub


    ''' <summary>
    ''' Display the participant Folder window if it's not already open.
    ''' </summary>
    ''' <remarks>
    ''' Path for starting program Necessary since application could be started using the Start Menu rather than directly.
    ''' </remarks>
    Private Sub DisplayParticipantFolderWindow(Optional ByVal IsTransferred As String = "")

        Dim oProcess As Process
        Dim DiffInSeconds As Integer
        Dim DialogMessage As String

        Try

            ' The row is reloaded from the grid rather than taken from the caller, because callers
            ' such as TransferParticipant clear mParticipantListItem before this runs.
            mParticipantListItem = mParticipantListItems(dgParticipantList.CurrentCellAddress.Y)

            ' set the active row based on the selected cell.

            ' check collection whether the same window is opened or not
            ' if the window is opened then verify the duration is less than 10 seconds.
            If Not StateWicIDCollection.Contains(mParticipantListItem.StateWicId) Then

                ' Keep the time in collection.
                StateWicIDCollection.Add(mParticipantListItem.StateWicId, Now)
            Else

                ' Get the time difference between now and time in collection.
                DiffInSeconds = CInt(DateDiff(DateInterval.Second, CType(StateWicIDCollection(mParticipantListItem.StateWicId), Date), Now))

                ' restrict to open more than 1 window in 10 seconds
                If DiffInSeconds > 10 Then
                    ' keep the time in collection.
                    StateWicIDCollection(mParticipantListItem.StateWicId) = Now
                Else
                    ' display the message
                    DialogMessage = mParticipantListItem.FirstName.Trim & " "
                    ' Reopens of the same state ID are throttled: an entry records the time of the
                    ' last allowed open, and a new request within 10 seconds shows this message
                    ' instead. For example, a request 8 seconds later gives DiffInSeconds 8, which
                    ' is not greater than 10, so it is refused; one 11 seconds later is allowed
                    ' and restamps the entry.
                    If mParticipantListItem.MiddleInitial.Trim.Length > 0 Then
                        DialogMessage = DialogMessage & mParticipantListItem.MiddleInitial & ". "
                    End If

                    ' For "Ann", "B", "Lee" the text reads "Ann B. Lee's folder is already open.";
                    ' with a blank middle initial it reads "Ann Lee's folder is already open."
                    DialogMessage = DialogMessage & mParticipantListItem.LastName.Trim + "'s folder is already open."
                    MsgBox(DialogMessage, MsgBoxStyle.Information, "Participant Folder")
                    ' Return skips the folder launch but still runs the Finally block, which
                    ' clears the working item.
                    Return
                End If
            End If

            ' A blank or whitespace-only state ID opens nothing and shows no message, although its
            ' time was already recorded above.
            If mParticipantListItem.StateWicId.Trim.Length <> 0 Then

                ' Planner mode always passes the current application mode string and skips the
                ' checkout lookup.
                If Utilities.ApplicationMode = Utilities.ApplicationModeType.Planner Then
                    FolderManager.OpenParticipantFolder(FolderManager.CallerLocation.ParticipantList, mParticipantListItem.StateWicId, _
                        ApplicationManager.CurrentStaffMember.Location.AgencyId, _
                        ApplicationManager.CurrentStaffMember.Location.ClinicId, _
                        Utilities.ApplicationModeString, IsTransferred)

                Else

                    ' When online, the locations are searched by the current clinic ID only, and
                    ' the first match decides the mode. A non-empty CheckoutUser makes the folder
                    ' open with "CLINIC"; an empty one uses the current mode string.
                    If mSettings.IsOnLine Then

                        Dim SecurityManager As AuthenticationManager
                        Dim LocationFilters As Filters
                        Dim CurrentLocations As WIC.Security.Locations

                        SecurityManager = New AuthenticationManager
                        LocationFilters = New Filters
                        LocationFilters.Add(New Filter("ClinicId", OperatorType.Equals, mCurrentClinicId), ComparerType.[And])

                        CurrentLocations = CType(SecurityManager.Locations.Search(LocationFilters), WIC.Security.Locations)

                        ' If the search finds no location, no folder is opened and no message is
                        ' shown.
                        If Not CurrentLocations Is Nothing AndAlso CurrentLocations.Count > 0 Then
                            If Not (CurrentLocations(0).CheckoutUser = "") Then
                                FolderManager.OpenParticipantFolder(FolderManager.CallerLocation.ParticipantList, mParticipantListItem.StateWicId, _
                                                ApplicationManager.CurrentStaffMember.Location.AgencyId, _
                                                ApplicationManager.CurrentStaffMember.Location.ClinicId, _
                                                "CLINIC", IsTransferred)
                            Else
                                FolderManager.OpenParticipantFolder(FolderManager.CallerLocation.ParticipantList, mParticipantListItem.StateWicId, _
                                    ApplicationManager.CurrentStaffMember.Location.AgencyId, _
                                    ApplicationManager.CurrentStaffMember.Location.ClinicId, _
                                    Utilities.ApplicationModeString, IsTransferred)
                            End If
                        End If

                    Else
                        ' Offline, the current mode string is passed without any location lookup.
                        FolderManager.OpenParticipantFolder(FolderManager.CallerLocation.ParticipantList, mParticipantListItem.StateWicId, _
                            ApplicationManager.CurrentStaffMember.Location.AgencyId, _
                            ApplicationManager.CurrentStaffMember.Location.ClinicId, _
                            Utilities.ApplicationModeString, IsTransferred)

                    End If

                End If

            End If

        Catch ex As Exception
            Throw ex
        Finally
            mParticipantListItem = Nothing
            oProcess = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Builds the transfer question in up to three blocks separated by blank lines: the offline
    ''' sentence when ParticipantIsRemote is set, resource text 10016 always, and the address
    ''' reminder when DifferentAgency is set. With both flags set the text reads "offline sentence,
    ''' blank line, 10016 text, blank line, address reminder".
    ''' </summary>
    Private Function ShowParticipantTransferConfirmationDialog(ByVal ParticipantIsRemote As Boolean, ByVal DifferentAgency As Boolean) As Boolean

        Dim TransferOkay As Boolean = False
        Dim TransferMsg As String = ""
        Dim RemoteMsg As String = "That participant is at a clinic that is offline."
        Dim DiffAgencyMsg As String = "This participant is transferring from another agency. Please update the physical and mailing address, if appropriate."
        Dim MsgBoxResult As MsgBoxResult

        If ParticipantIsRemote Then

            TransferMsg = TransferMsg & RemoteMsg & vbCrLf & vbCrLf

        End If

        TransferMsg = TransferMsg & mResourceManager.GetString(CShort(10016))

        If DifferentAgency Then

            TransferMsg = TransferMsg & vbCrLf & vbCrLf & DiffAgencyMsg

        End If

        ' DefaultButton2 on a Yes/No box makes No the default, so pressing Enter declines the
        ' transfer.
        MsgBoxResult = MsgBox(TransferMsg, MsgBoxStyle.Question + _
                                            MsgBoxStyle.YesNo + _
                                            MsgBoxStyle.DefaultButton2, InitialWindowTitle)

        ' Only Yes returns True; No and closing the box both return False.
        If MsgBoxResult = MsgBoxResult.Yes Then
            TransferOkay = True
        Else
            TransferOkay = False
        End If

        Return TransferOkay

    End Function

    ''' <summary>
    ''' Decides high risk for the working item and returns False when it is Nothing. With a positive
    ''' CertificationId, the certification's ResolveHighRisk value "2" returns True outright. The
    ''' value "1" defers to the member's IsHighRisk flag. Any other value, or a missing
    ''' certification, returns False.
    ''' </summary>
    Private Function ParticipantIsHighRisk() As Boolean

        Dim IsHighRisk As Boolean = False
        Dim Certification As WIC.Participant.Certification
        Dim Member As Member


        If Not mParticipantListItem Is Nothing Then

            If mParticipantListItem.CertificationId > 0 Then

                Certification = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertification(mParticipantListItem.CertificationId)

                If Not Certification Is Nothing Then

                    If Certification.ResolveHighRisk = "2" Then

                        IsHighRisk = True

                    ElseIf Certification.ResolveHighRisk = "1" Then

                        ' For ResolveHighRisk "1" the member is fetched by state ID; if the member
                        ' is not found, or IsHighRisk is False, the result stays False.
                        Member = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMember(mParticipantListItem.StateWicId)

                        If Not Member Is Nothing Then

                            If Member.IsHighRisk Then

                                IsHighRisk = True

                            End If

                        End If

                    End If

                End If

            Else

                ' A CertificationId of zero or less skips the certification and uses the member's
                ' own IsHighRisk flag.
                Member = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMember(mParticipantListItem.StateWicId)
                If Not Member Is Nothing Then

                    If Member.IsHighRisk Then

                        IsHighRisk = True

                    End If

                End If

            End If
        End If

        Return IsHighRisk

    End Function



    ''' <summary>
    ''' Moves the selected participant to the form's current agency and clinic through the service,
    ''' then mirrors the new IDs onto the local item so the grid shows them without a reload. The
    ''' caller has already checked the transfer permission.
    ''' </summary>
    Private Sub TransferParticipant()

        Dim CurrentRow As Integer

        Try

            CurrentRow = CurrentRowIndex()
            mParticipantListItem = mParticipantListItems(CurrentRow)
            ' The local item is updated only after this call returns; if the service throws, the
            ' item keeps its old agency and clinic.
            WIC.ServiceAgents.Instance.ParticipantServicesAgent().XferParticipant(mParticipantListItem.StateWicId, mCurrentAgencyId, mCurrentClinicId)

            With mParticipantListItem
                .AgencyId = mCurrentAgencyId
                .ClinicId = mCurrentClinicId
            End With

            With dgParticipantList
                ' Setting DataSource to Nothing before reassigning the same collection makes the
                ' grid rebind and read the changed values; reassigning the same reference alone
                ' may leave the grid unchanged.
                .DataSource = Nothing
                .DataSource = mParticipantListItems
            End With

            ' Rebinding resets the selection, so the row that was current before the transfer is
            ' selected again by its saved index.
            SelectGridRow(CurrentRow)

        Catch ex As Exception

            Throw ex

        Finally

            mParticipantListItem = Nothing

        End Try

    End Sub


#Region "Create New"

#Region "Member"
    '
    ' Show Create New Member Dialog
    '
    Private Sub ShowCreateNewMemberDialog()
        '
        ' Variables
        '
        Dim PrescreenDialog As frmPrescreenApplicant
        Dim ParticipantListItem As ParticipantListItem
        Dim RowIndex As Integer
        Dim HasAddedOne As Boolean
        '
        ' Check Security
        '
        If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.CreateNewMember) Then
            '
            ' Create New Member
            '
            ' Get Current Row, Check 
            '
            RowIndex = CurrentRowIndex()


            ' CurrentRowIndex returns -1 when no row is selected. A row is required because the
            ' new member joins that row's household.
            If RowIndex = -1 Then

                MsgBox("There is no record detected as being selected in the grid.", MsgBoxStyle.Exclamation, InitialWindowTitle)
                Exit Sub

            End If

            PrescreenDialog = New frmPrescreenApplicant
            '
            ' Get household Id
            '
            mParticipantListItem = mParticipantListItems(CurrentRowIndex())

            With PrescreenDialog
                ' The dialog repeats while its "add another member" option is checked. Cancel ends
                ' the loop at once, and members already added in earlier rounds stay in the list.
                Do
                    '
                    ' Copy Collection
                    '
                    .StateWicIdCollection = StateWicIDCollection
                    '
                    ' Copy household Id
                    '
                    .HouseholdId = mParticipantListItem.HouseholdId
                    '
                    ' Show Dialog
                    '
                    If .ShowDialog() = DialogResult.OK Then
                        '
                        ' Add a Participant
                        '
                        If mParticipantListItems Is Nothing Then

                            mParticipantListItems = New ParticipantListItems

                        End If

                        ' Unlike household creation, the dialog's own item is added as returned,
                        ' without a statewide re-read.
                        mParticipantListItems.Add(PrescreenDialog.ParticipantListItem)
                        '
                        ' Get Collection
                        '
                        StateWicIDCollection = .StateWicIdCollection
                        HasAddedOne = True

                    Else
                        Exit Do
                    End If
                Loop While .rdoAddAnotherMember.Checked
            End With

            'Propagate new Auth Rep 

            If Not PrescreenDialog.ParticipantListItem Is Nothing Then
                ' Every list item in the same household, including items not added in this
                ' session, takes the authorized representative's name from the last dialog round.
                For Each ParticipantListItem In mParticipantListItems
                    If ParticipantListItem.HouseholdId = PrescreenDialog.ParticipantListItem.HouseholdId Then
                        ParticipantListItem.AuthRepLastName = PrescreenDialog.ParticipantListItem.AuthRepLastName
                        ParticipantListItem.AuthRepFirstName = PrescreenDialog.ParticipantListItem.AuthRepFirstName
                        ParticipantListItem.AuthRepMiddleInitial = PrescreenDialog.ParticipantListItem.AuthRepMiddleInitial
                    End If
                Next
            End If
            '
            ' Any added?
            '
            If HasAddedOne Then

                ' The grid is rebound only when at least one member was added; if every round was
                ' cancelled, the grid and selection are left as they were.
                With dgParticipantList
                    .DataSource = Nothing
                    .DataSource = mParticipantListItems
                End With
                SetAppointmentDetailArray()
                '
                ' Check that at least one item is in the collection
                '
                If Not mParticipantListItems Is Nothing AndAlso mParticipantListItems.Count > 0 Then

                    ' The newest item is last in the collection, so after adding to a list of 4
                    ' the collection holds 5 and index 4 is selected before details are shown.
                    SelectGridRow(mParticipantListItems.Count - 1)
                    DisplayDetails()

                End If

            End If

            ' The prescreen dialog was shown modally, so it is disposed explicitly here on both
            ' the added and not-added paths.
            PrescreenDialog.Dispose()

        Else

            MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5003))), MsgBoxStyle.Exclamation, InitialWindowTitle)

        End If

    End Sub
#End Region

#Region "Household"
    '
    ' Show Create New Household Dialog
    ' 
    Private Sub ShowCreateNewHouseholdDialog()
        '
        ' Variables
        '
        Dim PrescreenDialog As frmPrescreenApplicant
        Dim FirstParticipantAddedToHousehold As Boolean

        '
        ' Check Security
        '
        If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.CreateNewHousehold) Then
            '
            ' Create New Household
            '
            ' New Prescreen Form
            '
            PrescreenDialog = New frmPrescreenApplicant

            ' Same repeat-while-checked loop as the member dialog, but without a seeded household
            ' ID, so the first round starts a new household.
            With PrescreenDialog
                Do
                    '
                    ' Copy collection
                    '
                    .StateWicIdCollection = StateWicIDCollection
                    '
                    ' Show Dialog
                    '
                    If .ShowDialog() = DialogResult.OK Then
                        '
                        ' Add a Participant
                        '
                        If mParticipantListItems Is Nothing Then

                            mParticipantListItems = New ParticipantListItems

                        End If
                        'Add the participant listitem only when StateWicID is not provided
                        'During human validation we see a possibility that same participant listitem exists with statewic id and couple of 
                        'participants without statewic id hence we have to add particpant listitems 
                        'which do not have a statewic id
                        If Not radExternalData.Checked Then
                            ' Rather than adding the dialog's item, a statewide search on the new
                            ' state ID alone (every other criterion empty) is run, and its first
                            ' result is added, so the list holds the stored record.
                            Dim sParticipantListItems As New ParticipantListItems
                            sParticipantListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SearchStatewide(String.Empty,
                                                                                                           PrescreenDialog.ParticipantListItem.StateWicId,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty)
                            'sParticipantListItems returns one record after search hence add [0] object to SearchStatewide
                            If sParticipantListItems.Count > 0 Then
                                mParticipantListItems.Add(sParticipantListItems(0))
                            End If
                            sParticipantListItems = Nothing
                            ' The flag is set even when the search returns nothing, so the grid is
                            ' still rebound after an OK in which nothing was added.
                            FirstParticipantAddedToHousehold = True
                            ' The state ID collection is taken back only in this branch; when
                            ' external data is selected, OK rounds add nothing and leave the
                            ' form's collection as it was.
                            StateWicIDCollection = .StateWicIdCollection
                        End If
                    Else
                        Exit Do
                    End If
                Loop While .rdoAddAnotherMember.Checked
            End With


            If FirstParticipantAddedToHousehold Then

                With dgParticipantList
                    .DataSource = Nothing
                    .DataSource = mParticipantListItems
                End With

                SetAppointmentDetailArray()

                If Not mParticipantListItems Is Nothing AndAlso mParticipantListItems.Count > 0 Then

                    SelectGridRow(mParticipantListItems.Count - 1)
                    DisplayDetails()

                End If

                ' Unlike member creation, this path also resets the grid's column visibility and
                ' enables the menu items once a household has been added.
                SetColumnVisibility()
                EnableDisableMenuItemsStatus(True)

            End If

            PrescreenDialog.Dispose()

        Else

            'if application mode is VENDOR certifier, Create New Household is hidden at ParticipantList.vb
            'hence we need not check the application mode here

            MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5004))), MsgBoxStyle.Exclamation, InitialWindowTitle)

        End If

    End Sub


    ''' <summary>
    ''' Same flow as ShowCreateNewHouseholdDialog, but the dialog is seeded with the given item (the
    ''' unmatched external search row) and not with the form's state ID collection. Afterwards the
    ''' last row is selected without showing its details.
    ''' </summary>
    Private Sub ShowCreateNewHouseholdPrepopulate(ByVal PartListItem As ParticipantListItem)
        '
        ' Variables
        '
        Dim PrescreenDialog As frmPrescreenApplicant
        Dim FirstParticipantAddedToHousehold As Boolean

        '
        ' Check Security
        '
        If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.CreateNewHousehold) Then
            '
            ' Create New Household
            '
            ' New Prescreen Form
            '
            PrescreenDialog = New frmPrescreenApplicant

            With PrescreenDialog
                '
                ' Copy participant list item
                '
                .ParticipantListItem = PartListItem
                ' The seeded item is set once before the loop, so only the first round starts from
                ' it; later rounds show whatever state the dialog keeps.
                Do
                    '
                    ' Show Dialog
                    '
                    If .ShowDialog() = DialogResult.OK Then
                        '
                        ' Add a Participant
                        '
                        If mParticipantListItems Is Nothing Then

                            mParticipantListItems = New ParticipantListItems

                        End If
                        'Add the participant listitem only when StateWicID is not provided
                        'During human validation we see a possibility that same participant listitem exists with statewic id and couple of 
                        'participants without statewic id hence we have to add particpant listitems 
                        'which do not have a statewic id
                        If Not radExternalData.Checked Then
                            Dim sParticipantListItems As New ParticipantListItems
                            sParticipantListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SearchStatewide(String.Empty,
                                                                                                           PrescreenDialog.ParticipantListItem.StateWicId,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty,
                                                                                                           String.Empty)
                            'sParticipantListItems returns one record after search hence add [0] object to SearchStatewide
                            If sParticipantListItems.Count > 0 Then
                                ' As in the household dialog, only the first statewide search
                                ' result for the new state ID is added.
                                mParticipantListItems.Add(sParticipantListItems(0))
                            End If
                            sParticipantListItems = Nothing
                            FirstParticipantAddedToHousehold = True
                        End If
                    Else
                        Exit Do
                    End If
                Loop While .rdoAddAnotherMember.Checked
            End With


            If FirstParticipantAddedToHousehold Then

                With dgParticipantList
                    .DataSource = Nothing
                    .DataSource = mParticipantListItems
                End With

                SetAppointmentDetailArray()

                If Not mParticipantListItems Is Nothing AndAlso mParticipantListItems.Count > 0 Then

                    SelectGridRow(mParticipantListItems.Count - 1)

                End If

                ' Column visibility is not reset on this path; only the menu item status is
                ' refreshed.
                EnableDisableMenuItemsStatus(True)

            End If

            PrescreenDialog.Dispose()

        Else

            'if application mode is VENDOR certifier, Create New Household is hidden at ParticipantList.vb
            'hence we need not check the application mode here

            MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5004))), MsgBoxStyle.Exclamation, InitialWindowTitle)

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Lets the user change the selected participant's on-premises date and external ID. On OK, the
    ''' other household members' dates are refreshed from the service. The grid is rebound and the
    ''' same row reselected whether the dialog returned OK or not.
    ''' </summary>
    Private Sub ShowToggleParticipantOnsiteDialog()

        Dim ToggleOnSiteDialog As WIC.Windows.Participant.frmParticipantOnSite
        Dim CurrentIndex As Integer

        Dim sParticipantListItems As WIC.Participant.ParticipantListItems
        Dim sParticipantFilters As Filters
        Dim sParticipantListItem As WIC.Participant.ParticipantListItem
        Dim sParticipant As WIC.Participant.Member

        Try

            'Security check
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.ToggleParticipantOnsite) Then

                ToggleOnSiteDialog = New WIC.Windows.Participant.frmParticipantOnSite

                CurrentIndex = CurrentRowIndex()
                mParticipantListItem = mParticipantListItems(CurrentIndex)

                With ToggleOnSiteDialog
                    ' The dialog receives the row's identifiers and current date so it can act on
                    ' the participant's record; only the on-premises date and external ID are read
                    ' back.
                    .StateWicId = mParticipantListItem.StateWicId
                    .ExternalId = mParticipantListItem.ExternalID
                    .OnPremisesDate = mParticipantListItem.OnPremisesDate
                    .HouseholdId = mParticipantListItem.HouseholdId
                    .AgencyID = mParticipantListItem.AgencyId
                    .ServiceSiteID = mParticipantListItem.ClinicId
                End With

                If ToggleOnSiteDialog.ShowDialog() = DialogResult.OK Then
                    mParticipantListItem.OnPremisesDate = ToggleOnSiteDialog.OnPremisesDate
                    mParticipantListItem.ExternalID = ToggleOnSiteDialog.ExternalId

                    'Implememted for 9670 when Mandatory Last Service Delivery is enabled with progress notes in person .
                    'Updating the On-Premises Date for the other members of the household
                    sParticipantListItems = New WIC.Participant.ParticipantListItems
                    sParticipantFilters = New Filters

                    ' Both filters joined with And select the other members of the household: the
                    ' same HouseholdId but a different StateWicId.
                    sParticipantFilters.Add(New Filter("HouseholdId", OperatorType.Equals, mParticipantListItem.HouseholdId), ComparerType.[And])
                    sParticipantFilters.Add(New Filter("StateWicId", OperatorType.NotEquals, mParticipantListItem.StateWicId), ComparerType.[And])

                    sParticipantListItems = CType(mParticipantListItems.Search(sParticipantFilters), WIC.Participant.ParticipantListItems)


                    For Each sParticipantListItem In sParticipantListItems
                        ' Each household member is re-read from the service; a member the service
                        ' does not return is left unchanged in the list.
                        sParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMember(sParticipantListItem.StateWicId)
                        If Not sParticipant Is Nothing Then
                            ' The list item's date is overwritten only when it differs from the
                            ' service value, so items already in step are left untouched.
                            If DateTime.Compare(sParticipant.OnPremisesDate, sParticipantListItem.OnPremisesDate) <> 0 Then
                                sParticipantListItem.OnPremisesDate = sParticipant.OnPremisesDate
                            End If
                        End If
                        sParticipant = Nothing
                    Next

                End If

                ' The dialog is disposed before rebinding, and on the Cancel path too.
                ToggleOnSiteDialog.Dispose()

                With dgParticipantList
                    .DataSource = Nothing
                    .DataSource = mParticipantListItems
                End With
                SetAppointmentDetailArray()
                ' The index saved before the dialog is reused after rebinding, so the same
                ' participant stays selected as long as no rows were added or removed.
                SelectGridRow(CurrentIndex)

            Else

                MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5008))), MsgBoxStyle.Exclamation, InitialWindowTitle)

            End If

        Catch ex As Exception
            Throw ex
        Finally
            mParticipantListItem = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Marks the selected row's appointment as kept through the calendar service, then sets the
    ''' local flag so the row shows the change without a reload.
    ''' </summary>
    Private Sub ShowMarkAppointmentKeptDialog()

        Dim CurrentIndex As Integer

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.MarkAppointmentKept) Then

                CurrentIndex = CurrentRowIndex()
                ' The appointment is identified only by the row's ApptId; the second argument is
                ' passed as False.
                WIC.ServiceAgents.Instance.CalendarServicesAgent().MarkApptKept(mParticipantListItems(CurrentIndex).ApptId, False)
                mParticipantListItems(CurrentIndex).IsAppointmentKept = True    'to enable Alert message after marking as Kept, if participant is AA.
                ' Refresh repaints the grid from the changed item without rebinding, and the row
                ' is then reselected by the same index.
                dgParticipantList.Refresh()
                SelectGridRow(CurrentIndex)

            Else

                MsgBox(mResourceManager.GetString(CShort(5001)).Replace("#MSG#", mResourceManager.GetString(CShort(5002))), MsgBoxStyle.Exclamation, InitialWindowTitle)

            End If

        Catch ex As Exception
            Throw ex
        Finally
            mParticipantListItem = Nothing

        End Try


    End Sub

    ''' <summary>
    ''' Enables or disables the demographic and authorized-representative search fields, and clears
    ''' them in both cases. The date of birth is reset to DBNull.Value, so it shows no date.
    ''' </summary>
    Private Sub ChangeDemographicControlsStatus(ByVal enabled As Boolean)

        Try

            txtLastName.Enabled = enabled
            txtLastName.Text = ""
            ' Focus is requested only when enabling, because a disabled control cannot take focus.
            If enabled Then
                txtLastName.Focus()
            End If
            txtFirstName.Enabled = enabled
            txtFirstName.Text = ""
            txtMiddleInitial.Enabled = enabled
            txtMiddleInitial.Text = ""
            umeSocialSecurityNumber.Enabled = enabled
            umeSocialSecurityNumber.Text = ""
            uccDateOfBirth.Enabled = enabled
            uccDateOfBirth.Value = DBNull.Value
            ' The agency list is repopulated and the search-location logic is rerun between the
            ' name fields and the authorized-representative fields, so that logic runs before the
            ' representative fields change.
            PopulateAgencyComboBox()
            WhereToSearchChanged()
            txtAuthRepLastName.Enabled = enabled
            txtAuthRepFirstName.Enabled = enabled
            txtAuthRepMiddleInitial.Enabled = enabled
            txtAuthRepLastName.Text = ""
            txtAuthRepFirstName.Text = ""
            txtAuthRepMiddleInitial.Text = ""

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

#End Region

End Class
