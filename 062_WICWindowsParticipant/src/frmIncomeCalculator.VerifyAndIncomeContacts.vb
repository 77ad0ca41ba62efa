' Sets up the current-income grid, checks the form's input, and loads a household's income and
' adjunctive eligibility contacts into the form. SetDefaultValues drives loading: it creates
' mIncomeItems, adds the grid columns, gathers every household member's income contacts, and may
' make a contact saved today the current one. It then binds that contact's items to the grid and
' hands all contacts to CtlIncomeHistory. Verify is run on its own and reports all problems at
' once by throwing a FormVerificationException. The adjunctive eligibility code expects each
' checkbox in pnlAdjunctiveEligibility to sit just before its ComboBox in the panel's Controls
' collection, with the ComboBox Tag holding the eligibility id.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Utilities

Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Constants"

#End Region

#Region "Class Variables"

#End Region

#Region "Class Properties"
#End Region


    Private Sub AddIncomeColumnsToDataGrid()

        ' The DataGrid applies a table style only when its MappingName matches the name of the
        ' bound table, so "IncomeItems" must match the table the grid is bound to.
        Dim ts As DataGridTableStyle = New DataGridTableStyle()
        ts.RowHeadersVisible = False
        ts.MappingName = "IncomeItems"


        GuiUtils.AddColumnToTableStyle(ts, FrequencyMappingColumn, _
            FrequencyHeaderColumn, FrequencyHeaderColumnWidth, "", HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(ts, "Description", "Description", _
            DescriptionHeaderColumnWidth, "", HorizontalAlignment.Left, False)

        ' The view frequency only changes the amount column's header: 1 shows yearly and 52 shows
        ' weekly. Any other value keeps the default header, and the total label keeps whatever
        ' text it already has.
        If BusinessRules.GetIncomeViewFrequency = 1 Then
            GuiUtils.AddColumnToTableStyle(ts, AmountPerMonthMappingColumn, "Amount per Year", _
                AmountPerMonthHeaderColumnWidth, "", HorizontalAlignment.Left, False)
            lblTotalAmoutPerMonthText.Text = "Total Amount per Year"
        ElseIf BusinessRules.GetIncomeViewFrequency = 52 Then
            GuiUtils.AddColumnToTableStyle(ts, AmountPerMonthMappingColumn, "Amount per Week", _
                AmountPerMonthHeaderColumnWidth, "", HorizontalAlignment.Left, False)
            lblTotalAmoutPerMonthText.Text = "Total Amount per Week"
        Else
            GuiUtils.AddColumnToTableStyle(ts, AmountPerMonthMappingColumn, AmountPerMonthHeaderColumn, _
                AmountPerMonthHeaderColumnWidth, "", HorizontalAlignment.Left, False)
        End If
        dgCurrentIncome.TableStyles.Add(ts)

        dgCurrentIncome.AllowSorting = True

    End Sub

    Private Sub Verify()

        Try

            ' Rules from an earlier call are cleared first so that only this pass's problems are
            ' reported.
            mBrokenRules.Clear()
            ClearHalo()
            mResourceManager = New WIC.Common.ResourceManager

            ' IsNumeric guards the CInt calls below, so text such as "abc" gives the label-based
            ' message instead of a conversion error. "0" passes this check but fails the range
            ' check and gives message 10050.
            If Not IsNumeric(txtHouseHoldSize.Text.Trim) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, _
                    mResourceManager.GetString(10032D).Replace("{Control Label}", lblHouseholdSize.Text), "", HouseholdSize)

            ElseIf Not (CInt(txtHouseHoldSize.Text.Trim) >= 1 And CInt(txtHouseHoldSize.Text.Trim) <= MaximumHouseHoldSize) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, _
                                   mResourceManager.GetString(10050D), "", HouseholdSize)

            End If


            'Must enter at least one by down something..
            If Not AdjunctivelyEligible And chkPendingProofOfIncome.Checked = False Then
                ' An empty grid means no income was entered. The check is skipped when the member
                ' is adjunctively eligible or proof of income is marked pending.
                If Me.dgCurrentIncome.VisibleRowCount = 0 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, _
                               mResourceManager.GetString(10051D), "", IncomeInformation)
                End If
            End If

            Dim chk As CheckBox
            Dim txt As ComboBox
            For Each ct As Control In pnlAdjunctiveEligibility.Controls
                ' Only visible, enabled ComboBoxes are checked, since the type is compared with
                ' that of cboAdjEligProof1.
                If ct.Visible AndAlso ct.Enabled AndAlso ct.GetType Is cboAdjEligProof1.GetType Then
                    'txt is later used to get the tag. Do not remove or replace with ct
                    txt = CType(ct, ComboBox)
                    ' The control just before the ComboBox in the panel is taken to be its
                    ' checkbox. That checkbox supplies both the checked state and the label text
                    ' used in the message.
                    chk = CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(txt) - 1), CheckBox)
                    If chk.Visible AndAlso chk.Enabled Then
                        If txt.Text = String.Empty AndAlso chk.Checked Then
                            Dim s As String = CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(txt) - 1), CheckBox).Text
                            mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, _
                                        mResourceManager.GetString(10041D).Replace("{Control Label}", s), "", _
                                         CStr(txt.Tag))

                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' Unexpected errors become a broken rule, so the Finally block reports them in the
            ' same exception as the validation failures.
            mBrokenRules.Add(Rule.LevelTypeEnum.ErrorLevel, ex.Message, "", "")
        Finally
            If mResourceManager IsNot Nothing Then mResourceManager = Nothing
            ' Throwing from Finally means any rule at all, including a caught exception, ends the
            ' call with a FormVerificationException. A clean pass simply returns.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try


    End Sub

    Private Sub ClearDataGrid()
        ' Clearing the DataSource unbinds the grid, and Refresh redraws it empty.
        dgCurrentIncome.DataSource = Nothing
        dgCurrentIncome.Refresh()
    End Sub

    Private Sub SetDefaultValues()

        Dim allIncomeContacts As New IncomeContacts
        Dim IsCurIncomeFound As Boolean = False
        Dim IsMostRecentSCAIncomeFound As Boolean = False
        Dim memberIncomeContacts As IncomeContacts

        Try

            ' A fresh item list is created first, so later code always has a non-null mIncomeItems
            ' even when no member is loaded.
            mIncomeItems = New IncomeItems
            AddIncomeColumnsToDataGrid()

            'Get everyones income - they may have earned dollars
            If Me.Member IsNot Nothing Then

                Dim householdMembers As Members = Instance.ParticipantServicesAgent().GetHouseholdMembers(Me.Member.HouseholdId)
                ' Members are sorted by first name, so their contacts are added to the combined
                ' list in that order.
                householdMembers.Sort("FirstName", SortDirection.ASC)

                For Each householdMember As Member In householdMembers

                    memberIncomeContacts = _
                      Instance.ParticipantServicesAgent().GetMemberIncomeContacts(householdMember.StateWicId)


                    'Does the member have income information?
                    'if yes get it from incomecontacts & assign it to current income control
                    If Me.CurrentIncomeContact IsNot Nothing AndAlso memberIncomeContacts IsNot Nothing _
                    AndAlso memberIncomeContacts.GetMostRecentIncomeContact IsNot Nothing Then

                        'if member has an income contact -
                        'sc/sca created current income entry
                        If Not DateDiff(DateInterval.Day, memberIncomeContacts.GetMostRecentIncomeContact.ScreenDate, Now) = 0 _
                             And CurrentIncomeContact.StateWicId = householdMember.StateWicId Then

                            memberIncomeContacts.Add(CurrentIncomeContact)
                            IsCurIncomeFound = True

                            'sca came in later in the day & saved the information - so the current Income contact is from the database
                        ElseIf DateDiff(DateInterval.Day, memberIncomeContacts.GetMostRecentIncomeContact.ScreenDate, Now) = 0 _
                            And CurrentIncomeContact.StateWicId = householdMember.StateWicId Then

                            'If the last time the system was open was earlier today
                            IsCurIncomeFound = True
                            mIncomeItems = memberIncomeContacts.GetMostRecentIncomeContact.IncomeItems

                            CurrentIncomeContact = memberIncomeContacts.GetMostRecentIncomeContact
                            ' A saved contact may carry no items, so an empty list is put in place
                            ' to keep the Count check below safe.
                            If mIncomeItems Is Nothing Then
                                mIncomeItems = New IncomeItems
                            End If

                            AssignPreviousIncomeContacts()
                            BindCurrentIncomeGrid()
                        End If

                    End If

                    If memberIncomeContacts IsNot Nothing Then
                        ' Each member's contacts are sorted newest first before being added, so
                        ' the combined list is grouped by member and ordered by date within each
                        ' group.
                        memberIncomeContacts.Sort("ScreenDate", SortDirection.DESC)
                        allIncomeContacts.AddRange(memberIncomeContacts)
                    End If


                Next

                ' This runs when neither branch above matched any member and a current income
                ' contact is set.
                If Not IsCurIncomeFound AndAlso CurrentIncomeContact IsNot Nothing Then
                    ' This fallback finds the owner of the current contact, fetches that member's
                    ' contacts again, and adds the current contact to them. This can happen, for
                    ' example, when that member has no saved income contact.
                    For Each householdMember As Member In householdMembers

                        If CurrentIncomeContact.StateWicId = householdMember.StateWicId Then

                            memberIncomeContacts = _
                                                      Instance.ParticipantServicesAgent().GetMemberIncomeContacts(householdMember.StateWicId)
                            If memberIncomeContacts IsNot Nothing Then
                                memberIncomeContacts.Add(Me.CurrentIncomeContact)
                                memberIncomeContacts.Sort("ScreenDate", SortDirection.DESC)
                                allIncomeContacts.AddRange(memberIncomeContacts)


                                ' mIncomeContacts is set only in this fallback path.
                                mIncomeContacts = allIncomeContacts
                            End If
                        End If
                    Next
                End If
                'load previous income - all income contacts.

                CtlIncomeHistory.HouseholdMembers = householdMembers
                ' The history control gets the combined list of every member's contacts, not just
                ' the current member's.
                CtlIncomeHistory.IncomeContacts = allIncomeContacts

                CtlIncomeHistory.CurrentIncomeContact = Me.CurrentIncomeContact
                CtlIncomeHistory.BindPreviousIncomeContacts()
                CtlIncomeHistory.IsEnabled = True

            End If

            ' Edit and Delete are available only when the current contact has at least one income
            ' item.
            If mIncomeItems.Count = 0 Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            Else
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing these locals only drops the variables; CtlIncomeHistory keeps the
            ' collection it was given.
            memberIncomeContacts = Nothing
            allIncomeContacts = Nothing
        End Try

    End Sub

    Private Function GetCheckBoxForAdjunctiveID(ByVal AdjunctiveID As Integer) As CheckBox
        Dim ct As CheckBox = Nothing
        For Each c As Control In pnlAdjunctiveEligibility.Controls
            ' A visible checkbox matches when the ComboBox right after it has a numeric Tag equal
            ' to the wanted id. The method returns Nothing when no checkbox matches.
            If c.GetType.ToString = "System.Windows.Forms.CheckBox" AndAlso _
                    (c.Visible And _
                            IsNumeric(CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(c) + 1), ComboBox).Tag)) Then
                ' The Tag is converted to Integer, so a Tag of "3" matches an AdjunctiveID of 3.
                Dim adjID As Integer = CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(c) + 1), ComboBox).Tag
                If adjID = AdjunctiveID Then
                    ct = CType(c, CheckBox)
                    Exit For
                End If
            End If
        Next
        Return ct
    End Function

    Private Function GetComboBoxForAdjunctiveID(ByVal AdjunctiveID As Integer) As ComboBox
        Dim cbo As ComboBox = Nothing
        For Each c As Control In pnlAdjunctiveEligibility.Controls
            ' A visible ComboBox matches when its own Tag is numeric and equals the id, and the
            ' first match wins. The method returns Nothing when no ComboBox matches.
            If c.GetType.ToString = "System.Windows.Forms.ComboBox" AndAlso _
                    (c.Visible And _
                            IsNumeric(CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(c)), ComboBox).Tag)) Then
                Dim adjID As Integer = CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(c)), ComboBox).Tag
                If adjID = AdjunctiveID Then
                    cbo = CType(c, ComboBox)
                    Exit For
                End If
            End If
        Next
        Return cbo
    End Function


    ''' <summary>
    ''' Fills the adjunctive eligibility part of the form from mCurrentIncomeContact: the
    ''' pending-proof flag, that day's adjunctive contacts for the member, and the option values.
    ''' </summary>
    Private Sub AssignPreviousIncomeContacts(Optional ByVal IncludeHouseholdSize As Boolean = True)

        'this for databinding of Adjunctive eligibility info
        chkPendingProofOfIncome.Checked = mCurrentIncomeContact.IsPendingProof
        ' Only the date part of the screen date is passed, so time of day does not affect which
        ' contacts are found.
        mAdjEligContact = LoadPreviousAdjEligContacts(mCurrentIncomeContact.StateWicId, mCurrentIncomeContact.ScreenDate.Date)
        LoadAdjunctiveEligibilityOptionValues(mCurrentIncomeContact.StateWicId, mCurrentIncomeContact.ScreenDate.Date, True, False, False)


        ' A household size of 0 is treated as not recorded and leaves the existing text in place.
        If IncludeHouseholdSize AndAlso mCurrentIncomeContact.HouseholdSize <> 0 Then
            txtHouseHoldSize.Text = mCurrentIncomeContact.HouseholdSize.ToString
        End If

    End Sub
    ''' <summary>
    ''' The adjunctive data source depends on the selected contact's date. A past contact always
    ''' reloads from the service. A contact from today reuses the data already attached to the
    ''' current contact, or loads it and attaches a copy when none is attached yet.
    ''' </summary>
    Private Sub AssignIncomeContacts(ByRef objCurIncomeContact As IncomeContact, _
                                        Optional ByVal IncludeHouseholdSize As Boolean = True)

        chkPendingProofOfIncome.Checked = objCurIncomeContact.IsPendingProof
        If objCurIncomeContact.ScreenDate = Date.Today Then
            If mCurrentIncomeContact.MemberAdjEligibilityContact Is Nothing Then
                ' The short date string is converted back to a Date for the parameter, so only the
                ' day is passed.
                mAdjEligContact = LoadPreviousAdjEligContacts(Me.Member.StateWicId, objCurIncomeContact.ScreenDate.ToShortDateString)
                If (mCurrentIncomeContact.ScreenDate = Date.Today) Then
                    If mCurrentIncomeContact.MemberAdjEligibilityContact Is Nothing Then
                        mCurrentIncomeContact.MemberAdjEligibilityContact = New AdjunctiveEligibilityContact
                    End If
                    ' A copy of the dataset is attached, so later changes to mAdjEligContact do
                    ' not alter the dataset held by the current contact.
                    mCurrentIncomeContact.MemberAdjEligibilityContact.DataSet = mAdjEligContact.DataSet.Copy

                    ' Today's contact also takes the other household adjunctive items currently
                    ' held by the history control.
                    mCurrentIncomeContact.OtherHouseholdAdjContact = CtlIncomeHistory.OtherHouseholdAdjuctiveItems
                End If
            Else
                ' The attached dataset is copied the other way, so the form edits a separate copy
                ' of the current contact's adjunctive data.
                mAdjEligContact.DataSet = mCurrentIncomeContact.MemberAdjEligibilityContact.DataSet.Copy
            End If
        Else
            mAdjEligContact = LoadPreviousAdjEligContacts(objCurIncomeContact.StateWicId, objCurIncomeContact.ScreenDate.ToShortDateString)
        End If

        'If currentIncomeContact is from today, use originalScreenDate to load adjunctive eligibilty
        If objCurIncomeContact.ScreenDate = Date.Today Then
            LoadAdjunctiveEligibilityOptionValues(objCurIncomeContact.StateWicId, CurrentIncomeContact.OriginalScreenDate.ToShortDateString, False, True, False)
        Else
            LoadAdjunctiveEligibilityOptionValues(objCurIncomeContact.StateWicId, objCurIncomeContact.ScreenDate.ToShortDateString, False, False, False)
        End If

        If IncludeHouseholdSize AndAlso objCurIncomeContact.HouseholdSize <> 0 Then
            txtHouseHoldSize.Text = objCurIncomeContact.HouseholdSize.ToString
        End If


    End Sub

    ''' <summary>
    ''' A certification counts as current when it has no termination or ineligible date, covers
    ''' today, and started no later than its effective date. If the service returns Nothing, the
    ''' function falls through and returns the Boolean default, False.
    ''' </summary>
    Private Function IsInCurrentValidCertification(ByVal certificationId As Integer) As Boolean
        Dim cert As Certification
        Try
            cert = Instance.ParticipantServicesAgent().GetCertification(certificationId)
            If cert IsNot Nothing Then
                'If not terminated or ineligible and has dates covering present
                If cert.TerminationDate = Date.MinValue And _
                    cert.IneligibleDate = Date.MinValue And _
                    cert.EndDate >= DateTime.Today And _
                    cert.StartDate <= DateTime.Today And _
                    cert.StartDate <= cert.EffectiveDate Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            cert = Nothing
        End Try
    End Function

    ''' <summary>
    ''' A certification counts as pending when it has no termination, ineligible or end date and has
    ''' started by today. Date.MinValue stands for a date that is not set. A Nothing result returns
    ''' False by default.
    ''' </summary>
    Private Function IsInPendingCertification(ByVal pendingCertificationId As Integer) As Boolean
        Dim cert As Certification
        Try
            cert = Instance.ParticipantServicesAgent().GetCertification(pendingCertificationId)
            If cert IsNot Nothing Then
                'If not terminated or ineligible and has no end date and a start date covering present
                If cert.TerminationDate = Date.MinValue And _
                    cert.IneligibleDate = Date.MinValue And _
                    cert.EndDate = Date.MinValue And _
                    cert.StartDate <= DateTime.Today Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            cert = Nothing
        End Try
    End Function

    Private Sub LoadAdjunctiveEligibilties()
        Try
            ' The lookup dataset is wrapped and stored in mAdjunctiveEligibilty for the form to
            ' use.
            mAdjunctiveEligibilty = New AdjunctiveEligibility(GetAdjunctiveEligibility())

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Function GetAdjunctiveEligibility() As dsAdjunctiveEligibility
        Dim ds As dsAdjunctiveEligibility
        'Local (Static Tables)
        ds = New dsAdjunctiveEligibility
        ds = Instance.ParticipantServicesAgent().GetAdjunctiveEligibility
        ' AcceptChanges marks every loaded row as unchanged, so later change tracking only sees
        ' edits made after loading.
        ds.AcceptChanges()
        Return ds
    End Function

    Private Function LoadPreviousAdjEligContacts(ByVal StateWicID As String, ByVal ScreenDate As Date) As AdjunctiveEligibilityContact
        Try
            Dim ds As New dsAdjEligibilityContact
            ' Date.MinValue means no date filter, so every adjunctive contact for the member is
            ' fetched. Any other date fetches only that day's contacts.
            If ScreenDate = Date.MinValue Then
                ds = Instance.ParticipantServicesAgent().GetAdjEligContactByStateWicID(StateWicID)
            Else
                ds = Instance.ParticipantServicesAgent().GetAdjEligContactByStateWicIDandScreenDate(StateWicID, ScreenDate.Date)
            End If
            ' The dataset from the service is returned wrapped in an AdjunctiveEligibilityContact.
            Dim AdjEligContact As New AdjunctiveEligibilityContact(ds)
            Return AdjEligContact

        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
