Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant

Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"

#End Region

#Region " Windows Form Designer Controls and Variables"

#Region " Windows Form Designer generated code "

#End Region

#End Region

    ''' <summary>
    ''' Edits the selected income line item.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmEditItem As frmEditIncomeLineItem = New frmEditIncomeLineItem
        Dim incomeItem As IncomeItem
        Dim lLineItemId As String = String.Empty
        Dim strDescription As String = String.Empty

        'Used in case a user edits and clicks on cancel
        Dim IncomeItemSnapshot As IncomeItem
        Dim strProofOfIncome As String = String.Empty
        Dim strProofOfIncomeSnapshot As String = String.Empty

        Try
            'Assign  data to the form set some of the control values
            mIncomeItems = CType(dgCurrentIncome.DataSource, IncomeItems)
            ' With no current row the index is -1, the lookup throws, and the handler below
            ' takes over.
            incomeItem = mIncomeItems.Item(dgCurrentIncome.CurrentRowIndex)
            strProofOfIncomeSnapshot = WIC.LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.ProofOfIncome, incomeItem.ProofOfIncome, False)
            IncomeItemSnapshot = mIncomeItems.Item(dgCurrentIncome.CurrentRowIndex)

            strDescription = incomeItem.Description
            lLineItemId = incomeItem.LineItemId.ToString()
            frmEditItem.IncomeItem = incomeItem

            ' The edit form gets a reference back to this form only when SaveData is set.
            If SaveData Then
                frmEditItem.IncomeCalculator = Me
            End If

            Dim Result As Integer
            Result = CType(frmEditItem.ShowDialog(), Integer)
            ' Any dialog result other than OK or Cancel leaves the grid untouched.
            If Result = System.Windows.Forms.DialogResult.OK Or Result = System.Windows.Forms.DialogResult.Cancel Then

                'Retrieve data from the edititem form
                If Result = DialogResult.OK Then
                    incomeItem = frmEditItem.IncomeItem
                Else
                    incomeItem = IncomeItemSnapshot
                End If

                With incomeItem
                    ' Only the first character of the frequency code is used for the
                    ' description lookup.
                    .FrequencyDescription = Me.GetFrequencyDescription(.FrequencyCode.Substring(0, 1))
                    .Description = CtlIncomeHistory.LineItemDescription(incomeItem)
                    ' The line item id captured before the dialog is restored, so the edit
                    ' form cannot change which line the item is.
                    .LineItemId = CInt(lLineItemId)
                    .AmountPerMonth = FormatCurrency(.FrequencyAmount, 2)

                    ' Override Member Id.  It could have changed because of the Screen Date change logic. 
                    If Not mCurrentIncomeContact Is Nothing Then
                        .StateWicId = mCurrentIncomeContact.StateWicId
                        ' The time of day is dropped so the item's screen date holds a date
                        ' only.
                        .ScreenDate = CDate(mCurrentIncomeContact.ScreenDate.ToShortDateString())
                    End If
                End With

                ' Replace the edited data in the grid
                mIncomeItems.RemoveAt(dgCurrentIncome.CurrentRowIndex)
                mIncomeItems.Insert(dgCurrentIncome.CurrentRowIndex, incomeItem)
                ' The grid is cleared and rebound so it picks up the changed list.
                ClearDataGrid()
                dgCurrentIncome.DataSource = mIncomeItems
                dgCurrentIncome.Refresh()
                dgCurrentIncome.Select(dgCurrentIncome.CurrentRowIndex)
                DisplayAmountPerMonth(mIncomeItems)

                ' Set the income Item text if an item has been added or edited.
                If Not CtlIncomeHistory.tvIncomeContacts.Nodes Is Nothing AndAlso CtlIncomeHistory.tvIncomeContacts.Nodes.Count > 0 Then
                    Dim strNodeText As String = BuildTreeNodeText()

                    ' An empty result from BuildTreeNodeText leaves the node text unchanged.
                    If strNodeText.Length > 0 Then

                        'Capture adjunctive eligbility if it exists
                        Dim strAdjunctiveEligibility As String
                        If InStr(CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text, "HH Adjunctive Eligibility") Then
                            ' InStr returns a 1-based position, and 0 when the text is absent,
                            ' which If treats as False. Subtracting one gives the 0-based
                            ' start for Substring. For example, a match at position 12 keeps
                            ' the text from index 11 to the end. The kept text is the whole
                            ' adjunctive eligibility tail of the node.
                            strAdjunctiveEligibility = _
                            CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text.Substring(InStr(CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text, "HH Adjunctive Eligibility") - 1)
                        Else
                            strAdjunctiveEligibility = String.Empty
                        End If

                        If strAdjunctiveEligibility = String.Empty Then
                            CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text = strNodeText
                        Else
                            ' The node text is rebuilt from the grid items, and any adjunctive
                            ' eligibility tail found above is put back after "; ".
                            CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text = strNodeText + SemiColonWithSpaceA + strAdjunctiveEligibility
                        End If
                    End If
                End If

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            ' This runs even after Cancel or an exception, so mCurrentIncomeItems always
            ' follows the grid. LoadValues uses it for today's screen date, so session changes
            ' survive reselecting the node.
            If Not (mIncomeItems Is Nothing) Then
                mCurrentIncomeItems = mIncomeItems.Copy()
            End If
            incomeItem = Nothing
            frmEditItem.Dispose()
            frmEditItem = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Deletes the selected income line item after confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim tnc As TreeNodeCollection
        Dim objIncomeItem As IncomeItem = New IncomeItem
        Dim strProofOfIncome As String = ""

        Try
            ' A row index of -1 means no row is selected, and the whole delete is skipped.
            If dgCurrentIncome.CurrentRowIndex <> -1 Then
                mIncomeTreeView = CtlIncomeHistory.tvIncomeContacts
                mResourceManager = New WIC.Common.ResourceManager
                ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                Dim sMessageText As MsgBoxResult = MsgBox(mResourceManager.GetString(10083D), CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), InitialWindowTitle)
                If sMessageText = MsgBoxResult.Yes Then
                    mIncomeItems = CType(dgCurrentIncome.DataSource, IncomeItems)
                    objIncomeItem = mIncomeItems.Item(dgCurrentIncome.CurrentRowIndex)
                    strProofOfIncome = WIC.LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.ProofOfIncome, objIncomeItem.ProofOfIncome, False)
                    ' The description is read before RemoveAt, because afterwards the row
                    ' holds the next item.
                    mIncomeDescription = dgCurrentIncome.Item(dgCurrentIncome.CurrentCell.RowNumber, 1).ToString()
                    mIncomeItems.RemoveAt(dgCurrentIncome.CurrentRowIndex)
                End If
                ' The grid is rebound whether or not the user confirmed the delete.
                ClearDataGrid()
                dgCurrentIncome.DataSource = mIncomeItems
                'Added code to reload the data in datagrid
                dgCurrentIncome.Refresh()

                DisplayAmountPerMonth(mIncomeItems)

                ' Edit and delete need a row, so they are disabled when the list is empty.
                If mIncomeItems.Count = 0 Then
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                Else
                    btnEdit.Enabled = True
                    btnDelete.Enabled = True
                End If

                ' Set the income Item text if an item has been added or edited.
                If Not CtlIncomeHistory.tvIncomeContacts.Nodes Is Nothing AndAlso CtlIncomeHistory.tvIncomeContacts.Nodes.Count > 0 Then
                    Dim strNodeText As String = BuildTreeNodeText()

                    If strNodeText.Length > 0 Then


                        'Capture adjunctive eligbility if it exists
                        Dim strAdjunctiveEligibility As String
                        If InStr(CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text, "HH Adjunctive Eligibility") Then
                            ' InStr is 1-based and 0 when absent, so subtracting one turns the
                            ' match into a 0-based Substring start. The whole tail from "HH
                            ' Adjunctive Eligibility" to the end is kept.
                            strAdjunctiveEligibility = _
                            CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text.Substring(InStr(CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text, "HH Adjunctive Eligibility") - 1)
                        Else
                            strAdjunctiveEligibility = String.Empty
                        End If

                        If strAdjunctiveEligibility = String.Empty Then
                            CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text = strNodeText
                        Else
                            CtlIncomeHistory.tvIncomeContacts.Nodes(0).Nodes(0).Text = strNodeText + SemiColonWithSpaceA + strAdjunctiveEligibility
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

            HandleException(ex, Me.Text)
        Finally
            ' As in Edit, the session list follows the grid whether or not the delete went
            ' through.
            If Not (mIncomeItems Is Nothing) Then
                mCurrentIncomeItems = mIncomeItems.Copy()
            End If
            mResourceManager = Nothing
            tnc = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This event gets the current column header name
    ''' </summary>
    Private Sub dgCurrentIncome_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgCurrentIncome.MouseUp
        ' A drag of a column border ends with a MouseUp on the header. Without this flag, that
        ' drag would also sort the column.
        If IsGridResize Then Return

        Me.Cursor = Cursors.WaitCursor
        Dim myDataGrid As DataGrid = CType(sender, DataGrid)
        Dim myPoint As New Point(e.X, e.Y)
        Dim myHitTestInfo As DataGrid.HitTestInfo = myDataGrid.HitTest(myPoint)
        If myHitTestInfo.Type = DataGrid.HitTestType.ColumnHeader Then
            ' The clicked column index is mapped to its column name through the first table
            ' style. The stored sort column and direction go with each sort.
            Common.GuiUtils.SortDataGrid(dgCurrentIncome, dgCurrentIncome.TableStyles(dgCurrentIncome.TableStyles(0).MappingName).GridColumnStyles(myHitTestInfo.Column).MappingName, mSortColumn, mSortDirection)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' This event is used to prevent the sort event from firing when the gridline is being resized.
    ''' </summary>
    Private Sub dgCurrentIncome_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgCurrentIncome.MouseDown
        Try
            Dim ht As DataGrid.HitTestInfo
            ht = dgCurrentIncome.HitTest(e.X, e.Y)
            ' Any failed hit test clears the flag so sorting is not blocked.
            IsGridResize = (ht.Type = DataGrid.HitTestType.ColumnResize)
        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub

    ''' <summary>
    ''' This event fires when a node in the tree is clicked.
    ''' </summary>
    Private Sub CtlIncomeHistory_IncomeTV_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles CtlIncomeHistory.IncomeTV_AfterSelect
        Me.Cursor = Cursors.WaitCursor


        Dim strOriginalScreenDate As String = String.Empty
        Dim strMemberId As String = String.Empty
        Dim bIsAdjunctiveEligibilitySelected As Boolean = False
        Dim bIsScreenDateSelected As Boolean = False
        Dim decTotalMemberAmount As Decimal
        Dim decHouseHoldSize As Decimal
        Dim CurrentDate As String
        Dim iStart As Integer
        Dim iEnd As Integer
        Dim arrTotalHouseHoldSize() As String

        Try
            ' Combo box events stay detached while the controls are repopulated and are
            ' attached again near the end of this handler.
            RemoveEventForComboBoxes()

            Dim strDate As String
            ' The root node carries no screen date and is ignored.
            If e.Node.Level.ToString = "0" Then
                Exit Sub
            End If

            ' Setting SelectedNode raises AfterSelect again for the parent screen date node,
            ' so a line item click is handled as a click on its screen date.
            If e.Node.Level.ToString = "2" Then
                CtlIncomeHistory.tvIncomeContacts.SelectedNode = e.Node.Parent
                Exit Sub
            End If

            'Code used to track data for editing and deleting records
            mFrequencyList = New ArrayList
            mDescriptionList = New ArrayList
            mAmtPerMonthList = New ArrayList
            mHoursPerWeek = New ArrayList
            mDuration = New ArrayList

            lSelectedNodeIndex = e.Node.Index
            mPrevContactIncomeItemExists = False

            'Get the ID value from text
            If e.Node.Text.IndexOf(";") <> -1 Then

                ' This validation is used to check whether the node selected on the tree is a memeber node or screen date node.
                ' If it is screen date node, then retrieve the date of the screen node for processing further
                strDate = e.Node.Text.Substring(0, e.Node.Text.IndexOf(";"))
                ' Before the hyphen, less the character just ahead of it, is the member id.
                ' The nine characters after the hyphen, trimmed, are the state WIC id. A tag
                ' with fewer than nine characters after the hyphen throws.
                strMemberId = e.Node.Tag.ToString.Substring(0, e.Node.Tag.ToString.IndexOf("-") - 1).Trim
                mSelectedStateWICID = e.Node.Tag.ToString.Substring(e.Node.Tag.ToString.IndexOf("-") + 1, 9).Trim

            Else
                strDate = e.Node.Text.Trim
            End If

            If WIC.Common.Utilities.IsDate(strDate) Then
                ' if there is no separator and text validated as date, then the selected node is a screen date node
                bIsScreenDateSelected = True
                ' For a screen date node, the part of the Tag before the hyphen is the
                ' original screen date.
                strOriginalScreenDate = (e.Node.Tag.ToString.Substring(0, e.Node.Tag.ToString.IndexOf("-") - 1)).Trim
                mSelectedStateWICID = (e.Node.Tag.ToString.Substring(e.Node.Tag.ToString.IndexOf("-") + 1, 9)).Trim
                arrTotalHouseHoldSize = e.Node.Text.Split(";"c)
                'Extract total amoutn value
                iStart = e.Node.Text.IndexOf("$") + 1
                iEnd = e.Node.Text.IndexOf(";", iStart)
                CurrentDate = e.Node.Text.Substring(iStart, iEnd - iStart)
                iStart = 0
                ' The amount is cut at the first "/", or failing that at the first space. For
                ' example, a segment "1250.00/mo" leaves "1250.00", and CDec gives 1250.
                iEnd = CurrentDate.IndexOf("/", iStart)
                If iEnd <> -1 Then
                    CurrentDate = CurrentDate.Substring(iStart, iEnd - iStart)
                Else
                    iEnd = CurrentDate.IndexOf(" ", iStart)
                    If iEnd <> -1 Then
                        CurrentDate = CurrentDate.Substring(iStart, iEnd - iStart)
                    End If
                End If

                decTotalMemberAmount = CDec(CurrentDate)

                'Extract total household size
                CurrentDate = arrTotalHouseHoldSize(2)
                CurrentDate = Trim(CurrentDate.Replace("HH Size:", ""))
                decHouseHoldSize = CDec(CurrentDate.Trim())

                ' Copy is disabled here for a zero amount with a zero household size. The copy
                ' window check below can enable it again.
                If decTotalMemberAmount = 0 AndAlso decHouseHoldSize = 0 Then
                    btnCopy.Enabled = False
                End If

                If DateDiff(DateInterval.Day, CDate(strDate), Now) = 0 Then
                    btnAdd.Enabled = False
                    btnEdit.Enabled = False
                    btnDelete.Enabled = False
                End If
            ElseIf e.Node.Text.IndexOf(IndividualAdjunctiveText) <> -1 Then

                ' This validation is used to check whether the node selected on 
                ' the tree is Individual Adjunctive Eligibility node.
                EnableDisableControls(True, Nothing, True)
                bIsAdjunctiveEligibilitySelected = True
                btnCopy.Enabled = False
            End If

            ' A member id of "Y" never gets the copy setup.
            If (WIC.Common.Utilities.IsDate(strDate) And (Not strMemberId = "Y")) Then

                ' Copy is offered only while the original screen date is no more than
                ' DaysAllowed2CopyIncomeData days old and copying is enabled. For example,
                ' with a limit of 30, a screen 31 days old disables it.
                If CInt(DateDiff(DateInterval.Day, CDate(strOriginalScreenDate), Now)) _
                            <= WIC.LocalCache.BusinessRules.DaysAllowed2CopyIncomeData _
                            AndAlso WIC.LocalCache.BusinessRules.IsCopyIncomeEnabled() Then

                    btnCopy.Enabled = True

                    'Set up data for the copy action
                    mNodeCollection = e.Node.Nodes
                    mArrayListsAdded4Copy = False
                    For Each tn As TreeNode In mNodeCollection

                        ' For saving income details
                        If Not tn.Level.ToString = "2" Then
                            mFrequencyList.Add(tn.Tag.ToString.Substring(0, 1))
                            mDescriptionList.Add(tn.Text)
                            'To avoid conversation of string into decimal, validate whether string is converted into decimal or not.
                            'If not converted it is in the format of Totally Eligible. Hence convert it into zero..
                            If IsNumeric(tn.Text.Substring(0, tn.Text.IndexOf("/"))) = True Then
                                mAmtPerMonthList.Add(tn.Text.Substring(0, tn.Text.IndexOf("/")))
                                mHoursPerWeek.Add(New String("0"))
                            Else
                                'Accomodates zero amounts entered 
                                Dim decAmtPerMonth As Decimal = CDec(tn.Text.Substring(tn.Text.IndexOf("$"), tn.Text.IndexOf("/") - tn.Text.IndexOf("$")))
                                mAmtPerMonthList.Add(decAmtPerMonth)
                                mHoursPerWeek.Add(tn.Text.Substring(0, tn.Text.IndexOf("hours")))
                            End If
                            ' The first character of the Tag is the frequency code, and the
                            ' text from index 2 onward is the line item id.
                            mLineItemList.Add(tn.Tag.ToString.Substring(2))
                            mArrayListsAdded4Copy = True
                        End If
                    Next
                Else
                    btnCopy.Enabled = False
                End If
            ElseIf Not e.Node.Parent Is Nothing Then

                'Set up data for the copy action
                If e.Node.Parent.Text.IndexOf("-") <> -1 Then
                    strDate = (e.Node.Parent.Text.Substring(0, e.Node.Parent.Text.IndexOf("-") - 1))

                    strMemberId = (e.Node.Parent.Tag.ToString.Substring(0, e.Node.Parent.Tag.ToString.IndexOf("-") - 1)).Trim
                    mSelectedStateWICID = (e.Node.Parent.Tag.ToString.Substring(e.Node.Parent.Tag.ToString.IndexOf("-") + 1, 9)).Trim
                End If

                If WIC.Common.Utilities.IsDate(strDate) And Not (strMemberId = "Y") Then
                    If CInt(DateDiff(DateInterval.Day, CDate(strOriginalScreenDate), Now)) _
                           <= WIC.LocalCache.BusinessRules.DaysAllowed2CopyIncomeData _
                           AndAlso WIC.LocalCache.BusinessRules.IsCopyIncomeEnabled() Then

                        btnCopy.Enabled = True
                        mArrayListsAdded4Copy = False
                        mNodeCollection = e.Node.Parent.Nodes
                        For Each tn As TreeNode In mNodeCollection
                            mFrequencyList.Add(tn.Tag.ToString.Substring(0, 1))
                            mDescriptionList.Add(tn.Text)
                            'To avoid conversation of string into decimal, validate whether string is converted into decimal or not.
                            'If not converted it is in the format of Totally Eligible. Hence convert it into zero..
                            If IsNumeric(tn.Text.Substring(0, tn.Text.IndexOf("/"))) = True Then
                                mAmtPerMonthList.Add(tn.Text.Substring(0, tn.Text.IndexOf("/")))
                                mHoursPerWeek.Add(New String("0"))
                            Else
                                'Accomodates zero amounts entered 
                                Dim decAmtPerMonth As Decimal = CDec(tn.Text.Substring(tn.Text.IndexOf("$"), tn.Text.IndexOf("/") - tn.Text.IndexOf("$")))
                                mAmtPerMonthList.Add(decAmtPerMonth)
                                mHoursPerWeek.Add(tn.Text.Substring(0, tn.Text.IndexOf("hours")))
                            End If
                            mLineItemList.Add(tn.Tag.ToString.Substring(2))
                            mArrayListsAdded4Copy = True
                        Next

                    Else
                        btnCopy.Enabled = False
                    End If
                Else
                    btnCopy.Enabled = False
                End If

            End If

            ' If screen date is selected in tv, populate others based on screen date's primary key.
            If WIC.Common.Utilities.IsDate(strDate) Then

                Dim strStateWicId As String = CurrentIncomeContact.StateWicId
                mSelectedScreenDate = CDate(strDate)
                mOriginalScreenDate = CDate(strOriginalScreenDate)

                ' The flag records whether the current contact already holds income items.
                If Not CurrentIncomeContact.IncomeItems Is Nothing AndAlso CurrentIncomeContact.IncomeItems.Count > 0 Then
                    mPrevContactIncomeItemExists = True
                End If

                ' The adjunctive eligibility list is editable only when the selected screen
                ' date is today.
                If DateDiff(DateInterval.Day, CDate(strDate), Now) = 0 Then
                    PopulateAdjunctiveEligiblityList(True)
                Else
                    PopulateAdjunctiveEligiblityList(False)
                End If

                ' The state WIC id passed here is the one parsed from the selected node's Tag.
                LoadValues(strDate, mSelectedStateWICID, strOriginalScreenDate, Member.HouseholdId)

                EnableDisableControlsBasedOnOriginalScreenDate(strDate, strOriginalScreenDate)

                ' "N/A" is shown when the node has no original screen date.
                If strOriginalScreenDate = "" Then
                    lblOrigScreenDateVal.Text = "N/A"
                Else
                    lblOrigScreenDateVal.Text = (CDate(strOriginalScreenDate).ToString("MM/dd/yyyy"))
                End If

                ' if screen date is same as original screen date, disable copy button.
                If DateDiff(DateInterval.Day, CDate(strOriginalScreenDate), Now) = 0 _
                        Or DateDiff(DateInterval.Day, CDate(strDate), Now) = 0 Then
                    btnCopy.Enabled = False
                End If
            End If

            AddEventForComboBoxes()

            ' OK is enabled only on a node whose date is today.
            If WIC.Common.Utilities.IsDate(strDate) AndAlso CDate(strDate) <> DateTime.MinValue Then
                If CDate(strDate) = DateTime.Today Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This procedure calls other procedures to fill controls on the form.
    ''' </summary>
    Private Sub LoadValues(ByVal strScreenDate As String, ByVal strStateWICID As String, ByVal strOriginalScreenDate As String, ByVal strHouseholdid As String)
        Dim objIncomeItems As New IncomeItems
        Dim bIsMemberSelected As Boolean = False
        Dim incomeContact As IncomeContact
        Dim mMember As Member
        Dim strParticipantId As String

        Try
            Dim mMembers As Members = ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdMembers(strHouseholdid)
            mMembers.Sort("FirstName", SortDirection.Ascending)

            For Each mMember In mMembers

                If mMember.StateWicId = strStateWICID Then
                    Exit For
                End If
            Next

            ' This is the same value the tree handler passes as strStateWICID.
            strParticipantId = mSelectedStateWICID

            ' Special processing for Current Income is required because it is different from other three pages of the Income Calculator form.
            ' First try to retrieve previously saved Income Contact by Screen Date.                
            incomeContact = ServiceAgents.Instance.ParticipantServicesAgent.GetIncomeContactByDate(strParticipantId, CDate(strScreenDate))
            If Not incomeContact Is Nothing Then
                ' Saved Income Contact is found.  It means previously saved data with this screen date exist.
                ' Display those record(s), unless the screen date is today and items were copied or changed in the current session.
                If DateDiff(DateInterval.Day, CDate(strScreenDate), Now) <> 0 Then
                    ' Income Contact found is not the current one. Just display. Do not enable/disable screen at this point
                    mIncomeItems = incomeContact.IncomeItems
                Else
                    ' Even if toScreen Date is same as NOW (Current Date), it could be the screen
                    ' that is saved previously by this user. Do not reinitialize to nothing in that case.

                    If Not mCopiedIncomeItems Is Nothing Then

                        ' This flow occured since there is no Income records for today.  Original screen date contains the data
                        ' which was brought order copied over by pressing the copy button.
                        mIncomeItems = mCopiedIncomeItems
                        txtHouseHoldSize.Text = mHouseHoldSize

                    Else
                        If Not mCurrentIncomeItems Is Nothing AndAlso mCurrentIncomeItems.Count > 0 Then
                            ' This flow executes when the user adds, edits or deletes during the current session.
                            mIncomeItems = mCurrentIncomeItems.Copy()
                        Else
                            ' This flow executes when there is no copy, no edit, no delete and no add during the screen session and the screen date is today.
                            mIncomeItems = incomeContact.IncomeItems
                        End If

                    End If
                End If
                ' With the retrieved Incode Contact assign member Id, description, Proof Of Income Desc, Frequency Desc to the Income Items
                ' for the grid to the display 

                If mIncomeItems Is Nothing Then
                    mIncomeItems = New IncomeItems
                End If

                ' A contact whose ScreenDate is MinValue is treated as carrying no saved
                ' contact data, so the form's current contact supplies the values instead.
                If CType(incomeContact.ScreenDate, DateTime) = DateTime.MinValue Then
                    Me.AssignIncomeContacts(CurrentIncomeContact, True)
                    txtHouseHoldSize.Text = Me.CurrentIncomeContact.HouseholdSize
                Else

                    Me.AssignIncomeContacts(incomeContact, True)
                    txtHouseHoldSize.Text = incomeContact.HouseholdSize

                End If



                ' Display Current Income items on this screen.
                BindCurrentIncomeGrid()


            Else
                ' Income Contact is not found, no save/submittal has occurred yet. 
                If Not mCopiedIncomeItems Is Nothing Then
                    ' Copy existing values to display on the screen.

                    BindCurrentIncomeGrid()
                    txtHouseHoldSize.Text = CurrentIncomeContact.HouseholdSize

                End If
                ' Otherwise it is a Add operation. So no need to display existing info.
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Enables or disables the edit and delete buttons for the current grid selection.
    ''' </summary>
    Private Sub dgCurrentIncome_SelectionChanged() Handles dgCurrentIncome.SelectionChanged
        ' When the tree has nodes, the block below overrides this one. In that case only
        ' today's screen date allows edit and delete.
        If dgCurrentIncome.VisibleRowCount > 0 Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        End If

        If Not CtlIncomeHistory.tvIncomeContacts.Nodes Is Nothing AndAlso CtlIncomeHistory.tvIncomeContacts.Nodes.Count > 0 Then

            If mSelectedScreenDate = Today Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' This event procedure is used to trap the Enter key and execute the Ok button's Click event for the Form.
    ''' </summary>
    Private Sub frmIncomeCalculator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character code 13 is the carriage return sent by Enter. The string constant is
        ' converted for the comparison.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub AdjunctiveEligChk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdjElig5.CheckedChanged, chkAdjElig4.CheckedChanged, chkAdjElig3.CheckedChanged, chkAdjElig2.CheckedChanged, chkAdjElig1.CheckedChanged, chkAdjElig9.CheckedChanged, chkAdjElig8.CheckedChanged, chkAdjElig7.CheckedChanged, chkAdjElig6.CheckedChanged, chkAdjElig11.CheckedChanged, chkAdjElig10.CheckedChanged, chkAdjElig14.CheckedChanged, chkAdjElig13.CheckedChanged, chkAdjElig12.CheckedChanged, chkAdjElig19.CheckedChanged, chkAdjElig18.CheckedChanged, chkAdjElig17.CheckedChanged, chkAdjElig16.CheckedChanged, chkAdjElig15.CheckedChanged, chkAdjElig20.CheckedChanged, chkAdjElig25.CheckedChanged, chkAdjElig24.CheckedChanged, chkAdjElig23.CheckedChanged, chkAdjElig22.CheckedChanged, chkAdjElig21.CheckedChanged
        Dim chkSelected As CheckBox
        Dim iToEnableCombo As Integer
        Dim cboDisabled As ComboBox
        chkSelected = CType(sender, CheckBox)
        ' The number after the first character of the check box Tag, plus one, is the index of
        ' its combo box in the panel's Controls collection. For example, a tag whose text
        ' after the first character is 4 gives index 5. Each combo must therefore sit at that
        ' position in the panel.
        iToEnableCombo = CInt(chkSelected.Tag.ToString.Substring(1)) + 1
        cboDisabled = CType(Me.pnlAdjunctiveEligibility.Controls.Item(iToEnableCombo), ComboBox)
        If chkSelected.Checked = True Then
            Dim iComboTag As Integer = CInt(cboDisabled.Tag)
            If iComboTag = 1 Or iComboTag = 2 Or iComboTag = 3 Or iComboTag = 4 Or 5 Then
                cboDisabled.Enabled = True
            End If
        Else
            ' Unchecking disables the paired combo and clears its selection.
            cboDisabled.Enabled = False
            cboDisabled.SelectedIndex = -1
            cboDisabled.SelectedIndex = -1
        End If
    End Sub
End Class
