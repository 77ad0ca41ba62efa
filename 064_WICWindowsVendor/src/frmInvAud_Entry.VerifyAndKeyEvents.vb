' Builds and checks the rows of an inventory-audit entry form and handles its keyboard input.
' LoadListOfItems fills the shared value list and description lookup from either UPCs or
' distribution items. LoadADropdown then turns one grid row's food cell into a combo box listing
' only the values that no other visible row already uses. Rows are deleted by hiding them, so
' Verify skips hidden rows and the dropdown filtering treats their values as free. Verify gathers
' broken rules for the grid, staff member and audit date and throws them together, while the key
' handlers share mLastValidateFail with dgv_CellValidating and set mChangesOccurred on deletions
' and edits.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Windows.FoodInstruments
Imports System.Windows.Forms.ListControl
Imports WIC.FoodInstruments
Imports WIC.Vendor
Imports WIC.Reporting

Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Variables"

    'These are used for the second audit.


#End Region
#Region "Test Code"
    ''' <summary>
    ''' Same as LoadADropdown except the candidate values come from the caller's list instead of
    ''' mListOfFDIDropDownValues. sDebug is passed by reference and only gets a trace appended when
    ''' the caller passes a non-empty string, so the default "" turns tracing off.
    ''' </summary>
    Private Sub LoadADropdown_tryThis(ByVal iRow As Integer, ByVal dropDown As List(Of String), Optional ByRef sDebug As String = "")
        'This procedure will wait until the dropdown is clicked to generate the list.
        'If I generated it when the form was loaded it would take to long to open the form.
        If sDebug <> "" Then
            sDebug = sDebug & "Load iRow " & iRow & vbCrLf
        End If
        ' Kept so the row's current choice can be put back once the plain cell has been swapped
        ' for the combo cell.
        Dim sInit As String = CStr(dgv.Rows(iRow).Cells(dgvCols.Food_Name).Value)
        If sDebug <> "" Then
            sDebug = sDebug & "sInit " & sInit & vbCrLf
        End If

        Dim oComboCell As New DataGridViewComboBoxCell
        For Each s As String In dropDown
            Dim iCheck As Integer = -1
            ' Scans every grid row for each candidate, so the cost grows with values times rows.
            ' The row being loaded is skipped so its own current value stays in its list.
            Do While iCheck < dgv.Rows.Count - 1
                iCheck += 1
                If iCheck <> iRow Then
                    ' Only a visible row blocks a value, so an item on a row hidden by the Delete
                    ' key becomes selectable again. Example: with values A, B, C, row 0 on A, row
                    ' 1 (this row) on B and a hidden row on C, row 1 gets the list B, C.
                    If dgv.Rows(iCheck).Cells(dgvCols.Food_Name).Value = s Then
                        If dgv.Rows(iCheck).Visible Then
                            GoTo skip
                        End If
                    End If
                End If
            Loop
            oComboCell.Items.Add(s)
            If sDebug <> "" Then
                sDebug = sDebug & s & ", "
            End If
skip:
        Next
        If sDebug <> "" Then
            sDebug = sDebug & " " & vbCrLf
        End If

        ' The old cell is held so it can be removed by reference if the collection still holds it
        ' after the assignment.
        Dim oOldCell As DataGridViewCell = dgv.Rows(iRow).Cells(dgvCols.Food_Name)
        dgv.Rows(iRow).Cells(dgvCols.Food_Name) = oComboCell
        ' Mono's cell collection puts a cell set by name ahead of the old one rather than in its place.
        If dgv.Rows(iRow).Cells.Count > dgv.Columns.Count Then dgv.Rows(iRow).Cells.Remove(oOldCell)
        ' Set after the swap so the new combo cell shows the row's previous choice; a row whose
        ' value was Nothing is left with no selection.
        If Not sInit Is Nothing Then
            oComboCell.Value = sInit
        End If

    End Sub

    ''' <summary>
    ''' Works from mListOfFDIDropDownValues, so LoadListOfItems must have filled that list first or
    ''' the combo cell gets no items.
    ''' </summary>
    Private Sub LoadADropdown(ByVal iRow As Integer, Optional ByRef sDebug As String = "")
        'This procedure will wait until the dropdown is clicked to generate the list.
        'If I generated it when the form was loaded it would take to long to open the form.
        If sDebug <> "" Then
            sDebug = sDebug & "Load iRow " & iRow & vbCrLf
        End If
        Dim sInit As String = CStr(dgv.Rows(iRow).Cells(dgvCols.Food_Name).Value)
        If sDebug <> "" Then
            sDebug = sDebug & "sInit " & sInit & vbCrLf
        End If

        Dim oComboCell As New DataGridViewComboBoxCell
        For Each s As String In mListOfFDIDropDownValues
            Dim iCheck As Integer = -1
            Do While iCheck < dgv.Rows.Count - 1
                iCheck += 1
                If iCheck <> iRow Then
                    If dgv.Rows(iCheck).Cells(dgvCols.Food_Name).Value = s Then
                        If dgv.Rows(iCheck).Visible Then
                            GoTo skip
                        End If
                    End If
                End If
            Loop
            oComboCell.Items.Add(s)
            If sDebug <> "" Then
                sDebug = sDebug & s & ", "
            End If
skip:
        Next
        If sDebug <> "" Then
            sDebug = sDebug & " " & vbCrLf
        End If

        Dim oOldCell As DataGridViewCell = dgv.Rows(iRow).Cells(dgvCols.Food_Name)
        dgv.Rows(iRow).Cells(dgvCols.Food_Name) = oComboCell
        ' Mono's cell collection puts a cell set by name ahead of the old one rather than in its place.
        If dgv.Rows(iRow).Cells.Count > dgv.Columns.Count Then dgv.Rows(iRow).Cells.Remove(oOldCell)
        If Not sInit Is Nothing Then
            oComboCell.Value = sInit
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the dropdown sources from either UPC codes or distribution items, depending on
    ''' ByUPC. mListOfFDIDropDownValues and mdicFDIsByDesc are cleared first, but
    ''' mListOfFDIDropDownNew is not cleared here, so entries are appended to whatever it already
    ''' holds.
    ''' </summary>
    Private Sub LoadListOfItems()
        mListOfFDIDropDownValues.Clear()
        mdicFDIsByDesc.Clear()

        ' In UPC mode the dropdown values are the UPC codes themselves, and mdicFDIsByDesc stays
        ' empty after the clear above.
        If ByUPC Then
            For Each tmpUPC As WIC.FoodInstruments.UPC In mdicUPCs.Values
                'This is for the second audit.
                'In the second audit the originally entered UPCs that are on a current audit serve as a Primary key.
                ' The staff are not able to advance to the FDI entry screen.
                'When that happens we will only display audited items.
                If mListOfAcceptableUPC Is Nothing OrElse mListOfAcceptableUPC.Contains(tmpUPC.UpcCd) Then
                    'Add UPC to dropdown values, dropdown new values, or the FDI dictionary based on the FDIs available.
                    mListOfFDIDropDownValues.Add(tmpUPC.UpcCd)

                    'If this is the first audit and if there are yet to be entered FIs then
                    '    Add it to the new values list only if it is in the original list.
                    '
                    'If this is the first audit and if there ARE NO yet to be entered FIs then
                    '    Do not add it to the new values list.
                    If FirstAudit AndAlso mdicUPCsOriginal IsNot Nothing AndAlso mdicUPCsOriginal.Count > 0 Then
                        ' Applies only in the first audit when the original UPC collection has
                        ' entries; otherwise no UPC goes into the new list in this mode.
                        If mdicUPCsOriginal.Contains(tmpUPC.UPCCD) Then
                            mListOfFDIDropDownNew.Add(tmpUPC.UPCCD)
                        End If
                    End If
                End If
            Next
        Else
            ' A Nothing mListOfAcceptableID means no filtering, so every distribution item is
            ' offered.
            For Each tmpId As WIC.FoodInstruments.FoodDistributionItem In mdicFDIsByID.Values
                If mListOfAcceptableID Is Nothing OrElse mListOfAcceptableID.Contains(tmpId.DistributionItemId) Then
                    Dim sFdi As String = tmpId.Description
                    ' Duplicate descriptions get the item ID appended so that each display string
                    ' is a distinct key. For example, two items described "Milk" with IDs 12 and
                    ' 15 appear as "Milk" and "Milk (15)", in the order the dictionary yields
                    ' them.
                    If mdicFDIsByDesc.Keys.Contains(sFdi) Then
                        sFdi = tmpId.Description & " (" & tmpId.DistributionItemId & ")"
                    End If

                    ' In the first audit, a non-empty mdicNotCurrentlyInAudit keeps its IDs out of
                    ' the new list. When it is Nothing or empty, and in any later audit, every
                    ' accepted item goes in.
                    If FirstAudit Then
                        If mdicNotCurrentlyInAudit IsNot Nothing AndAlso mdicNotCurrentlyInAudit.Count > 0 Then
                            If Not mdicNotCurrentlyInAudit.Contains(tmpId.DistributionItemId) Then
                                mListOfFDIDropDownNew.Add(sFdi)
                            End If
                        Else
                            mListOfFDIDropDownNew.Add(sFdi)
                        End If
                    Else
                        mListOfFDIDropDownNew.Add(sFdi)
                    End If

                    ' The display string is both the dropdown entry and the key that maps a chosen
                    ' entry back to its item.
                    mListOfFDIDropDownValues.Add(sFdi)
                    mdicFDIsByDesc.Add(sFdi, tmpId)
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds mBrokenRules from scratch on each call and reports through an exception instead of
    ''' a return value. Any rule found, including one made from an unexpected exception, ends in a
    ''' FormVerificationException thrown from the Finally block, while a clean pass returns
    ''' normally.
    ''' </summary>
    Private Sub Verify()
        Try
            ClearHalo()
            mBrokenRules.Clear()

            Dim oControl As Control = txtDeliveries
            Dim sError As String = ""

            'check if all values are corectly entered
            For iCheck As Integer = 0 To dgv.Rows.Count - 1
                Dim oRow As DataGridViewRow = dgv.Rows(iCheck)
                ' Hidden rows are deleted entries and are not checked.
                If oRow.Visible Then
                    sError = ""

                    'Count from Required fields not being empty
                    Dim iNumRequiredFieldsFilled As Integer = 0
                    If Not IsBlank(oRow.Cells(dgvCols.Food_Name).Value) Then
                        iNumRequiredFieldsFilled += 1
                    Else
                        sError = sError & mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_REQUIRED_10024).Replace("{Control Label}", dgv.Columns(dgvCols.Food_Name).HeaderText) & vbCrLf
                    End If
                    If Not IsBlank(oRow.Cells(dgvCols.Price).Value) Then
                        iNumRequiredFieldsFilled += 1
                    Else
                        sError = sError & mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_REQUIRED_10024).Replace("{Control Label}", dgv.Columns(dgvCols.Price).HeaderText) & vbCrLf
                    End If
                    If Not IsBlank(oRow.Cells(dgvCols.Shelf).Value) Then
                        iNumRequiredFieldsFilled += 1
                    Else
                        sError = sError & mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_REQUIRED_10024).Replace("{Control Label}", dgv.Columns(dgvCols.Shelf).HeaderText) & vbCrLf
                    End If
                    If Not IsBlank(oRow.Cells(dgvCols.Storage).Value) Then
                        iNumRequiredFieldsFilled += 1
                    Else
                        sError = sError & mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_REQUIRED_10024).Replace("{Control Label}", dgv.Columns(dgvCols.Storage).HeaderText) & vbCrLf
                    End If

                    ' A row with none or all four of Food_Name, Price, Shelf and Storage filled
                    ' passes, while one with one to three filled is selected and reported with a
                    ' line for each missing field. The loop exits there, so only the first such
                    ' row is reported. Example: a row with only name and price gives two lines,
                    ' for Shelf and Storage.
                    If iNumRequiredFieldsFilled > 0 And iNumRequiredFieldsFilled < 4 Then
                        oRow.Selected = True
                        mBrokenRules.Add(Rule.LevelTypeEnum.Required, sError)
                        Exit For
                    End If

                End If
            Next

            sError = mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_REQUIRED_10024).Replace("{Control Label}", "Visiting Staff Member")
            ' A profile whose UserId is empty counts as no selection, as does the SelectedIndex of
            ' -1 that LoadStaffMembers starts with.
            If cboVisitingStaffMember.SelectedItem Is Nothing OrElse DirectCast(cboVisitingStaffMember.SelectedItem, WIC.Security.UserProfile).UserId = "" Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Required, sError, , cboVisitingStaffMember.Tag.ToString))
            End If

            If uccDateOfAudit.Value Is DBNull.Value Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_REQUIRED_10024).Replace("{Control Label}", uccDateOfAudit.Tag), , uccDateOfAudit.Tag)
            End If

            If uccDateOfAudit.Value IsNot DBNull.Value Then
                If IsDate(uccDateOfAudit.Value) Then
                    ' Round-tripping through a short-date string drops the time, so a value later
                    ' today still equals Now.Date and passes; only a later calendar day fails.
                    Dim dDate As Date = CDate(FormatDateTime(CDate(uccDateOfAudit.Value), DateFormat.ShortDate))

                    If dDate > Now.Date Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(BusinessRuleConstants.DATE_IS_INVALID_10503).Replace("{Control Label}", uccDateOfAudit.Tag), , uccDateOfAudit.Tag)
                    End If
                Else
                    mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(BusinessRuleConstants.DATE_IS_INVALID_10503).Replace("{Control Label}", uccDateOfAudit.Tag), , uccDateOfAudit.Tag)
                End If
            End If


            ' For the second audit the date is compared with the first audit's date, so an equal
            ' date is allowed. A value that is not a date would make CDate throw here, and the
            ' Catch below turns that into a rule.
            If Not FirstAudit AndAlso uccDateOfAudit.Value IsNot DBNull.Value Then
                Dim dDate As Date = CDate(FormatDateTime(CDate(uccDateOfAudit.Value), DateFormat.ShortDate))
                If dDate < mInvAudit1Date.Date Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Required, "Second visit date must be greater than or equal to the first visit date", , uccDateOfAudit.Tag)
                End If

            End If

        Catch ex As Exception
            ' The exception text becomes an ordinary rule, so the Finally block still throws the
            ' combined verification exception instead of letting the original escape.
            mBrokenRules.Add(Rule.LevelTypeEnum.Required, ex.Message)
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Counts filled fields the same way Verify does but does not look at row visibility. In the
    ''' first audit only an all-empty row is blank. In later audits a row with at most one filled
    ''' field is blank whichever field that is, so a row with only a price also counts as blank.
    ''' </summary>
    Private Function IsRowBlank(ByVal Row As DataGridViewRow) As Boolean
        'This code is for the second audit.
        'Both audits require that the Food_Name be specified which we will count as 1.
        'For the second audit none of the other three price fields may be entered.
        'For the first audit all four price fields must be entered.

        'So if this was first audit we can only return true if the numRequiredFieldsFilled = 0.
        'If this is for the second audit then we can only return false if the numRequiredFieldsFilled > 1
        'If this is not the name in both cases then we return false.
        Dim iNumRequiredFieldsFilled As Integer = 0
        If Not IsBlank(Row.Cells(dgvCols.Food_Name).Value) Then
            iNumRequiredFieldsFilled += 1
        End If
        If Not IsBlank(Row.Cells(dgvCols.Price).Value) Then
            iNumRequiredFieldsFilled += 1
        End If
        If Not IsBlank(Row.Cells(dgvCols.Shelf).Value) Then
            iNumRequiredFieldsFilled += 1
        End If
        If Not IsBlank(Row.Cells(dgvCols.Storage).Value) Then
            iNumRequiredFieldsFilled += 1
        End If
        If FirstAudit Then
            Return iNumRequiredFieldsFilled = 0
        Else
            Return (iNumRequiredFieldsFilled <= 1)
        End If

    End Function
    ''' <summary>
    ''' DBNull.Value and an empty string are both blank, because DBNull's ToString is empty, but a
    ''' string of spaces is not.
    ''' </summary>
    Private Function IsBlank(ByVal oIn As Object) As Boolean
        'If input string is empty return true
        If oIn Is Nothing Then
            Return True
        ElseIf oIn.ToString = "" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Loads security user profiles into the visiting-staff combo, adding one empty profile before
    ''' filtering to active users and sorting by StaffMember.
    ''' </summary>
    Private Sub LoadStaffMembers()
        Dim oUserProfiles As New WIC.Security.UserProfiles
        Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            ' The service returns XML, which the translator deserializes into the profile
            ' collection.
            Dim sResponse As String = ServiceInstance.SecurityServices.GetUserProfiles
            oTranslator.fromXML(sResponse, oUserProfiles)
            Dim oBlank As WIC.Security.UserProfile = New WIC.Security.UserProfile
            oUserProfiles.Add(oBlank)

            ' The count is at least one here because of the added blank profile, so the binding
            ' runs whenever no exception was thrown.
            If oUserProfiles.Count > 0 Then
                Dim oFilters As New Filters
                oFilters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.[And])
                oUserProfiles = CType(oUserProfiles.Search(oFilters), WIC.Security.UserProfiles)
                oUserProfiles.Sort("StaffMember", SortDirection.Ascending)
                With Me.cboVisitingStaffMember
                    ' A new BindingContext gives this combo its own current position, so selecting
                    ' in it does not move other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = oUserProfiles
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                ' Starts with no selection so Verify reports the staff member as required until
                ' one is picked.
                cboVisitingStaffMember.SelectedIndex = -1
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Only clears the local variable; the combo's DataSource still refers to the bound
            ' collection.
            oUserProfiles = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Maps DBNull to "" for TypeCode.String and to the Integer 0 for any other type code. Every
    ''' other value, Nothing included, comes back unchanged.
    ''' </summary>
    Private Function Fixnull(ByVal Obj As Object, ByVal Type As TypeCode) As Object

        If IsDBNull(Obj) Then
            Select Case Type
                Case TypeCode.String
                    Return ""
                Case Else
                    Return 0
            End Select
        Else
            Return Obj
        End If
    End Function
    ''' <summary>
    ''' Never returns False: Nothing, DBNull, a successful parse or an unlisted type code all return
    ''' True, and a failed Int32, Int64 or Double parse raises an "Invalid File." exception instead.
    ''' Example: "12a" checked as Int32 throws a FormatException, which becomes that exception.
    ''' </summary>
    Private Function CheckConversionErrors(ByVal input As Object, ByVal type As System.TypeCode) As Boolean
        Dim intValue As Integer = 0
        Dim dblTemp As Double = 0
        Dim lngTemp As Long = 0
        If input Is Nothing OrElse IsDBNull(input) Then Return True
        Try
            Select Case type
                Case TypeCode.Int32
                    intValue = Int32.Parse(input)
                Case TypeCode.Int64
                    lngTemp = Int64.Parse(input)
                Case TypeCode.Double
                    dblTemp = Double.Parse(input)
                Case Else
                    'do nothing
            End Select
            Return True
        Catch ex As System.FormatException
            Throw New Exception("Invalid File.")
        Catch ex As System.OverflowException
            Throw New Exception("Invalid File.")
        Catch ex As System.InvalidCastException
            Throw New Exception("Invalid File.")
        End Try
    End Function
#End Region

#Region "Control Events"

    Private Sub uccDateOfAudit_AfterCloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uccDateOfAudit.AfterCloseUp
        Dim x As Integer = 0
    End Sub
    Private Sub uccDateOfAudit_BeforeDropDown(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccDateOfAudit.BeforeDropDown
        Dim x As Integer = 0
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        'in the keydown event, check to see if the keycode is the Enter key = return
        'if it is, we were just deleting an FDI row
        'set the keypreview property on the form to false
        Try
            ' Enter on the Delete column confirms and hides a row, while Enter anywhere else falls
            ' through to the save below.
            If e.KeyCode = Keys.Enter Then
                Dim oCell As DataGridViewCell = dgv.CurrentCell
                If oCell IsNot Nothing Then
                    If oCell.ColumnIndex = dgv.Columns(dgvCols.Delete).Index Then
                        Me.KeyPreview = False
                        ' The grid's last row is excluded, so Enter there goes on to the save
                        ' path.
                        If oCell.RowIndex <> dgv.Rows.Count - 1 Then
                            Dim sMessage As String = "Are you sure you want to delete the selected Inventory Audit entry?"
                            If MsgBox(sMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                                Dim oRow As DataGridViewRow = dgv.Rows(oCell.RowIndex)
                                ' The row is hidden rather than removed, so Verify skips it and
                                ' LoadADropdown treats its food as free again.
                                oRow.Visible = False
                                mLastValidateFail = False
                                mChangesOccurred = True
                                ' Rebuilds every row's list so the freed item shows up in them.
                                Me.LoadAllDropdowns()
                            End If
                            ' The key is consumed whether or not the deletion was confirmed. This
                            ' path returns before KeyPreview is set back to True below.
                            e.SuppressKeyPress = True
                            e.Handled = True
                            Exit Sub
                        End If
                    End If
                End If
            End If
            Select Case e.KeyCode
                Case Keys.Enter
                    ' dgv_CellValidating sets mLastValidateFail after a bad price, so Enter does
                    ' not start a save straight after that message.
                    If Not mLastValidateFail Then
                        Me.btnSave_Click(Nothing, Nothing)
                    End If
                Case Keys.Escape
                    btnCancel.PerformClick()
            End Select

            Me.KeyPreview = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' Enter on column 2 of the benefit-number grid deletes that row after confirmation, first
    ''' committing any edit in column 0 of the current row.
    ''' </summary>
    Private Sub dgvFIs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvFIs.KeyDown
        Try
            Dim oCell As DataGridViewCell = dgvFIs.CurrentCell
            If e.KeyCode = Keys.Enter AndAlso oCell IsNot Nothing AndAlso oCell.ColumnIndex = 2 Then
                ' Ending the edit and moving focus away and back pushes the pending value through
                ' the grid's validation before anything is deleted. If mLastValidateFail is then
                ' set, the handler stops without deleting.
                If oCell.RowIndex > -1 AndAlso dgvFIs.Rows(oCell.RowIndex).Cells(0).IsInEditMode Then
                    dgvFIs.EndEdit()
                    Application.DoEvents()
                    txtDeliveries.Focus()
                    dgvFIs.Focus()
                    If mLastValidateFail Then Exit Sub
                End If
                If oCell.RowIndex <> dgvFIs.Rows.Count - 1 Then
                    Dim sMessage As String = "Are you sure you want to delete this Benefit Number?"
                    If MsgBox(sMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Dim oRow As DataGridViewRow = dgvFIs.Rows(oCell.RowIndex)
                        Try
                            ' RowValidating is detached while the row is hidden, so hiding it does
                            ' not run row validation on the entry being deleted, and is attached
                            ' again afterwards.
                            RemoveHandler dgvFIs.RowValidating, AddressOf dgvFIs_RowValidating
                            If oRow IsNot Nothing Then
                                oRow.Visible = False
                            End If
                            AddHandler dgvFIs.RowValidating, AddressOf dgvFIs_RowValidating
                            mLastValidateFail = False
                            mChangesOccurred = True
                        Catch ex As Exception

                        End Try
                    End If
                    e.SuppressKeyPress = True
                    e.Handled = True
                    Exit Sub
                End If
            End If
            Select Case e.KeyCode
                Case Keys.Enter
                    If Not mLastValidateFail Then
                        Me.btnSave_Click(Nothing, Nothing)
                    End If
                Case Keys.Escape
                    btnCancel.PerformClick()
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Only the Price column is checked. The text is trimmed, one leading "$" is dropped and an
    ''' empty value is allowed. Anything that does not parse as Decimal under the current culture,
    ''' or lies outside -922337203685477.5808 to 922337203685477.5807, shows a message and sets
    ''' e.Cancel. Example: "$12.50" becomes "12.50" and passes, while "12x" fails.
    ''' </summary>
    Private Sub dgv_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgv.CellValidating

        'this doesn't allow them to enter an invalid price, it won't let them move the focus off of price control field.
        'separate function will check the field when they click next, and see if there is a negative amount and let them tab away.

        Try

            Select Case e.ColumnIndex
                Case dgv.Columns(dgvCols.Price).Index
                    'make sure that the price is a decimal

                    Dim oRowCurrent As DataGridViewRow = dgv.Rows(e.RowIndex)
                    Dim sTemp As String = e.FormattedValue.trim
                    If sTemp.StartsWith("$") Then
                        sTemp = sTemp.Substring(1)
                    End If
                    If sTemp <> "" Then
                        Dim dblTemp As Decimal
                        If Decimal.TryParse(sTemp, dblTemp) Then
                            If dblTemp > 922337203685477.5807D OrElse dblTemp < -922337203685477.5808D Then
                                Dim sMessage As String = mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_VALID_NUMBER_10043).Replace("{Control Label}", "Price")
                                MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)

                                ' This flag blocks the Enter-to-save path in dgv_KeyDown. In the
                                ' handlers here it is cleared again only when a row is deleted.
                                mLastValidateFail = True
                                e.Cancel = True
                                dgv.CurrentCell = oRowCurrent.Cells(dgvCols.Price)
                            End If
                        Else
                            Dim sMessage As String = mResourceManager.GetString(BusinessRuleConstants.FIELD_IS_VALID_NUMBER_10043).Replace("{Control Label}", "Price")
                            MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)
                            mLastValidateFail = True
                            e.Cancel = True
                            dgv.CurrentCell = oRowCurrent.Cells(dgvCols.Price)
                        End If
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Every character that Char.IsNumber rejects, including letters, the decimal point and control
    ''' characters such as Backspace, is marked handled in this grid-level KeyPress.
    ''' </summary>
    Private Sub dgv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv.KeyPress
        Try
            If Not Char.IsNumber(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' For column 0, the TextBox editing control gets the length and digit settings and its key,
    ''' text and focus handlers. Each handler is removed before it is added because the grid can
    ''' hand back the same TextBox for later edits, and adding alone would stack duplicate
    ''' subscriptions.
    ''' </summary>
    Private Sub dgvFIs_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvFIs.EditingControlShowing
        Select Case dgvFIs.CurrentCell.ColumnIndex
            Case 0
                If TypeOf e.Control Is TextBox Then
                    Dim tx As TextBox = CType(e.Control, TextBox)
                    If tx IsNot Nothing Then

                        AllowedLength = 10
                        NumbersAllowed = "1234567890"
                        RemoveHandler tx.KeyPress, AddressOf tx_KeyPress
                        AddHandler tx.KeyPress, AddressOf tx_KeyPress
                        RemoveHandler tx.TextChanged, AddressOf tx_TextChanged
                        AddHandler tx.TextChanged, AddressOf tx_TextChanged
                        ' The value at the start of the edit is saved so tx_LostFocus can tell
                        ' whether the text actually changed.
                        If dgvFIs.CurrentCell.Value IsNot Nothing Then
                            mCurrentCellValue = dgvFIs.CurrentCell.Value.ToString
                        Else
                            mCurrentCellValue = String.Empty
                        End If

                        RemoveHandler tx.LostFocus, AddressOf tx_LostFocus
                        AddHandler tx.LostFocus, AddressOf tx_LostFocus


                        RemoveHandler Me.dgvFIs.EditingControlShowing, AddressOf dgvFIs_EditingControlShowing
                        AddHandler Me.dgvFIs.EditingControlShowing, AddressOf dgvFIs_EditingControlShowing
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reads Text from sender through late binding. Marks the form changed only when the text
    ''' differs from the value saved when editing began, then writes the text back to the grid's
    ''' current cell.
    ''' </summary>
    Private Sub tx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not sender.Text.Equals(mCurrentCellValue) Then
            mChangesOccurred = True
        End If
        dgvFIs.CurrentCell.Value = sender.Text.ToString
    End Sub
    Private Sub tx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' A period is rejected before the shared validator runs, so no decimal point can be typed.
        ' The remaining checks come from ValidateDouble_KeyPress, called with 0 and 99999999 as
        ' passed here.
        If e.KeyChar = "." Then e.Handled = True
        WIC.Common.InputValidator.ValidateDouble_KeyPress(sender, e, 0, 99999999)

    End Sub

#End Region

End Class
