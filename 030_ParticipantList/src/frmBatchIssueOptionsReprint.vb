' Reprints the benefits of a batch issue, either the whole batch or only chosen food instruments
' and households, and can also print address labels and additional documents. On OK, if benefits
' are chosen, the batch's food instruments are fetched. ProcessVoidsNReprints then creates a new
' batch issue record, locks the households, voids each instrument that still can be voided,
' reprints per household, records details and errors against the new batch and unlocks it.
' mBatchID is then switched to the new batch, so labels and letters print from it. One shared Log
' collects the events of every step and is shown in an event-log dialog before the form closes
' with OK.
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Windows.Reporting
Imports WIC.MailMerge
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Breastfeeding
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS
Public Class frmBatchIssueOptionsReprint
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    ''' <summary>
    ''' Batch the reprint starts from. After a benefits reprint, btnOK_Click overwrites it with
    ''' mNewBatchID, so label and letter printing and the log heading use the new batch.
    ''' </summary>
    Private mBatchID As Integer
    ''' <summary>
    ''' Set by ProcessVoidsNReprints from the saved BatchIssue record. It stays 0 when benefits are
    ''' not reprinted, and DisplayLog uses that to choose between the "New Batch" and "Batch"
    ''' heading.
    ''' </summary>
    Private mNewBatchID As Integer
    ''' <summary>
    ''' Only assigned in checked mode, where it limits GetFoodInstrumentsInBatch to these
    ''' instruments. Entire-batch mode passes Nothing instead.
    ''' </summary>
    Private mFoodInstrumentIds() As Integer
    ''' <summary>
    ''' True means the whole batch is reprinted. It selects the caption, the help topic, the query
    ''' scope, the log heading and whether the original batch's status is updated.
    ''' </summary>
    Private mVoidReprintEntireBatch As Boolean
    Dim mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' The current staff location is used only for the event-log dialog. The new batch record takes
    ''' the agency and clinic passed to the constructor instead.
    ''' </summary>
    Private mAgencyID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
    ''' <summary>
    ''' Rebuilt on every ProcessVoidsNReprints call. It holds only the instruments voided in that
    ''' run and is the sole input to the reprint loop.
    ''' </summary>
    Private mFiBatchVoidedListItems As WIC.FoodInstruments.FoodInstrumentBatchListItems
    Private mFiBatchListItems As WIC.FoodInstruments.FoodInstrumentBatchListItems
    ''' <summary>
    ''' Filled during the reprint loop, with one entry per household that received at least one
    ''' reprinted set.
    ''' </summary>
    Private mHouseholdsWithChecks As New List(Of String)
    ''' <summary>
    ''' Used only in checked mode when benefits are not reprinted, to restrict labels and letters to
    ''' these households.
    ''' </summary>
    Private mHouseholdIdList As New List(Of String)
    Private mSelectedAgencyID As String = ""
    Private mSelectedClinicID As String = ""

    ''' <summary>
    ''' In entire-batch mode the instrument and household lists are ignored and the designer caption
    ''' is kept. AgencyID and ClinicID are stored in both modes because they become the new batch
    ''' record's agency and service site.
    ''' </summary>
    Public Sub New(ByVal BatchID As Integer, ByVal VoidReprintEntireBatch As Boolean, _
                                            Optional ByVal FoodInstrumentIdList() As Integer = Nothing, _
                                            Optional ByVal AgencyID As String = "", _
                                            Optional ByVal ClinicID As String = "", _
                                            Optional ByVal HouseholdIdList() As String = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mBatchID = BatchID
        mVoidReprintEntireBatch = VoidReprintEntireBatch
        mSelectedAgencyID = AgencyID
        mSelectedClinicID = ClinicID
        If mVoidReprintEntireBatch = False Then
            Me.Text = "Reprint Checked"
            mFoodInstrumentIds = FoodInstrumentIdList
            mHouseholdIdList = HouseholdIdList.ToList
        End If
    End Sub
    ''' <summary>
    ''' Help namespace depends on the application mode; the topic keyword depends on whether the
    ''' whole batch or checked benefits are reprinted. Any exception here goes to HandleException
    ''' with the form caption instead of stopping the load.
    ''' </summary>
    Private Sub frmBatchIssueOptionsReprint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set help namespace, navigator and topic
        Try
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Version80 Then
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Clinic, WIC.Common.HelpIntegration.MainExecutableModeEnum.Version80)
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Version85 Then
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Clinic, WIC.Common.HelpIntegration.MainExecutableModeEnum.Version85)
            End If

            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            If mVoidReprintEntireBatch = True Then
                HelpProvider1.SetHelpKeyword(Me, "96000")
            Else
                HelpProvider1.SetHelpKeyword(Me, "95600")
            End If
            LoadPrinters()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' An empty entry is inserted at index 0 so the combo starts with no printer chosen.
    ''' btnOK_Click treats that empty value as "no label printer" when labels are requested.
    ''' </summary>
    Public Sub LoadPrinters()

        Dim lstPrinters As New ArrayList
        lstPrinters.AddRange(WIC.Windows.Common.PrinterInfo.InstalledPrinterNames)

        lstPrinters.Insert(0, "")
        ' Load address label printers.
        cboLabelPrinters.DataSource = lstPrinters

        lstPrinters = Nothing

    End Sub
    ''' <summary>
    ''' Validation runs before any service call. A missing label printer throws
    ''' FormVerificationException, which the Catch below hands to HandleException, so the form stays
    ''' open and nothing is voided.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If ChkGenerateLabels.Checked = True Then
                Dim LabelPrinter As String = cboLabelPrinters.SelectedValue
                If LabelPrinter = "" Then
                    Dim rm As New WIC.Common.ResourceManager
                    Dim rules As New DRALENIA.BPDS.Rules()
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, rm.GetString(10032).Replace("{Control Label}", "Address Label Printer"), "", CStr(cboLabelPrinters.Tag))
                    Throw New DRALENIA.BPDS.FormVerificationException(rules)
                End If
            End If

            ' With none of the three options checked there is nothing to do, so the form stays
            ' open without touching the batch.
            If chkBenefits.Checked = False _
                            AndAlso ChkGenerateLabels.Checked = False _
                            AndAlso chkGenerateAddDocs.Checked = False Then
                MsgBox("Please select one of the options to reprint.", MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If


            ' One Log instance is passed to the void/reprint, label and letter steps, so the
            ' dialog at the end shows all their events in order.
            Dim log As New WIC.Common.Log
            If chkBenefits.Checked = True Then

                mFiBatchListItems = New FoodInstrumentBatchListItems
                If mVoidReprintEntireBatch = False Then
                    ' Checked mode asks only for the selected instrument IDs; entire-batch mode
                    ' passes Nothing to get every instrument of the batch.
                    mFiBatchListItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsInBatch(mBatchID, "", mFoodInstrumentIds)
                Else
                    mFiBatchListItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsInBatch(mBatchID, "", Nothing)
                End If

                ProcessVoidsNReprints(mFiBatchListItems, log)


                'Modify number of checks and number of address labels on Batch Issue Document record.
                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SetBatchIssueNumberOfChecksAndMailingAddresses(mNewBatchID)
                mBatchID = mNewBatchID

            End If

            Dim iPrinter As New BatchIssuePrinter(mBatchID, Me.Text)

            ' Households are restricted only in checked mode without a benefits reprint. After a
            ' reprint no restriction is set, and the printer works from the new batch's ID.
            If mVoidReprintEntireBatch = False Then
                If chkBenefits.Checked = False Then ' Print letters and labels for only those households that have been bought
                    iPrinter.OnlyTheseHouseholds = mHouseholdIdList
                End If
            End If

            ' Print Address Labels 
            If ChkGenerateLabels.Checked = True Then
                Dim LabelPrinter As String = cboLabelPrinters.SelectedValue
                If LabelPrinter = "" Then
                    LabelPrinter = cboLabelPrinters.Items.Item(0)
                End If

                iPrinter.PrintLabels(LabelPrinter, log)
                ' The pause lets the operator change paper between labels and letters before the
                ' letters are sent.
                If chkPauseAfterLabels.Checked = True Then
                    Dim msg As String = "Load paper for Additional Documents and press OK when ready."
                    MsgBox(msg, MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If
            If chkGenerateAddDocs.Checked = True Then
                iPrinter.PrintLetters(log)
            End If

            ' The cursor is reset before the modal log dialog opens. The Finally also resets it on
            ' the error path.
            Me.Cursor = Cursors.Default
            DisplayLog(log.ToString)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Groups instruments by household. The member check uses one list for the whole input, not one
    ''' per household, so a StateWicId joins only the first household it appears under. Example:
    ''' items (H1,A), (H1,A), (H2,B) give H1 with member A and H2 with member B. Empty input returns
    ''' an empty list.
    ''' </summary>
    Private Function GetBatchList(ByVal FIBatchListItems As WIC.FoodInstruments.FoodInstrumentBatchListItems) As List(Of WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH)
        Dim DicBatchHH As New Dictionary(Of String, WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH)
        Dim MemberIdList As New List(Of String)

        For Each fiBatchListItem As WIC.FoodInstruments.FoodInstrumentBatchListItem In FIBatchListItems
            Dim batchHH As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH
            If DicBatchHH.ContainsKey(fiBatchListItem.HouseholdId) = True Then
                batchHH = DicBatchHH(fiBatchListItem.HouseholdId)
            Else
                batchHH = New WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH
                batchHH.HouseholdID = fiBatchListItem.HouseholdId
                DicBatchHH.Add(batchHH.HouseholdID, batchHH)
            End If
            If MemberIdList.Contains(fiBatchListItem.StateWicId) = False Then
                Dim Batchmember As New WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchMember
                Batchmember.StatewicID = fiBatchListItem.StateWicId
                MemberIdList.Add(fiBatchListItem.StateWicId)
                batchHH.Members.Add(Batchmember)
            End If
        Next

        Dim lstBatchHH As List(Of WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH) = DicBatchHH.Values.ToList

        Return lstBatchHH

    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the log text. The batch section, with its ID and the collected events, is added only
    ''' when the log is not empty; otherwise the dialog shows just the title line. The dialog is
    ''' disposed in Finally, even if ShowDialog throws.
    ''' </summary>
    Private Sub DisplayLog(ByVal VoidReprintLog As String)
        Dim sb As New System.Text.StringBuilder
        Dim Log As New WIC.Windows.Common.frmViewLog
        Try
            If mVoidReprintEntireBatch = False Then
                sb.Append("Reprint Checked Benefits Event Log")
            Else
                sb.Append("Reprint Entire Batch Event Log")
            End If
            sb.Append(ControlChars.CrLf)
            sb.Append("---------------------------------------------------------------")
            sb.Append(ControlChars.CrLf)
            sb.Append(ControlChars.CrLf)
            If VoidReprintLog <> "" Then
                ' After a benefits reprint, mNewBatchID is positive and is shown. Otherwise the
                ' original mBatchID is shown, which has not been replaced in that case.
                If mNewBatchID > 0 Then
                    sb.Append(" New Batch ")
                    sb.Append(mNewBatchID.ToString)
                Else
                    sb.Append(" Batch ")
                    sb.Append(mBatchID.ToString)
                End If
                sb.Append(ControlChars.CrLf)
                sb.Append("----------------------------")
                sb.Append(ControlChars.CrLf)
                sb.Append(ControlChars.CrLf)
                sb.Append(VoidReprintLog)
            End If

            Log.TextToDisplay = sb.ToString

            Log.Text = "Event Log - Batch Issue Reprint"

            Log.CallingModule = WIC.Common.CallingModuleTypeEnum.BenefitsBatch
            Log.CallingProcess = "K" ' "Reprint Entire Batch" Or "Reprint Checked Benefits" (in the process bar of Classic 6.4 and above) 
            Log.AgencyId = mAgencyID
            Log.ClinicId = mClinicId
            Log.ShowDialog()
        Finally
            sb = Nothing
            Log.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Works in four phases against a new batch issue record: create the record and lock its
    ''' households, void the eligible instruments, reprint per household, and unlock. Every outcome
    ''' is written to retLog, and failures are also saved as batch issue errors under the new batch
    ''' ID.
    ''' </summary>
    Public Sub ProcessVoidsNReprints(ByVal mFiBatchListItems As WIC.FoodInstruments.FoodInstrumentBatchListItems, ByRef retLog As WIC.Common.Log)
        Dim LogItem As WIC.Common.LogItem = Nothing
        Dim sb As System.Text.StringBuilder = Nothing
        Dim iFoodInstrumentIssuanceList As New WIC.FoodInstruments.FoodInstrumentIssuanceList
        Dim iBenefitValidatorSp As New WIC.Windows.FoodInstruments.BenefitValidatorSp

        mFiBatchVoidedListItems = New WIC.FoodInstruments.FoodInstrumentBatchListItems
        Dim iBatchIssue As New WIC.FoodInstruments.BatchIssue
        iBatchIssue.AgencyId = mSelectedAgencyID
        iBatchIssue.ServiceSiteId = mSelectedClinicID
        iBatchIssue.IssueDate = Today
        Dim authentication As New WIC.Shared.Security.AuthenticationManager
        iBatchIssue.IssuedBy = authentication.CurrentUser.UserId
        iBatchIssue.NumberOfChecks = 0
        ' The record must be saved first because its generated BatchIssueID is the key for the
        ' household locks, the errors, the details and the final unlock. NumberOfChecks is set to
        ' 0 here and recalculated by the caller afterwards.
        iBatchIssue = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssue(iBatchIssue)
        mNewBatchID = iBatchIssue.BatchIssueID
        Dim lstBatchHH As List(Of WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH)
        Dim lstBatchHHtoLock As List(Of WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH)
        Dim lstHHIdAlreadyLocked As List(Of String)
        Dim lstMemberId As New List(Of String)
        lstBatchHH = GetBatchList(mFiBatchListItems)
        ' Returns the IDs of households that were already locked. These are excluded below.
        lstHHIdAlreadyLocked = LockHouseholds(lstBatchHH, iBatchIssue.BatchIssueID)

        Try
            'Check if already locked 
            Dim lstBatchHHToProcess As New List(Of WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH)
            Dim lstMemberIDToProcess As New List(Of String)
            Dim batchissueError As WIC.FoodInstruments.BatchIssueError
            Dim batchissueErrors As New BatchIssueErrors
            ' A household that was already locked is skipped entirely. Each of its members gets
            ' one error record and one log line, and all these errors are saved together in a
            ' single call.
            For Each batchHH As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH In lstBatchHH
                If lstHHIdAlreadyLocked.Contains(batchHH.HouseholdID) = False Then
                    lstBatchHHToProcess.Add(batchHH)
                End If
                For Each batchmember As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchMember In batchHH.Members
                    If lstHHIdAlreadyLocked.Contains(batchHH.HouseholdID) = False Then
                        lstMemberIDToProcess.Add(batchmember.StatewicID)
                    Else
                        batchissueError = New WIC.FoodInstruments.BatchIssueError
                        batchissueError.BatchIssueID = iBatchIssue.BatchIssueID
                        batchissueError.StateWicID = batchmember.StatewicID
                        batchissueError.ErrorTxt = "Household is locked."
                        batchissueErrors.Add(batchissueError)
                        Dim sb1 As New System.Text.StringBuilder
                        sb1.Append("Unable to void and reprint Benefit for ")
                        sb1.Append(batchmember.StatewicID)
                        sb1.Append(" since Household is locked. ")
                        LogItem = New WIC.Common.LogItem
                        LogItem.EventText = sb1.ToString
                        retLog.Add(LogItem)
                    End If
                Next
            Next
            If batchissueErrors.Count > 0 Then
                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssueErrors(batchissueErrors)
            End If

            ' Households are handled in HouseholdID order, so void log entries come out grouped
            ' and sorted by household.
            lstBatchHHtoLock = lstBatchHHToProcess.OrderBy(Function(B) B.HouseholdID).ToList
            For Each batchHH As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH In lstBatchHHtoLock

                Dim FInstrumentList As New WIC.FoodInstruments.FoodInstrumentBatchListItems

                Dim sFilt As New DRALENIA.BPDS.DataAccess.Filters
                sFilt.Add(New DRALENIA.BPDS.DataAccess.Filter("HouseholdId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, batchHH.HouseholdID), DRALENIA.BPDS.DataAccess.ComparerType.[And])

                ' Search picks this household's instruments out of the full batch list.
                FInstrumentList = DirectCast(mFiBatchListItems.Search(sFilt), WIC.FoodInstruments.FoodInstrumentBatchListItems)
                For Each fiBatchListItem As WIC.FoodInstruments.FoodInstrumentBatchListItem In FInstrumentList
                    Dim reason As String
                    reason = ""
                    ' The first matching reason wins: expiry, then a void with reason "B" (the
                    ' reason this routine uses itself), then any other void, stolen, lost and
                    ' paid. Example: an instrument voided with "B" and also paid logs "already
                    ' voided and reprinted". Only an instrument with no reason is voided.
                    If fiBatchListItem.LastUseDate < Today Then
                        reason = "it was expired. "
                    ElseIf fiBatchListItem.VoidReason = "B" AndAlso fiBatchListItem.VoidedDate <> Nothing Then
                        reason = "it was already voided and reprinted. "
                    ElseIf fiBatchListItem.VoidedDate <> Nothing Then
                        reason = "it was already voided. "
                    ElseIf fiBatchListItem.ReportedStolenDate <> Nothing Then
                        reason = "it was stolen. "
                    ElseIf fiBatchListItem.ReportedLostDate <> Nothing Then
                        reason = "it was lost. "
                    ElseIf fiBatchListItem.PaidDate <> Nothing Then
                        reason = "it was paid. "
                    Else

                        ' The void uses reason "B" and today's date. The item is then added to
                        ' mFiBatchVoidedListItems, which is the only source for the reprint phase.
                        WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.VoidFoodInstrument(fiBatchListItem.SerialNumber, Today, "B", False, Nothing, WIC.Common.ModeEnum.None, WIC.Common.ReprintReasonEnum.None, WIC.Common.BenefitsRePrintReasonEnum.None)

                        ' Add this reprinted Food Instrument info to the current reprint package
                        mFiBatchVoidedListItems.Add(fiBatchListItem)
                    End If

                    sb = New System.Text.StringBuilder
                    If reason <> "" Then
                        sb.Append("Unable to Void serial # ")
                        ' Every skipped instrument gets a log line, but lstMemberId limits saved
                        ' error records to one per member for the whole run.
                        If lstMemberId.Contains(fiBatchListItem.StateWicId) = False Then
                            lstMemberId.Add(fiBatchListItem.StateWicId)
                            Dim voidBatchIssueError As New WIC.FoodInstruments.BatchIssueError
                            voidBatchIssueError.BatchIssueID = mNewBatchID
                            voidBatchIssueError.StateWicID = fiBatchListItem.StateWicId
                            voidBatchIssueError.ErrorTxt = "Unable to void and reprint checks as checks have been expired or stolen or lost or paid or voided or voided and reprinted."
                            Dim voidBatchIssueErrors As New WIC.FoodInstruments.BatchIssueErrors
                            voidBatchIssueErrors.Add(voidBatchIssueError)
                            WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssueErrors(voidBatchIssueErrors)
                        End If
                    Else
                        sb.Append("Voided serial # ")
                    End If
                    sb.Append(fiBatchListItem.SerialNumber)
                    sb.Append(" for State WIC ID ")
                    sb.Append(fiBatchListItem.StateWicId)
                    If reason <> "" Then
                        sb.Append(" since ")
                        sb.Append(reason)
                    Else ' Void Entire batch event 
                        sb.Append(".") ' Void Entire Batch  
                    End If

                    LogItem = New WIC.Common.LogItem
                    LogItem.EventText = sb.ToString
                    retLog.Add(LogItem)
                    sb = Nothing
                    LogItem = Nothing
                Next
            Next

            ' The original batch's status changes only in entire-batch mode, and only when at
            ' least one instrument was actually voided.
            If mFiBatchVoidedListItems IsNot Nothing AndAlso mFiBatchVoidedListItems.Count > 0 Then
                If mVoidReprintEntireBatch = True Then
                    'Change  the status in BatchIssue table
                    WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.UpdateBatchIssue(mBatchID, Today, ApplicationManager.CurrentStaffMember.Identity.Name, "B", ApplicationManager.CurrentStaffMember.Identity.Name, Today)
                End If
            End If

            ' Regrouping only the voided items means a household whose instruments all had a
            ' reason is not reprinted at all.
            lstBatchHH = GetBatchList(mFiBatchVoidedListItems)

            lstBatchHH = lstBatchHH.OrderBy(Function(B) B.HouseholdID).ToList
            For Each batchHH As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH In lstBatchHH


                Dim check As New WIC.Windows.FoodInstruments.CheckPrinter
                Dim lstStateWicID As New List(Of String)

                Try
                    Dim iBatchlistItemForThisHH As New WIC.FoodInstruments.FoodInstrumentBatchListItems
                    Dim sFilt As New DRALENIA.BPDS.DataAccess.Filters
                    sFilt.Add(New DRALENIA.BPDS.DataAccess.Filter("HouseholdId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, batchHH.HouseholdID), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                    iBatchlistItemForThisHH = DirectCast(mFiBatchVoidedListItems.Search(sFilt), WIC.FoodInstruments.FoodInstrumentBatchListItems)

                    ' Each household is reprinted in one call, with its serial numbers joined by
                    ' commas and its distinct food instrument sets.
                    iFoodInstrumentIssuanceList = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.ReprintFoodInstrumentsInBatch(GetSerialNumbers(iBatchlistItemForThisHH), GetFISets(iBatchlistItemForThisHH), BenefitsRePrintReasonEnum.SuspectedStoleLostPaid)
                    If iFoodInstrumentIssuanceList.Count > 0 Then
                        For Each fii As WIC.FoodInstruments.FoodInstrumentIssuance In iFoodInstrumentIssuanceList

                            ' Sets are sorted by LastUseDate ascending before their batch detail
                            ' rows are saved, so the details are written earliest first.
                            fii.FoodInstrumentSets.Sort("LastUseDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                            For Each fis As WIC.FoodInstruments.FoodInstrumentSet In fii.FoodInstrumentSets
                                Dim iBatchIssueDetail As New WIC.FoodInstruments.BatchIssueDetail
                                iBatchIssueDetail.BatchIssueID = mNewBatchID
                                iBatchIssueDetail.FoodInstrumentSetID = fis.FoodInstrumentSetID
                                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssueDetail(iBatchIssueDetail)

                                ' lstStateWicID ensures one "Reprinted" log line per member of
                                ' this household. The catch block also uses it to tell which
                                ' members were already reprinted.
                                If lstStateWicID.Contains(fis.StateWicId) = False Then
                                    lstStateWicID.Add(fis.StateWicId)
                                    sb = New System.Text.StringBuilder
                                    sb.Append("Reprinted Benefit for State WIC ID ")
                                    sb.Append(fis.StateWicId)
                                    sb.Append(".")
                                    LogItem = New WIC.Common.LogItem
                                    LogItem.EventText = sb.ToString
                                    retLog.Add(LogItem)
                                End If
                                If mHouseholdsWithChecks.Contains(batchHH.HouseholdID) = False Then
                                    mHouseholdsWithChecks.Add(batchHH.HouseholdID)
                                End If
                            Next
                        Next
                        'finally, print the reprinted Food Instruments
                        check.PrepareForPrint(iFoodInstrumentIssuanceList)

                    End If
                Catch ex As Exception
                    ' The Try is per household, so a failure records errors only for this
                    ' household's members not yet logged as reprinted, and the loop goes on with
                    ' the next household.
                    For Each batchmember As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchMember In batchHH.Members
                        If lstStateWicID.Contains(batchmember.StatewicID) = False Then

                            Dim reprintBatchIssueError As New WIC.FoodInstruments.BatchIssueError
                            reprintBatchIssueError.BatchIssueID = mNewBatchID
                            reprintBatchIssueError.StateWicID = batchmember.StatewicID
                            reprintBatchIssueError.ErrorTxt = ex.Message

                            Dim reprintBatchIssueErrors As New WIC.FoodInstruments.BatchIssueErrors
                            reprintBatchIssueErrors.Add(reprintBatchIssueError)
                            WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssueErrors(reprintBatchIssueErrors)
                            sb = New System.Text.StringBuilder
                            sb.Append("Unable to reprint Benefit for State WIC ID ")
                            sb.Append(batchmember.StatewicID)
                            sb.Append(".  ")
                            sb.Append(ex.Message)
                            retLog.Add(sb)
                        End If
                    Next

                End Try
                ' Checks are printed only if PrepareForPrint produced any, which also covers a
                ' household whose reprint failed after checks were prepared.
                If check.mChecks IsNot Nothing AndAlso check.mChecks.Count > 0 Then
                    check.PrintFoodInstruments(False)
                End If

            Next
        Finally

            ' The Finally releases the locks taken under the new batch ID, whether the voids and
            ' reprints succeeded or failed.
            UnlockBatch(iBatchIssue.BatchIssueID)
        End Try
    End Sub
    ''' <summary>
    ''' Builds two parallel lists with one entry per member, so a household ID repeats for each of
    ''' its members. Example: H1 with members A and B sends [H1, H1] and [A, B]. The user name and
    ''' machine name are passed along with the batch ID.
    ''' </summary>
    Private Function LockHouseholds(ByVal lst As List(Of WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH), ByVal BatchIssueID As Integer) As List(Of String)
        Dim lstHHid As New List(Of String)
        Dim lstHHIdAlreadyLocked As List(Of String)
        Dim lstMemberIds As New List(Of String)
        For Each batchHH As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchHH In lst
            For Each batchMember As WIC.Windows.FoodInstruments.BenefitvalidatorBase.BatchMember In batchHH.Members
                lstHHid.Add(batchHH.HouseholdID)
                lstMemberIds.Add(batchMember.StatewicID)
            Next
        Next
        lstHHIdAlreadyLocked = WIC.ServiceAgents.Instance.ParticipantServicesAgent.LockHouseholdsForBatch(lstHHid, lstMemberIds, BatchIssueID, ApplicationManager.CurrentStaffMember.Identity.Name, Environment.MachineName)
        Return lstHHIdAlreadyLocked
    End Function
    Private Sub UnlockBatch(ByVal BatchIssueID As Integer)
        WIC.ServiceAgents.Instance.ParticipantServicesAgent.UnlockBatch(BatchIssueID)
    End Sub

    ''' <summary>
    ''' Joins serial numbers with commas and no trailing comma, because a comma is added only while
    ''' the counter is below Count. Example: 101, 102, 103 gives "101,102,103"; an empty list gives
    ''' "".
    ''' </summary>
    Private Function GetSerialNumbers(ByVal mHldFIbatchlistitems As WIC.FoodInstruments.FoodInstrumentBatchListItems) As String
        Dim i As Integer
        Dim sb As New System.Text.StringBuilder
        For Each fiBatchListItem As WIC.FoodInstruments.FoodInstrumentBatchListItem In mHldFIbatchlistitems
            sb.Append(fiBatchListItem.SerialNumber)
            i += 1
            If i < mHldFIbatchlistitems.Count Then
                sb.Append(",")
            End If
        Next
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Collects distinct food instrument set IDs; a set is added only when no existing entry
    ''' matches the filter on FoodInstrumentSetId. Each new set carries only its ID.
    ''' </summary>
    Private Function GetFISets(ByVal mHldFIbatchlistitems As WIC.FoodInstruments.FoodInstrumentBatchListItems) As WIC.FoodInstruments.FoodInstrumentSets
        Dim FIsets As New WIC.FoodInstruments.FoodInstrumentSets
        For Each fiBatchListItem As WIC.FoodInstruments.FoodInstrumentBatchListItem In mHldFIbatchlistitems
            Dim filter As New DRALENIA.BPDS.DataAccess.Filters
            filter.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodInstrumentSetId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, fiBatchListItem.FoodInstrumentSetId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            If FIsets.Contains(filter) Then
            Else
                Dim fiSet As New WIC.FoodInstruments.FoodInstrumentSet

                fiSet.FoodInstrumentSetID = fiBatchListItem.FoodInstrumentSetId
                FIsets.Add(fiSet)
            End If
        Next

        Return FIsets
    End Function
    ''' <summary>
    ''' The pause option and the printer list are enabled only while label printing is checked.
    ''' </summary>
    Private Sub ChkGenerateLabels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGenerateLabels.CheckedChanged
        chkPauseAfterLabels.Enabled = ChkGenerateLabels.Checked
        cboLabelPrinters.Enabled = ChkGenerateLabels.Checked
    End Sub

End Class
