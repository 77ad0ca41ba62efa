' Lets the user copy referrals that other household members received today onto the current
' participant. When the form loads, the grid lists today's referrals from every other member of
' the participant's household, skipping any program, organization and referral date combination
' the participant already has or that was already listed, and every row starts checked. On OK, the
' checked rows are re-pointed to the participant, grouped by referral date, and saved together
' with the participant's own referrals created today, with one save call per date. Participant
' must be set before the form loads, and on success the copied items are appended to the
' participant's referral list.
Imports DRALENIA.BPDS.DataAccess

Public Class frmCopyReferrals

    #Region "Class Level Variables"

    Private mParticipant As WIC.Participant.Participant
    Private mReferralContactListItems As WIC.Participant.ReferralContactListItems
    ''' <summary>
    ''' Referral dates already saved while this form is open, kept across OK clicks so a second
    ''' click never saves the same date's group again.
    ''' </summary>
    Private mSavedDates As New ArrayList

    #End Region

    #Region "Constructors"

    #End Region

    #Region "Properties"

    ''' <summary>
    ''' Must be assigned before the form loads, because BuildDataGrid reads the participant's
    ''' household and referral list.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' BuildDataGrid replaces this list with a new one on load, so any value set before loading is
    ''' discarded.
    ''' </summary>
    Public Property ReferralContactListItems() As WIC.Participant.ReferralContactListItems
        Get
            Return mReferralContactListItems
        End Get
        Set(ByVal Value As WIC.Participant.ReferralContactListItems)
            mReferralContactListItems = Value
        End Set
    End Property

    #End Region

    #Region "Methods"

    Private Sub frmCopyReferrals_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BuildDataGrid()

    End Sub

    ''' <summary>
    ''' Builds one combined list from the participant's own referrals created today plus the checked
    ''' grid rows, then saves it in groups by referral date.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            Dim lContainsAtLeastOne As Boolean
            Dim lCopyReferrals As WIC.Participant.ReferralContactListItems
            Dim lDates As New ArrayList
            Dim lAddedItems As New ArrayList
            Dim lReferralContacts As WIC.Participant.ReferralContactListItems
            Dim lReferralContactListItem As WIC.Participant.ReferralContactListItem

            lCopyReferrals = New WIC.Participant.ReferralContactListItems
            lReferralContacts = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetReferralContacts(mParticipant.StateWicId)

            ' Comparing short date strings matches on the calendar day only, so a referral created
            ' at 9:15 today matches Today, which is midnight.
            For Each lReferralContactListItem In lReferralContacts
                If lReferralContactListItem.CreateDate.ToShortDateString = Today.ToShortDateString Then
                    CopyObjectAsNew(lReferralContactListItem)
                    ' CopyObjectAsNew has just cleared every original value, so this step puts the
                    ' current keys back as the originals for the participant's own existing
                    ' records.
                    WIC.Common.modDBHelper.CopyCurrentKeysToOriginalKeys(lReferralContactListItem)
                    lCopyReferrals.Add(lReferralContactListItem)
                End If
            Next

            lContainsAtLeastOne = False

            ' Rows are never null-valued in practice because BuildDataGrid checks every row, but a
            ' cell the user has not touched is still guarded against Nothing.
            For Each lGridRow As DataGridViewRow In dgvReferrals.Rows
                If Not lGridRow.Cells(0).Value Is Nothing Then
                    If lGridRow.Cells(0).Value = True Then
                        ' Distinct referral dates are collected so that each date group is saved
                        ' once; for checked rows dated D1, D2 and D1, lDates ends up holding D1
                        ' and D2.
                        If Not lDates.Contains(DirectCast(lGridRow.DataBoundItem, WIC.Participant.ReferralContactListItem).ReferralDate) Then
                            lDates.Add(DirectCast(lGridRow.DataBoundItem, WIC.Participant.ReferralContactListItem).ReferralDate)
                        End If
                        With DirectCast(lGridRow.DataBoundItem, WIC.Participant.ReferralContactListItem)
                            ' The copied referral is reassigned to the current participant before
                            ' it is saved.
                            .StateWicId = mParticipant.StateWicId
                            lAddedItems.Add(lGridRow.DataBoundItem)
                            lCopyReferrals.Add(lGridRow.DataBoundItem)
                            lContainsAtLeastOne = True
                        End With
                    End If
                End If
            Next

            ' With nothing checked, no save happens and DialogResult stays unset, so the user is
            ' sent back to the first checkbox.
            If Not lContainsAtLeastOne Then
                MsgBox("At least one referral must be included.", MsgBoxStyle.Exclamation, Me.Text)

                dgvReferrals.ClearSelection()
                If dgvReferrals.Rows.Count > 0 Then dgvReferrals.Rows(0).Cells(0).Selected = True
                dgvReferrals.Focus()
            Else
                ' Sorting makes the per-date saves happen in ascending date order.
                lDates.Sort()

                For Each lDate As Date In lDates
                    Dim lFilters As Filters

                    lFilters = New Filters

                    lFilters.Add(New Filter("ReferralDate", OperatorType.Equal, lDate), ComparerType.[And])

                    ' Each save receives every item in the combined list with that referral date,
                    ' including the participant's own referrals from today.
                    If Not mSavedDates.Contains(lDate) Then
                        WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveReferralContacts(lCopyReferrals.Search(lFilters))
                        mSavedDates.Add(lDate)
                    End If
                Next

                ' Only the newly copied items are added to the participant in memory, after all
                ' saves have finished without an exception.
                For Each lItem As Object In lAddedItems
                    mParticipant.ReferralContactListItems.Add(lItem)
                Next

                ' Setting DialogResult to OK closes the form when it is shown modally.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs on load; it defines the columns, gathers the other members' referrals created today,
    ''' and binds them with every row checked.
    ''' </summary>
    Private Sub BuildDataGrid()

        Dim lCheckBoxColumn As New DataGridViewCheckBoxColumn
        Dim lTextBoxColumn As New DataGridViewTextBoxColumn
        Dim lProgramIdTextBoxColumn As New DataGridViewTextBoxColumn
        Dim lOrganizationIdTextBoxColumn As New DataGridViewTextBoxColumn

        lCheckBoxColumn.HeaderText = "Include"
        lCheckBoxColumn.Width = 46
        lCheckBoxColumn.Resizable = DataGridViewTriState.False
        lCheckBoxColumn.ReadOnly = False

        lTextBoxColumn.HeaderText = "Name"
        lTextBoxColumn.Width = 490
        lTextBoxColumn.Resizable = DataGridViewTriState.False
        lTextBoxColumn.ReadOnly = True

        ' Hidden columns carry ProgramId and OrganizationId through the binding without showing
        ' them.
        lProgramIdTextBoxColumn.Visible = False
        lOrganizationIdTextBoxColumn.Visible = False

        lProgramIdTextBoxColumn.DataPropertyName = "ProgramId"
        lOrganizationIdTextBoxColumn.DataPropertyName = "OrganizationId"

        dgvReferrals.Columns.Add(lCheckBoxColumn)
        dgvReferrals.Columns.Add(lTextBoxColumn)
        dgvReferrals.Columns.Add(lProgramIdTextBoxColumn)
        dgvReferrals.Columns.Add(lOrganizationIdTextBoxColumn)
        dgvReferrals.AllowUserToAddRows = False
        dgvReferrals.RowHeadersVisible = False
        ' Automatic column generation is turned off before DataSource is set, so only the four
        ' columns defined here appear.
        dgvReferrals.AutoGenerateColumns = False

        'Get the household members
        mReferralContactListItems = New WIC.Participant.ReferralContactListItems

        Dim lHouseholdMembers As WIC.Participant.Members = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetHouseholdMembers(mParticipant.Household.HouseholdId)

        For Each lHouseholdMember As WIC.Participant.Member In lHouseholdMembers
            ' The participant is skipped, so only other household members' referrals are offered.
            If lHouseholdMember.StateWicId <> mParticipant.StateWicId Then
                Dim lRefByMember As WIC.Participant.ReferralContactListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetReferralContacts(lHouseholdMember.StateWicId)

                For Each lReferralContactListItem As WIC.Participant.ReferralContactListItem In lRefByMember
                    If lReferralContactListItem.CreateDate.ToShortDateString = Today.ToShortDateString Then
                        Dim lFilters As Filters

                        lFilters = New Filters
                        With lReferralContactListItem
                            ' Program, organization and referral date together decide whether a
                            ' referral is a duplicate.
                            lFilters.Add(New Filter("ProgramId", OperatorType.Equal, .ProgramId), ComparerType.[And])
                            lFilters.Add(New Filter("OrganizationId", OperatorType.Equal, .OrganizationId), ComparerType.[And])
                            lFilters.Add(New Filter("ReferralDate", OperatorType.Equal, .ReferralDate), ComparerType.[And])
                        End With
                        ' A referral is skipped if the participant already has that combination or
                        ' an earlier member's referral with it is already listed.
                        If mParticipant.ReferralContactListItems.Search(lFilters).Count = 0 AndAlso mReferralContactListItems.Search(lFilters).Count = 0 Then
                            CopyObjectAsNew(lReferralContactListItem)
                            mReferralContactListItems.Add(lReferralContactListItem)
                        End If
                    End If
                Next
            End If
        Next

        ' Two sorts run in turn, first on program name and then on organization name.
        mReferralContactListItems.Sort("ProgramName", SortDirection.Ascending)
        mReferralContactListItems.Sort("OrganizationName", SortDirection.Ascending)

        dgvReferrals.DataSource = mReferralContactListItems

        ' Rows are filled after binding; the Name cell shows "Organization - Program" with both
        ' names trimmed, and the checkbox is set to True.
        For Each lRow As DataGridViewRow In dgvReferrals.Rows
            lRow.Cells(0).Value = True
            lRow.Cells(1).Value = DirectCast(lRow.DataBoundItem, WIC.Participant.ReferralContactListItem).OrganizationName.Trim & " - " & DirectCast(lRow.DataBoundItem, WIC.Participant.ReferralContactListItem).ProgramName.Trim
        Next

    End Sub

    ''' <summary>
    ''' Sets OriginalValue to Nothing on every field of the object, so it no longer carries the
    ''' values it was loaded with.
    ''' </summary>
    Private Shared Sub CopyObjectAsNew(ByRef bo As DRALENIA.BPDS.BusinessObject)

        For lPos As Integer = 0 To bo.FieldValues.Count - 1
            bo.FieldValues(lPos).OriginalValue = Nothing
        Next

    End Sub

    #End Region

End Class
