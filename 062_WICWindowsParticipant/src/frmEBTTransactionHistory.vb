' Shows a household's EBT transactions between two dates and lets the user open the details of one
' summarised transaction. On load the form reloads the household and member, fills the primary
' cardholder label, defaults the range to the last month and caches the category and UPC data that
' the detail form needs. Search fetches the history, drops some transaction codes, collapses rows
' that share a summary key and binds the result to the grid. The radio buttons then hide or show
' redemption rows. The two date handlers keep the start date no later than the end date and keep
' the two dates within one month of each other.
Imports WIC.Common
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.ServiceAgents
Imports WIC.FoodInstruments
Imports WIC.Participant

Public Class frmEBTTransactionHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' The load step replaces this participant's Household and Member with fresh copies from the
    ''' service, so later code reads the reloaded data.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Filled only by a search; until then it is Nothing and is passed to the detail form as it
    ''' stands.
    ''' </summary>
    Private mTransactionHistory As EBTTransactionHistory
    ''' <summary>
    ''' Stays False while the load handler sets the default dates, so the ValueChanged handlers skip
    ''' the required-field check during setup.
    ''' </summary>
    Private mFormLoaded As Boolean = False
    Private mFoodDS As WIC.FoodInstruments.dsFoodInstruments = Nothing
    Private mUPCs As WIC.FoodInstruments.UPCs
    ''' <summary>
    ''' Read once when the form is created; these two values go into every history request.
    ''' </summary>
    Private mUsrAgencyID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember().Location.AgencyId
    Private mUsrClinicID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember().Location.ClinicId

    Public Sub New(ByVal participant As WIC.Participant.Participant)
        MyBase.New()
        InitializeComponent()

        mParticipant = participant

    End Sub

    Private Sub frmEBTTransactionHistory_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim _resourceMgr As New ResourceManager()

        ' The inner Try closes the form on any load failure, and the outer Finally restores the
        ' cursor on either path.
        Me.Cursor = Cursors.WaitCursor
        Try
            Try
                'set the help provider file name
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

                'set the control options to use the help provider
                Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
                Me.HelpProvider1.SetHelpKeyword(Me, "500700")

                Me.Icon = _resourceMgr.GetIcon(4001)

                Me.Text = "EBT Transaction History"

                Me.lblHHID.Text = mParticipant.Household.HouseholdId

                uccEndDate.Value = Now().Date
                ' Setting the start date here fires its ValueChanged handler, but the dates are
                ' exactly one month apart, so neither date is adjusted.
                uccStartDate.Value = Now().Date.AddMonths(-1)

                ' Must run before the lookups below, because it reloads the household whose id the
                ' search later reads through lblHHID.
                PopulatePrimaryCardHolder()

                mFoodDS = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetEbtCatSubcatDataset(False)
                mUPCs = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetAllMappedUPCs()

                dgvTransactions.AutoGenerateColumns = False

                mFormLoaded = True

            Catch ex As Exception
                sender.HandleException(ex, Me.Text)
                Me.Close()
                ' A modeless form is disposed here; a modal one is left for its caller to dispose.
                If Not Me.Modal Then Me.Dispose()
            End Try

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub dgvTransactions_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvTransactions.DoubleClick
        Try
            ' Tying the double-click to the button's Enabled state means it follows the same rule
            ' that a current row must exist.
            If btnViewDetails.Enabled Then ShowDetails()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvTransactions_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvTransactions.SelectionChanged
        btnViewDetails.Enabled = (Not IsNothing(dgvTransactions.CurrentRow))
    End Sub

    Private Sub btnViewDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnViewDetails.Click
        Try
            ShowDetails()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub uccStartDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uccStartDate.ValueChanged
        Try

            If mFormLoaded Then
                ' After load, an empty or invalid start date records a required-field rule and
                ' jumps to the error check, skipping the range adjustment.
                If IsDBNull(Me.uccStartDate.Value) OrElse WIC.Common.Utilities.IsDate(Me.uccStartDate.Value) = False Then
                    Me.uccStartDate.Focus()
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFldErrorEnum, Me.uccStartDate.Tag.ToString, "", "", "Start Date")
                    GoTo CheckErrors
                End If
            End If

            If Not IsDBNull(Me.uccStartDate.Value) AndAlso _
               Not IsDBNull(Me.uccEndDate.Value) AndAlso _
               WIC.Common.Utilities.IsDate(Me.uccEndDate.Value) = True Then

                Dim startDate As DateTime = uccStartDate.Value
                Dim endDate As DateTime = uccEndDate.Value

                ' Example: end Mar 1 and start set to Mar 5 gives a new start of Feb 1 and records
                ' a date-relationship rule. The handler is detached around the write so that the
                ' write does not run this handler again.
                If uccStartDate.Value > uccEndDate.Value Then
                    Try
                        RemoveHandler uccStartDate.ValueChanged, AddressOf uccStartDate_ValueChanged
                        uccStartDate.Value = endDate.AddMonths(-1)
                    Finally
                        AddHandler uccStartDate.ValueChanged, AddressOf uccStartDate_ValueChanged
                    End Try
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.DateRelationshipErrorEnum, Me.uccStartDate.Tag.ToString, "", "", "")

                Else

                    'adjust end date / start date so they are within a month of each other
                    If startDate < endDate.AddMonths(-1) Then
                        Try
                            RemoveHandler uccEndDate.ValueChanged, AddressOf uccEndDate_ValueChanged
                            uccEndDate.Value = startDate.AddMonths(1)
                        Finally
                            AddHandler uccEndDate.ValueChanged, AddressOf uccEndDate_ValueChanged
                        End Try
                    End If

                End If

            End If
CheckErrors:
            ' Any rule recorded above is thrown as a FormVerificationException and reported by
            ' HandleException; otherwise the highlights are cleared. In both cases the grid is not
            ' reloaded, so the selection is dropped until the next search.
            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
            ClearHalo()
            dgvTransactions.ClearSelection()
            btnViewDetails.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub uccEndDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uccEndDate.ValueChanged
        Try
            If mFormLoaded Then
                If IsDBNull(Me.uccEndDate.Value) OrElse WIC.Common.Utilities.IsDate(Me.uccEndDate.Value) = False Then
                    Me.uccEndDate.Focus()
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFldErrorEnum, Me.uccEndDate.Tag.ToString, "", "", "End Date")
                    GoTo CheckErrors
                End If
            End If

            If Not IsDBNull(Me.uccStartDate.Value) AndAlso _
                WIC.Common.Utilities.IsDate(Me.uccStartDate.Value) = True Then

                Dim startDate As DateTime = uccStartDate.Value
                Dim endDate As DateTime = uccEndDate.Value

                ' The start date's handler is detached while this handler moves it, so each date
                ' change adjusts at most one other date. Example: start Jan 10 and end set to Jan
                ' 5 gives a new end of Feb 10 and records a rule. Example: end set to Mar 20 gives
                ' a start of Feb 20.
                If uccEndDate.Value < uccStartDate.Value Then
                    Try
                        RemoveHandler uccEndDate.ValueChanged, AddressOf uccEndDate_ValueChanged
                        uccEndDate.Value = startDate.AddMonths(1)
                    Finally
                        AddHandler uccEndDate.ValueChanged, AddressOf uccEndDate_ValueChanged
                    End Try
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.DateRelationshipErrorEnum, Me.uccEndDate.Tag.ToString, "", "", "")

                Else

                    'adjust end date / start date so they are within a month of each other
                    If endDate > startDate.AddMonths(1) Then
                        Try
                            RemoveHandler uccStartDate.ValueChanged, AddressOf uccStartDate_ValueChanged
                            uccStartDate.Value = endDate.AddMonths(-1)
                        Finally
                            AddHandler uccStartDate.ValueChanged, AddressOf uccStartDate_ValueChanged
                        End Try
                    End If

                End If
            End If
CheckErrors:
            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
            ClearHalo()
            dgvTransactions.ClearSelection()
            btnViewDetails.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub ShowDetails()

        Dim row As DataGridViewRow = dgvTransactions.CurrentRow
        If row Is Nothing Then Return

        ' With a DataTable as the grid's source, each bound item is a DataRowView, and its Row is
        ' the summary row built in GetTransactionHistory.
        Dim transactionRow As dsEBTTransactionHistory.TransactionSummaryRow = row.DataBoundItem.row
        Using detailsDisplay As New frmEBTTransactionHistoryDetail(lblHHID.Text, _
                                                                   lblCardHolder.Text, _
                                                                   mTransactionHistory, _
                                                                   mParticipant, _
                                                                   mFoodDS, _
                                                                   transactionRow, _
                                                                   mUPCs)
            ' The detail form is shown modally and disposed when Using ends.
            detailsDisplay.ShowDialog()
        End Using


    End Sub

    Private Sub GetTransactionHistory()

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The query uses the household id shown on the form, the two dates and the staff
            ' member's clinic and agency captured at construction.
            mTransactionHistory = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetEBTTransactionHistory(lblHHID.Text, uccStartDate.Value, uccEndDate.Value, mUsrClinicID, mUsrAgencyID)

            ' Keeps every row except codes 301 and 309 and code 305 rows that are not redemptions.
            ' For example, a 305 row with IsRedemption True is kept, while one with False is
            ' dropped.
            Dim histories = From dt As dsEBTTransactionHistory.TransactionHistoryRow In mTransactionHistory.HistoryDataset.TransactionHistory
                        Where (dt.Field(Of String)("TransactionCode") = "301" OrElse dt.Field(Of String)("TransactionCode") = "309" OrElse (dt.Field(Of String)("TransactionCode") = "305" AndAlso Not dt.Field(Of Boolean)("IsRedemption"))) = False

            Dim sumTable As New dsEBTTransactionHistory.TransactionSummaryDataTable
            Dim keysAdded As New List(Of Integer)

            For Each history In histories
                ' Only the first history row for each summary key becomes a grid row, and later
                ' rows with the same key are skipped.
                Dim summaryKeyHash As Integer = history.GetSummaryKeyHash()

                If Not keysAdded.Contains(summaryKeyHash) Then
                    Dim sumRow As dsEBTTransactionHistory.TransactionSummaryRow = sumTable.Rows.Add()
                    ' Takes the first detail row with the same issuance number, or Nothing if none
                    ' matches. That value is handed to the summary row as it stands.
                    Dim detailRow As dsEBTTransactionHistory.TransactionHistoryDetailsRow = (From d In mTransactionHistory.HistoryDataset.TransactionHistoryDetails
                                                       Where d.IssuanceNumber = history.IssuanceNumber
                                                       Select d).FirstOrDefault

                    sumRow.LoadFromTransactionHistoryRow(history, detailRow)

                    keysAdded.Add(summaryKeyHash)
                End If
            Next

            ' Binding replaces any earlier results, and RefilterGrid must run afterwards to apply
            ' the selected radio button to the new rows.
            dgvTransactions.DataSource = sumTable

            If dgvTransactions.RowCount > 0 Then dgvTransactions.CurrentCell = dgvTransactions.Rows(0).Cells(0)

            ' Called directly to set the button's Enabled state from the new current row.
            dgvTransactions_SelectionChanged(Nothing, Nothing)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub PopulatePrimaryCardHolder()
        Dim ebtCardHolder As String = String.Empty

        mParticipant.Household = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetHousehold(mParticipant.Household.HouseholdId)
        mParticipant.Member = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMember(mParticipant.StateWicId)

        'get the cardholder name based on the ebt cardholder id from the household
        If (Not mParticipant.Household.EbtPrimaryCardholderID Is Nothing AndAlso _
            mParticipant.Household.EbtPrimaryCardholderID.Trim.Length > 0) Then

            ' InStr is a substring test. If the cardholder id contains this participant's id, the
            ' participant's own name is used and no extra lookup is made.
            If InStr(mParticipant.Household.EbtPrimaryCardholderID, mParticipant.StateWicId) > 0 Then
                ebtCardHolder = mParticipant.GetEBTCardholderName()
            Else
                Dim hhMemberId As String = mParticipant.Household.EbtPrimaryCardholderID

                ' Example: an id of "12345_2" becomes "12345", the text before the first
                ' underscore, which is then looked up as another participant.
                If InStr(hhMemberId, "_") > 0 Then
                    hhMemberId = Mid(mParticipant.Household.EbtPrimaryCardholderID, 1, InStr(mParticipant.Household.EbtPrimaryCardholderID, "_") - 1)
                End If
                Dim member As WIC.Participant.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(hhMemberId)

                ebtCardHolder = member.GetEBTCardholderName()
            End If
        End If

        ' The label stays blank when the household has no cardholder id.
        lblCardHolder.Text = ebtCardHolder

    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Try
            ' Only the first invalid date is reported, and no search runs while either date is
            ' invalid.
            If IsDBNull(uccStartDate.Value) OrElse _
                    Not WIC.Common.Utilities.IsDate(uccStartDate.Value()) Then
                uccStartDate.Focus()
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFldErrorEnum, uccStartDate.Tag.ToString, "", "", "Start Date")
            ElseIf IsDBNull(uccEndDate.Value) OrElse _
                    Not WIC.Common.Utilities.IsDate(uccEndDate.Value()) Then
                uccEndDate.Focus()
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFldErrorEnum, uccEndDate.Tag.ToString, "", "", "End Date")

            ElseIf Not mParticipant Is Nothing Then
                GetTransactionHistory()
                RefilterGrid()
            End If

            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
            ClearHalo()
            btnViewDetails.Enabled = (Not IsNothing(dgvTransactions.CurrentRow))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBenefitActivity.CheckedChanged, rbBoth.CheckedChanged, rbRedemptionActivity.CheckedChanged
        Try
            Dim rb As RadioButton = DirectCast(sender, RadioButton)

            ' CheckedChanged fires for the button being unchecked as well, so the grid is
            ' refiltered only once per switch.
            If rb.Checked Then
                RefilterGrid()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub RefilterGrid()
        Dim currentCell As DataGridViewCell = dgvTransactions.CurrentCell

        ' The current cell is cleared first, because a DataGridView refuses to hide the row that
        ' holds its current cell.
        dgvTransactions.CurrentCell = Nothing

        ' Select Case True takes the first checked button. If none is checked, every row keeps its
        ' current visibility.
        Select Case True
            Case rbBenefitActivity.Checked
                For Each r As DataGridViewRow In dgvTransactions.Rows
                    Dim isRedemption As Boolean = CBool(r.Cells("ColRedemption").Value)
                    r.Visible = Not isRedemption
                Next
            Case rbRedemptionActivity.Checked
                For Each r As DataGridViewRow In dgvTransactions.Rows
                    Dim isRedemption As Boolean = CBool(r.Cells("ColRedemption").Value)
                    r.Visible = isRedemption
                Next
            Case rbBoth.Checked
                For Each r As DataGridViewRow In dgvTransactions.Rows
                    r.Visible = True
                Next
        End Select

        ' The old current cell is restored only if its row is still visible. Otherwise there is no
        ' current row, and the button below is disabled.
        If currentCell IsNot Nothing AndAlso currentCell.Visible Then dgvTransactions.CurrentCell = currentCell

        btnViewDetails.Enabled = (Not IsNothing(dgvTransactions.CurrentRow))

    End Sub
End Class
