' Dialog that records the finish of a compliance investigation for a vendor. On load it fetches
' the parent investigation as a DiffGram into a typed dataset and pulls the follow-up events
' logged under it. It sorts those events into audit-style and other activities and draws each as
' rows of labels in two panels, with checkbox images marking which sections have entries. Counts
' gathered while loading (returned buys, completed audits, violations) stay in fields and later
' decide whether the close criteria are met. Closing saves the occurrence first, then writes
' status and referrals back into the same dataset and sends it as a DiffGram to the vendor
' service.
Imports Wic.Common
Imports Wic.Windows.Common
Imports Wic.Security
Imports Wic.Vendor
Imports Wic.LocalCache
Imports Wic.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS


Public Class frmCompleteComplianceBuy
    Inherits frmDialogBase

    ''' <summary>
    ''' One row of the activity display; IsOtherActivity decides both the panel it goes to and
    ''' whether it takes one label row or two.
    ''' </summary>
    Private Structure Activity
        Private _date As Date
        Private _description As String
        Private _staff As String
        Private _result As String
        Private _other As Boolean

        Public Property ActivityDate As Date
            Get
                Return _date
            End Get
            Set(ByVal value As Date)
                _date = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(ByVal value As String)
                _description = value
            End Set
        End Property

        Public Property Staff As String
            Get
                Return _staff
            End Get
            Set(ByVal value As String)
                _staff = value
            End Set
        End Property

        Public Property Result As String
            Get
                Return _result
            End Get
            Set(ByVal value As String)
                _result = value
            End Set
        End Property

        Public Property IsOtherActivity As Boolean
            Get
                Return _other
            End Get
            Set(ByVal value As Boolean)
                _other = value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Holds exactly two images, unchecked at index 0 and selected at index 1, in the order added
    ''' during Load; the status pictures index into it by position.
    ''' </summary>
    Private mStatusList As New ImageList
    ''' <summary>
    ''' Filled during Load and read only by AddActivitiesToForm, so it must be complete before that
    ''' call.
    ''' </summary>
    Private Activities As New List(Of Activity)
    Private mParent As Occurence
    Private mInvestigationRecords As New dsVendorInvestigationRecords

    ''' <summary>
    ''' These counters are reset at the start of Load and only read by VerifyCriteria when the
    ''' dialog is closed.
    ''' </summary>
    Private mComplianceBuyReturnedCount As Integer = 0
    Private mInventoryAuditCompleteCount As Integer = 0
    Private mComplianceBuyViolationCount As Integer = 0

    ''' <summary>
    ''' Keeps the parent occurrence for the precondition check and stores the vendor info, whose
    ''' current status VerifyCriteria reads.
    ''' </summary>
    Public Sub New(ByVal Parent As Occurence, ByRef mVendorInfo As VendorInfo)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mParent = Parent
        Me.mVendorInfo = mVendorInfo
    End Sub

    ''' <summary>
    ''' Refuses to open unless the parent occurrence is an Initiate Compliance Investigation,
    ''' showing a warning and returning False otherwise.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        Dim s As String

        If mParent.Type <> OccurenceTypeEnum.InitiateComplianceInvestigation Then
            s = "Finish Compliance Investigation can only be added to an Initiate Compliance Investigation."
            MsgBox(s, MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Any exception in the Try block, including the one raised when no investigation row exists,
    ''' is reported and the dialog is cancelled and closed instead of being shown half loaded.
    ''' </summary>
    Private Sub frmCompleteComplianceBuy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mFollowupActivites As New FollowupActivities
        Dim s, xml As String
        Dim reader As System.IO.StringReader
        Dim DictionaryType As DictionaryListItems
        Dim o As Integer

        mComplianceBuyReturnedCount = 0
        mInventoryAuditCompleteCount = 0
        mComplianceBuyViolationCount = 0
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.VendorIcon)

        'setup the help provider
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "22500")
        'done help provider setup

        Cursor = Cursors.WaitCursor
        Try
            Dim mCurrentStaff As UserProfile = Nothing
            Dim mTranslator As New DRALENIA.BPDS.DataAccess.Translator

            ' Checkbox must be added before CheckboxSelected, because Images(0) and Images(1)
            ' below mean unchecked and checked.
            mStatusList.ImageSize = New System.Drawing.Size(24, 24)
            With mStatusList.Images
                .Add(ResourceManager.Images(ResourceManager.ImageResourceLocatorTypeEnum.Checkbox))
                .Add(ResourceManager.Images(ResourceManager.ImageResourceLocatorTypeEnum.CheckboxSelected))
            End With

            ' The service returns the investigation as a string; it goes through CheckForException
            ' before being parsed as a DiffGram.
            s = ServiceAgents.ServiceInstance.VendorServices.GetVendorInvestigation(mParentId)

            Dim DSTranslator As New DataSetTranslator
            DSTranslator.CheckForException(s)

            reader = New System.IO.StringReader(s)
            mInvestigationRecords.ReadXml(reader, System.Data.XmlReadMode.DiffGram)
            DSTranslator = Nothing

            reader.Dispose()
            ' Every later step reads VendorInvestigation(0), so at least one row is required here.
            If mInvestigationRecords.VendorInvestigation.Rows.Count = 0 Then
                Throw New Exception("No related Compliance Investigation found. This Activity may only follow such an event.")
            End If

            lblHighRiskDate.Text = mInvestigationRecords.VendorInvestigation(0).DateInitiated.ToShortDateString
            If mInvestigationRecords.VendorInvestigation(0).IsDescriptionNull Then
                lblHighRiskReasons.Text = ""
            Else
                lblHighRiskReasons.Text = mInvestigationRecords.VendorInvestigation(0).Description
            End If

            mCurrentStaff = New UserProfile
            ' Looks up the profile of the user who created the investigation, to show that
            ' person's name as the high-risk staff.
            mTranslator.ReadXMLResponse(ServiceInstance.SystemServices.GetUserProfile(mInvestigationRecords.VendorInvestigation(0).CreateUserID), mCurrentStaff)
            lblHighRiskStaff.Text = mCurrentStaff.StaffMember
            mCurrentStaff = Nothing

            DictionaryType = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorEventType, False, False)
            '-- get all events that were a part of this investigation (initiate comp investigation)
            mTranslator.ReadXMLResponse(ServiceAgents.ServiceInstance.VendorServices.GetVendorFollowupCollectionFromID(mParentId), mFollowupActivites)

            ' For each follow-up event, the inner loop finds the first dictionary entry whose
            ' ExternalID equals the event type and then exits; events whose type has no dictionary
            ' entry are skipped entirely.
            For Each mFoll As FollowupActivity In mFollowupActivites
                For Each DictionaryItem As DictionaryListItem In DictionaryType
                    If DictionaryItem.ExternalID = mFoll.Type Then
                        Select Case mFoll.Type

                            ' Finish events are matched but deliberately add nothing to the
                            ' display or the counters.
                            Case OccurenceTypeEnum.FinishComplianceInvestigation

                            ' A returned buy adds one to the returned count and one to the
                            ' violation count per violation, and sums its sanction points; for
                            ' example violations of 2 and 3 points give "Violations: 2. Sanction
                            ' Points: 5".
                            Case OccurenceTypeEnum.ReturnComplianceBuy
                                mComplianceBuyReturnedCount += 1
                                Dim mViolationPoint As Integer = 0
                                Dim mReturnedBuy As New ReturnedComplianceBuy
                                Dim mDataTable As DataTable = Nothing
                                mTranslator.ReadXMLResponse(ServiceAgents.ServiceInstance.VendorServices.GetReturnedComplianceBuy(mFoll.OccurenceID), mReturnedBuy)

                                For Each mViolation As Violation In mReturnedBuy.Violations

                                    mViolationPoint += mViolation.SanctionPoints
                                    mComplianceBuyViolationCount += 1

                                Next

                                ' Staff comes from the investigator of the first check only; with
                                ' no checks, an empty table with a Name column lets the Staff
                                ' expression below fall back to "".
                                If mReturnedBuy.ReturnedComplianceBuyChecks.Count > 0 Then
                                    mDataTable = ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyInvestigatorByID(mReturnedBuy.ReturnedComplianceBuyChecks(0).InvestigatorId)
                                Else
                                    mDataTable = New DataTable
                                    mDataTable.Columns.Add("Name")

                                End If

                                ' CDate of ToShortDateString drops the time part, so only the
                                ' calendar date is shown.
                                Activities.Add(New Activity With {.ActivityDate = CDate(mFoll.StartDate.ToShortDateString), _
                                                                  .Description = DictionaryItem.Description & ". Complete", _
                                                                  .Staff = If(mDataTable.Rows.Count > 0, mDataTable.Rows(0).Item("Name"), ""), _
                                                                  .Result = "Violations: " & mReturnedBuy.Violations.Count & ". Sanction Points: " & mViolationPoint})

                            ' Adds an activity only when the audit lookup returns a record with
                            ' EventID above zero; it reads Complete when CompletedDate is later
                            ' than Date.MinValue and Incomplete otherwise.
                            Case OccurenceTypeEnum.PerformInventoryAudit  '-- if inventory audit, get inventory audit record
                                Dim audit As New InvAudit
                                mTranslator.ReadXMLResponse(ServiceInstance.VendorServices.GetInventoryAuditByEventID(mFoll.OccurenceID), audit)
                                If audit.EventID > 0 Then
                                    mCurrentStaff = New UserProfile
                                    mTranslator.ReadXMLResponse(ServiceInstance.SystemServices.GetUserProfile(audit.UserId), mCurrentStaff)

                                    Activities.Add(New Activity With {.ActivityDate = CDate(audit.AuditDate.ToShortDateString), _
                                                           .Description = DictionaryItem.Description & ". Status: " & If(audit.CompletedDate > Date.MinValue, "Complete", "Incomplete"), _
                                                           .Staff = mCurrentStaff.StaffMember})

                                    mCurrentStaff = Nothing

                                End If

                            ' Completed audits are only counted, not displayed; any count above
                            ' zero satisfies VerifyCriteria.
                            Case OccurenceTypeEnum.CompleteInventoryAudit
                                mInventoryAuditCompleteCount += 1
                            ' Remaining event types become one-line "other" activities with the
                            ' raw start date and no staff or result.
                            Case Else
                                Activities.Add(New Activity With {.ActivityDate = mFoll.StartDate, .Description = DictionaryItem.Description & ".", .IsOtherActivity = True})

                        End Select
                        Exit For
                    End If
                Next
            Next

            AddActivitiesToForm()

            ' Each section's picture shows the selected checkbox when that section has content and
            ' the empty checkbox otherwise.
            If lblHighRiskDate.Text.Length > 0 Then
                picHighRisk.Image = mStatusList.Images(1)
            Else
                picHighRisk.Image = mStatusList.Images(0)
            End If

            If pnlAudits.Controls.Count > 0 Then
                picAudits.Image = mStatusList.Images(1)
            Else
                picAudits.Image = mStatusList.Images(0)
            End If

            If pnlOtherActivities.Controls.Count > 0 Then
                picOtherActivities.Image = mStatusList.Images(1)
            Else
                picOtherActivities.Image = mStatusList.Images(0)
            End If

            ' Reference lists must be bound before the view-only branch below sets
            ' cboStatus.SelectedValue and selects agencies.
            LoadRefData()
            ' Only direct children of the form get their Name copied into Tag; controls inside
            ' panels are not visited.
            For Each ctrl As Control In Controls
                ctrl.Tag = ctrl.Name
            Next

            ' In view-only mode the stored status and referrals are shown read-only; the save
            ' button is disabled and Cancel becomes the only way out.
            If IsViewOnly Then
                ' IIf evaluates both branches; -1 is used when the stored status is DBNull.
                cboStatus.SelectedValue = IIf(IsDBNull(mInvestigationRecords.VendorInvestigation(0).InvestigationStatus), -1, mInvestigationRecords.VendorInvestigation(0).InvestigationStatus)
                For Each iRow As dsVendorInvestigationRecords.VendorInvestigationReferralsRow In mInvestigationRecords.VendorInvestigationReferrals
                    ' Selects the first list entry whose ExternalID matches each stored referral.
                    For o = 0 To lstAgencies.Items.Count - 1
                        If lstAgencies.Items(o).ExternalID = iRow.ReferredTo Then
                            lstAgencies.SetSelected(o, True)
                            Exit For
                        End If
                    Next
                Next

                chkReferred.Checked = mInvestigationRecords.VendorInvestigationReferrals.Count > 0
                cboStatus.Enabled = False
                chkReferred.Enabled = False
                lstAgencies.Enabled = False
                btnClose.Enabled = False
                btnCancel.Text = "Close"
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modally shown form closes it.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim s As String = ""
        Dim mReferral As dsVendorInvestigationRecords.VendorInvestigationReferralsRow

        Try

            ' When the user declines to continue without the criteria, DialogResult No ends the
            ' dialog without saving.
            If Not VerifyCriteria() Then
                Me.DialogResult = System.Windows.Forms.DialogResult.No
                Exit Sub
            End If

            ' Throws a verification exception when required entries are missing; the Catch below
            ' reports it and the dialog stays open.
            Me.VerifyFormEntries()

            ' The occurrence is saved before the investigation, so a failure after this point
            ' leaves the occurrence saved but the investigation unchanged.
            mOccurence = ServiceAgents.Instance.VendorServicesAgent.SaveOccurence(mOccurence, mParentId, True)

            ' Accepting pending changes first means the DiffGram written below records only the
            ' status, referral flag and new referral rows as changes.
            If mInvestigationRecords.HasChanges Then
                mInvestigationRecords.AcceptChanges()
            End If

            mInvestigationRecords.VendorInvestigation(0).InvestigationStatus = cboStatus.SelectedValue
            mInvestigationRecords.VendorInvestigation(0).ReferredOut = If(chkReferred.Checked, "Y", "N")
            ' When the box is unchecked the upper bound is 0 - 1, so no rows are added; with three
            ' agencies selected iIndex runs 0 to 2, adding three rows.
            For iIndex As Integer = 0 To If(chkReferred.Checked, lstAgencies.SelectedIndices.Count, 0) - 1
                mReferral = mInvestigationRecords.VendorInvestigationReferrals.NewVendorInvestigationReferralsRow
                mReferral.VendorInvestigationID = mParentId
                mReferral.ReferredTo = lstAgencies.SelectedItems(iIndex).ExternalID
                mInvestigationRecords.VendorInvestigationReferrals.Rows.Add(mReferral)
            Next
            Dim sw As New System.IO.StringWriter
            ' DiffGram mode keeps row states, so the service can tell modified and added rows
            ' apart.
            mInvestigationRecords.WriteXml(sw, System.Data.XmlWriteMode.DiffGram)
            s = sw.ToString
            sw.Dispose()

            s = ServiceAgents.ServiceInstance.VendorServices.SaveVendorInvestigation(s)

            Dim DSTranslator As New DataSetTranslator
            DSTranslator.CheckForException(s)
            DSTranslator = Nothing

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Lays out labels in 21-pixel rows; audit-style activities take two rows (Date/description,
    ''' then Staff/result), other activities one. For example, the second audit activity gets index
    ''' 2, so its first row is at 42 and its second at 3 * 21 - 3 = 60; the third other activity
    ''' gets index 2 at 42.
    ''' </summary>
    Private Sub AddActivitiesToForm()
        Dim yPos As Integer = 0
        Dim yPos2 As Integer = 0

        Dim targetPanel As Panel
        Dim index As Integer

        For Each currentActivity As Activity In Activities
            If currentActivity.IsOtherActivity Then
                targetPanel = pnlOtherActivities
                index = yPos2
                yPos2 += 1
            Else
                targetPanel = pnlAudits
                index = yPos
                yPos += 2
            End If

            targetPanel.Controls.Add(New Label() With {.Text = "Date", .Width = 36, .Height = 19, .Top = index * 21, .Left = 4})
            targetPanel.Controls.Add(New Label() With {.Text = currentActivity.ActivityDate.ToShortDateString, .Width = 105, .Height = 19, .Top = index * 21, .Left = 45})
            targetPanel.Controls.Add(New Label() With {.Text = currentActivity.Description, .Width = 192, .Height = 19, .Top = index * 21, .Left = 156})
            ' Other activities have no staff or result, so their second row is skipped.
            If currentActivity.IsOtherActivity Then
                Continue For
            End If

            targetPanel.Controls.Add(New Label() With {.Text = "Staff", .Width = 36, .Height = 19, .Top = (index + 1) * 21 - 3, .Left = 4})
            targetPanel.Controls.Add(New Label() With {.Text = currentActivity.Staff, .Width = 105, .Height = 19, .Top = (index + 1) * 21 - 3, .Left = 45})
            targetPanel.Controls.Add(New Label() With {.Text = currentActivity.Result, .Width = 192, .Height = 19, .Top = (index + 1) * 21 - 3, .Left = 156})

        Next

    End Sub

    ''' <summary>
    ''' Binds two lookups from local reference data, each filtered by category and Active = "Y",
    ''' showing Description and using ExternalId as the value.
    ''' </summary>
    Private Sub LoadRefData()

        Dim mLRD As New LocalReferenceData
        Dim ReferenceList As New ReferenceDictionaryItems
        Dim mFilters As New DRALENIA.BPDS.DataAccess.Filters

        mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "VNDCOMPINVESTSTATUS"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Active", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        mLRD.GetData(LocalReferenceData.TableEnum.ReferenceDictionary, Mapping.ReferenceDictionaryItemMapping.GetMappings, ReferenceList, mFilters, False)
        Me.cboStatus.DisplayMember = "Description"
        Me.cboStatus.ValueMember = "ExternalId"
        Me.cboStatus.DataSource = ReferenceList
        ' Starts with no selection, so VerifyFormEntries can detect that no status was chosen.
        Me.cboStatus.SelectedIndex = -1

        mFilters.Clear()
        ' A fresh list keeps the agency list from sharing the status combo's data source.
        ReferenceList = New ReferenceDictionaryItems
        mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "VNDREFERTOOTHERORG"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Active", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        mLRD.GetData(LocalReferenceData.TableEnum.ReferenceDictionary, Mapping.ReferenceDictionaryItemMapping.GetMappings, ReferenceList, mFilters, False)
        Me.lstAgencies.DisplayMember = "Description"
        Me.lstAgencies.ValueMember = "ExternalId"
        Me.lstAgencies.DataSource = ReferenceList
        Me.lstAgencies.SelectedIndex = -1
        ' Agencies stay disabled until the referral box is ticked.
        Me.lstAgencies.Enabled = chkReferred.Checked

    End Sub

    ''' <summary>
    ''' Criteria count as met when any audit was completed, more than one compliance buy was
    ''' returned, any violation was recorded, the vendor is terminated, or the selected status value
    ''' is 1; otherwise the user is asked whether to continue anyway.
    ''' </summary>
    Private Function VerifyCriteria() As Boolean

        Dim r = False

        If mInventoryAuditCompleteCount > 0 Then r = True
        If mComplianceBuyReturnedCount > 1 Then r = True
        If mComplianceBuyViolationCount > 0 Then r = True
        If mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Terminated Then r = True
        If cboStatus.SelectedIndex >= 0 AndAlso cboStatus.SelectedValue = 1 Then r = True

        If r Then Return r
        If MessageBox.Show("Criteria to log a Finish Compliance Investigation have not been recorded. Do you want to continue?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False

        End If
    End Function

    Private Sub chkReferred_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReferred.CheckedChanged
        lstAgencies.Enabled = chkReferred.Checked
    End Sub

    ''' <summary>
    ''' Gathers every problem into one rule list, including any unexpected exception message, and
    ''' throws them together from Finally; with no problems it clears the field highlights instead.
    ''' </summary>
    Private Sub VerifyFormEntries()
        Dim mRules As New Rules
        Try
            If cboStatus.SelectedIndex = -1 Then
                mRules.Add(Rule.LevelTypeEnum.Error, "A selection is required for the Investigation Status.", "", cboStatus.Name)
            End If

            If chkReferred.Checked AndAlso lstAgencies.SelectedItems.Count = 0 Then
                mRules.Add(Rule.LevelTypeEnum.Error, "A selection is required when " & chkReferred.Text & " is checked.", "", lstAgencies.Name)
            End If

        Catch ex As Exception
            mRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If mRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRules)
            Else
                Me.ClearHalo()
            End If
            mRules = Nothing
        End Try
    End Sub
End Class
