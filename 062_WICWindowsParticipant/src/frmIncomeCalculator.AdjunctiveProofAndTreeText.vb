' Handles the adjunctive income eligibility proof combo boxes on the income calculator form and
' builds the text shown for the current income in the income history tree. All 25 proof combo
' boxes share one handler, which reads the eligibility id from the combo's Tag and adds or deletes
' a matching row on the current income contact. It then hands the contact to CtlIncomeHistory and
' refreshes its node. The shared state is mCurrentIncomeContact (also reached through
' CurrentIncomeContact). RemoveEventForComboBoxes and AddEventForComboBoxes detach and reattach
' that handler, so combo selections can change without touching contact rows. The other helpers
' stack visible panel controls, map the income view frequency to a suffix, and compose or extend
' the tree node text.
Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Declarations "

#End Region

#Region "Public Interface - Adjunctive Income Eligibility"

    ''' <summary>
    ''' Shared SelectedIndexChanged handler for every proof combo box; each combo's Tag tells the
    ''' handler which adjunctive eligibility entry it edits.
    ''' </summary>
    Private Sub cboAdjEligProof1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboAdjEligProof1.SelectedIndexChanged, cboAdjEligProof2.SelectedIndexChanged, _
                cboAdjEligProof3.SelectedIndexChanged, cboAdjEligProof4.SelectedIndexChanged, _
                cboAdjEligProof5.SelectedIndexChanged, cboAdjEligProof6.SelectedIndexChanged, _
                cboAdjEligProof7.SelectedIndexChanged, cboAdjEligProof8.SelectedIndexChanged, _
                cboAdjEligProof9.SelectedIndexChanged, cboAdjEligProof10.SelectedIndexChanged, _
                cboAdjEligProof11.SelectedIndexChanged, cboAdjEligProof12.SelectedIndexChanged, _
                cboAdjEligProof13.SelectedIndexChanged, cboAdjEligProof14.SelectedIndexChanged, _
                cboAdjEligProof15.SelectedIndexChanged, cboAdjEligProof16.SelectedIndexChanged, _
                cboAdjEligProof17.SelectedIndexChanged, cboAdjEligProof18.SelectedIndexChanged, _
                cboAdjEligProof19.SelectedIndexChanged, cboAdjEligProof20.SelectedIndexChanged, _
                cboAdjEligProof21.SelectedIndexChanged, cboAdjEligProof22.SelectedIndexChanged, _
                cboAdjEligProof23.SelectedIndexChanged, cboAdjEligProof24.SelectedIndexChanged, _
                cboAdjEligProof25.SelectedIndexChanged

        Try
            Dim myComboBox As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)
            Dim adjunctiveElig As WIC.Participant.dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow
            Dim currentAdjunctiveId As Int32

            ' Tag must hold a value convertible to Int32; otherwise CType throws and the Catch
            ' below reports it.
            currentAdjunctiveId = CType(myComboBox.Tag, Int32)
            adjunctiveElig = mAdjunctiveEligibilty.GetAdjunctiveEligibility(currentAdjunctiveId)

            ' An index of -1 means the selection was cleared, so the contact row for this id is
            ' deleted; any real selection adds a row with the combo's SelectedValue as proof code
            ' and the eligibility row's INDIVIDUALONLY flag.
            If myComboBox.SelectedIndex = -1 Then
                AddOrDeleteAdjunctiveItems(currentAdjunctiveId, "", "", True)
            Else
                AddOrDeleteAdjunctiveItems(currentAdjunctiveId, CStr(myComboBox.SelectedValue), adjunctiveElig.INDIVIDUALONLY, False)
            End If

            ' The history control is given the contact before the refresh so its node reflects the
            ' row just added or deleted.
            Me.CtlIncomeHistory.CurrentIncomeContact = Me.CurrentIncomeContact
            Me.CtlIncomeHistory.RefreshCurrentIncomeNode()

        Catch ex As System.Exception
            ' Errors are reported with the form's caption instead of escaping the event.
            HandleException(ex, [Text])
        End Try
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Stacks the visible check boxes and combo boxes of the adjunctive panel into two columns, 28
    ''' pixels apart, starting at the current positions of chkAdjElig1 and cboAdjEligProof1; hidden
    ''' controls keep their position and take no slot.
    ''' </summary>
    Private Sub RearrangeControls()
        Dim ctl As System.Windows.Forms.Control
        Dim currentYLocationOfCheckBox As Integer
        Dim currentYLocationOfComboBox As Integer

        currentYLocationOfCheckBox = Me.chkAdjElig1.Location.Y
        currentYLocationOfComboBox = Me.cboAdjEligProof1.Location.Y

        ' Placement order is the order of the panel's Controls collection, not the numbering in
        ' the control names.
        For Each ctl In Me.pnlAdjunctiveEligibility.Controls
            If ctl.Visible Then
                ' Matching is by runtime type, so any control of the same type as chkAdjElig1 or
                ' cboAdjEligProof1 is moved, not only the numbered ones.
                If ctl.GetType Is Me.chkAdjElig1.GetType Then
                    ctl.Location = New System.Drawing.Point(Me.chkAdjElig1.Location.X, currentYLocationOfCheckBox)
                    ' For example, with a starting Y of 10, the first three visible check boxes
                    ' land at 10, 38 and 66.
                    currentYLocationOfCheckBox = currentYLocationOfCheckBox + 28
                ElseIf ctl.GetType Is Me.cboAdjEligProof1.GetType Then
                    ctl.Location = New System.Drawing.Point(Me.cboAdjEligProof1.Location.X, currentYLocationOfComboBox)
                    currentYLocationOfComboBox = currentYLocationOfComboBox + 28
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds or removes one adjunctive eligibility row on the current income contact, keyed by
    ''' StateWicId, ScreenDate and the adjunctive id; it does nothing when there is no current
    ''' income contact.
    ''' </summary>
    Private Sub AddOrDeleteAdjunctiveItems(ByVal adjunctiveId As Int32, ByVal proofCode As String, ByVal IndividualOnly As String, ByVal IsDeleted As Boolean)
        If Not Me.mCurrentIncomeContact Is Nothing Then
            If Me.mCurrentIncomeContact.MemberAdjEligibilityContact Is Nothing Then
                ' The eligibility contact is created on first use with a new empty dataset so the
                ' add or delete below always has a target.
                Me.mCurrentIncomeContact.MemberAdjEligibilityContact = New WIC.Participant.AdjunctiveEligibilityContact(New WIC.Participant.dsAdjEligibilityContact)
            End If
            If IsDeleted Then
                Me.mCurrentIncomeContact.MemberAdjEligibilityContact.DeleteAdjunctiveEligibilityContactRow(Me.mCurrentIncomeContact.StateWicId, Me.mCurrentIncomeContact.ScreenDate, adjunctiveId)
            Else
                ' The current thread principal's identity name is recorded with each added row.
                Me.mCurrentIncomeContact.MemberAdjEligibilityContact.AddAdjunctiveEligibilityContactRow(Me.mCurrentIncomeContact.StateWicId, Me.mCurrentIncomeContact.ScreenDate, adjunctiveId, proofCode, IndividualOnly, System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Detaches the shared handler from all 25 combo boxes, so programmatic selection changes
    ''' neither add nor delete contact rows until AddEventForComboBoxes runs.
    ''' </summary>
    Private Sub RemoveEventForComboBoxes()
        RemoveHandler Me.cboAdjEligProof1.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof2.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof3.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof4.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof5.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof6.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof7.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof8.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof9.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof10.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof11.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof12.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof13.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof14.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof15.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof16.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof17.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof18.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof19.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof20.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof21.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof22.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof23.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof24.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        RemoveHandler Me.cboAdjEligProof25.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Reattaches the shared handler. The Handles clause already subscribes it once, so each call
    ''' should follow RemoveEventForComboBoxes; otherwise every selection change runs the handler
    ''' one extra time.
    ''' </summary>
    Private Sub AddEventForComboBoxes()
        AddHandler Me.cboAdjEligProof1.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof2.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof3.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof4.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof5.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof6.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof7.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof8.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof9.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof10.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof11.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof12.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof13.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof14.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof15.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof16.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof17.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof18.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof19.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof20.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof21.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof22.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof23.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof24.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
        AddHandler Me.cboAdjEligProof25.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Turns the cached income view frequency, as periods per year, into a display suffix: 52 gives
    ''' "/week", 12 gives "/month", 1 gives "/year", and any other value gives an empty string.
    ''' </summary>
    Private Function GetIncomeFrequencyDescription() As String
        Dim viewFrequency As Integer = WIC.LocalCache.BusinessRules.GetIncomeViewFrequency
        Dim incomeFrequencyToDisplay As String
        Select Case viewFrequency
            Case 52
                incomeFrequencyToDisplay = "/week"
            Case 12
                incomeFrequencyToDisplay = "/month"
            Case 1
                incomeFrequencyToDisplay = "/year"
            Case Else
                incomeFrequencyToDisplay = ""
        End Select

        Return incomeFrequencyToDisplay
    End Function

    ''' <summary>
    ''' Merges proof codes into an existing tree node text. The text is split on semicolons, and the
    ''' new codes are appended after the third part, preceded by " ,  ".
    ''' </summary>
    Private Function BuildProofCode(ByVal proofCodes As String, ByVal nodeText As String) As String
        Dim treeNodeText As String = ""
        Dim existingArray() As String
        Dim i As Int32

        ' When the existing text has no comma, it is discarded and the result is just a space
        ' followed by the codes.
        If nodeText.IndexOf(",") = -1 Then
            treeNodeText = " " & proofCodes
        Else
            existingArray = nodeText.Split(";"c)
            ' With exactly three semicolon parts, the whole trimmed text is kept as is and the
            ' codes are appended.
            If existingArray.Length = 3 Then
                treeNodeText = nodeText.Trim & " ,  " & proofCodes
            Else
                ' Otherwise parts 0 to 2 are rejoined with CommaWithSpace, part 3 is replaced by
                ' the codes, and later parts are dropped. For example, "a; b; c; d; e" becomes a,
                ' b and c joined by CommaWithSpace, then " ,  " and the codes. With only one or
                ' two parts, the codes are never appended.
                For i = 0 To existingArray.Length - 1
                    If i = 0 Then
                        treeNodeText = existingArray(i).Trim
                    Else
                        If i = 3 Then
                            treeNodeText = treeNodeText.Trim & " ,  " & proofCodes
                        ElseIf i <= 3 Then
                            treeNodeText = treeNodeText.Trim & CommaWithSpace & existingArray(i).Trim
                        Else
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        Return treeNodeText
    End Function

    ''' <summary>
    ''' Composes the tree node text for the current income: screen date, rounded amount, frequency
    ''' word, the distinct proof-of-income descriptions from the grid, and household size. It
    ''' returns an empty string when there is no current income contact.
    ''' </summary>
    Private Function BuildTreeNodeText() As String
        Dim incomeFrequencyText As String
        Dim treeNodeText As String = String.Empty
        Dim proofOfIncome As WIC.Participant.IncomeItems = New WIC.Participant.IncomeItems

        Try
            If Not Me.CurrentIncomeContact Is Nothing Then
                Dim proofOfIncomeCodes As String = String.Empty
                Dim proofCode As String = String.Empty
                Dim amount As Decimal

                ' The grid's DataSource must be an IncomeItems collection; any other type makes
                ' the cast throw.
                proofOfIncome = CType(Me.dgCurrentIncome.DataSource, WIC.Participant.IncomeItems)

                For i As Integer = 0 To proofOfIncome.Count - 1
                    proofCode = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ProofOfIncome, proofOfIncome(i).ProofOfIncome, False)
                    ' Duplicates are detected by substring search, so a description contained in
                    ' one already collected is also skipped. Each accepted description is prefixed
                    ' with ", ".
                    If proofOfIncomeCodes.IndexOf(proofCode) = -1 Then
                        proofOfIncomeCodes = proofOfIncomeCodes & ", " & proofCode
                    End If
                Next

                ' Strips the leading ", ". For example, ", Pay stub, Letter" becomes "Pay stub,
                ' Letter".
                If proofOfIncomeCodes.Length > 2 Then
                    proofOfIncomeCodes = proofOfIncomeCodes.Substring(2)
                End If

                amount = 0
                If IsNumeric(lblTotalAmountPerMonthVal.Text) Then
                    ' A non-numeric label leaves the amount at 0. The "$#,##0" format below rounds
                    ' to whole dollars, so 1234.6 shows as "$1,235".
                    amount = CDbl(lblTotalAmountPerMonthVal.Text)
                End If

                incomeFrequencyText = "month"
                ' The frequency word is the last space-separated word of the lowercased label,
                ' e.g. "Total Amount Per Month" gives "month"; labels of two characters or fewer
                ' keep the default "month".
                If lblTotalAmoutPerMonthText.Text.Trim.Length > 2 Then
                    incomeFrequencyText = lblTotalAmoutPerMonthText.Text.Trim.ToLower
                    incomeFrequencyText = incomeFrequencyText.Substring(incomeFrequencyText.LastIndexOf(" ") + 1)
                End If

                If proofOfIncomeCodes.Length > 0 Then
                    ' With proofs present, an empty household size box is shown as "HH Size: 0"
                    ' rather than parsed.
                    If Me.txtHouseHoldSize.Text.Trim.Length = 0 Then
                        treeNodeText = Me.CurrentIncomeContact.ScreenDate.ToString("MM/dd/yyyy") & SemiColonWithSpaceA & amount.ToString("$#,##0") & "/" & incomeFrequencyText & " " & proofOfIncomeCodes & "; HH Size: 0"
                    Else
                        treeNodeText = Me.CurrentIncomeContact.ScreenDate.ToString("MM/dd/yyyy") & SemiColonWithSpaceA & amount.ToString("$#,##0") & "/" & incomeFrequencyText & " " & proofOfIncomeCodes & "; HH Size: " & CType(Me.txtHouseHoldSize.Text, Int32).ToString("#0")
                    End If
                Else
                    ' Without proofs, the frequency word and proof list are left out and household
                    ' size is parsed directly, so an empty or non-numeric box raises an exception
                    ' that the Catch passes on to the caller.
                    treeNodeText = Me.CurrentIncomeContact.ScreenDate.ToString("MM/dd/yyyy") & SemiColonWithSpaceA & amount.ToString("$#,##0") & "; HH Size: " & CType(Me.txtHouseHoldSize.Text, Int32).ToString("#0")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return treeNodeText
    End Function

    ''' <summary>
    ''' Reports False when no participant is loaded, otherwise the participant's
    ''' IsMidCertificationAssessmentInProcess flag.
    ''' </summary>
    Private Function IsMCAInProcess() As Boolean
        If Me.Participant Is Nothing Then
            Return False
        End If
        Return Me.Participant.IsMidCertificationAssessmentInProcess
    End Function

#End Region

End Class
