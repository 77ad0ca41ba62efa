' Properties and helpers for the income calculator form. The caller sets the participant,
' household, member and income contact before using the form, and reads flags such as
' IsIncomeChanged afterwards. The tree-view helpers look for the node whose text starts with
' today's date followed by "-" and whose Tag is "Y". They rewrite that node's header with the
' total shown in lblTotalAmountPerMonthVal, then add, rename, copy or remove its line-item
' children. BindCurrentIncomeGrid fills the grid and calls DisplayAmountPerMonth to refresh that
' label, so it should run before the tree helpers, which read the label. The remaining methods
' load and toggle the checkbox/combo pairs in pnlAdjunctiveEligibility and the other income
' controls.
#Region "Imports statements"
Imports WIC.Participant.Participant
Imports WIC.Participant.FinancialInstrument
Imports CaseloadMgmt = WIC.CaseloadMgmt
Imports WIC.LocalCache
Imports WIC.Common
Imports System.Security.Principal
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant
Imports WIC.Participant.dsAttestationEthnicity
#End Region
Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"

    'PI 10556/11224
#End Region

#Region "Class Properties"

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get

        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property


    Public Property IsIncomeChanged() As Boolean
        Get
            Return mIsIncomeChanged
        End Get

        Set(ByVal Value As Boolean)
            mIsIncomeChanged = Value
        End Set
    End Property

    Public Property SaveData() As Boolean
        Get
            Return mSaveData
        End Get
        Set(ByVal Value As Boolean)
            mSaveData = Value
        End Set
    End Property

    Public Property Household() As WIC.Participant.Household
        Get
            Return mHousehold
        End Get
        Set(ByVal Value As WIC.Participant.Household)
            mHousehold = Value
        End Set
    End Property

    Public Property Member() As WIC.Participant.Member
        Get
            Return mMember
        End Get
        Set(ByVal Value As WIC.Participant.Member)
            mMember = Value
        End Set
    End Property

    Public Property CurrentIncomeContact() As WIC.Participant.IncomeContact
        Get
            Return mCurrentIncomeContact
        End Get
        Set(ByVal Value As WIC.Participant.IncomeContact)
            mCurrentIncomeContact = Value
        End Set
    End Property

    '10676
    Public WriteOnly Property CertStartDate() As DateTime
        Set(ByVal Value As DateTime)
            ' Write-only. AssignCurrentIncomeContactDetails copies this value onto
            ' CurrentIncomeContact, and does so only when IsInvokedFromCGS is True.
            mCertStartDate = Value
        End Set
    End Property

    Public Property IsInvokedFromCGS() As Boolean
        Get
            Return mIsInvokedFromCGS
        End Get
        Set(ByVal Value As Boolean)
            mIsInvokedFromCGS = Value
        End Set

    End Property

    Public ReadOnly Property MarkedApplicantIneligible As Boolean
        Get
            Return mMarkedParticipantIneligible
        End Get
    End Property

#End Region
#Region " Method Definitions "

    ''' <summary>
    ''' Replaces every child of TreeNodeDesc with one new child per node in mNodeCollection, and
    ''' refreshes the header total. mNodeCollection must be filled before each call, because the
    ''' Finally block always clears it, even when the loop throws.
    ''' </summary>
    Private Sub CopyLineItems(ByVal TreeNodeDesc As System.Windows.Forms.TreeNode, ByVal lineItemDescription As String)
        Dim newTreeNodeDesc As TreeNode
        Dim linedesc As String
        Dim sbnewDescription As System.Text.StringBuilder

        Try

            ' Keeps the header text up to and including the first "-". For example,
            ' "<date>-$120.00" with a label of "$350.00" becomes "<date>- $350.00". If there is no
            ' "-", IndexOf gives -1, so the prefix is empty and the text becomes " $350.00".
            sbnewDescription = New System.Text.StringBuilder(TreeNodeDesc.Text.Substring(0, TreeNodeDesc.Text.IndexOf("-") + 1))

            TreeNodeDesc.Text = sbnewDescription.Append(" ").Append(lblTotalAmountPerMonthVal.Text.Trim()).ToString()
            ' Old children are dropped first, so the copied set fully replaces them instead of
            ' being added to them.
            TreeNodeDesc.Nodes.Clear()

            ' Each source node yields one child. Every child gets the same text,
            ' lineItemDescription, and only the Tag carries the source node's own value, read with
            ' ToString, so a source node with a Nothing Tag throws here.
            For Each eligNode As TreeNode In mNodeCollection
                linedesc = eligNode.Tag.ToString()

                newTreeNodeDesc = New System.Windows.Forms.TreeNode(lineItemDescription)
                newTreeNodeDesc.Tag = linedesc
                newTreeNodeDesc.ImageIndex = 1
                newTreeNodeDesc.SelectedImageIndex = 1
                TreeNodeDesc.Nodes.Add(newTreeNodeDesc)
                TreeNodeDesc.ExpandAll()
            Next

        Catch ex As Exception
            Throw ex
        Finally
            mNodeCollection = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Adds or renames a line item under TreeNodeDesc, but only when that node is today's "Y" node.
    ''' For any other node the call does nothing, which lets callers pass a sibling without checking
    ''' it first.
    ''' </summary>
    Private Sub AddLineItems(ByVal TreeNodeDesc As System.Windows.Forms.TreeNode, ByVal lineItemDescription As String, ByVal newLineItemDescription As String)
        Dim newTreeNodeDesc As TreeNode
        Dim linedesc As String
        Dim sbnewDescription As System.Text.StringBuilder

        ' The node text is split at its first "-", and the part before it must parse as a date
        ' that falls on today (a day difference of 0). Because the last two tests are joined with
        ' And, the Tag is read whenever the date parses, so a dated node with a Nothing Tag
        ' throws.
        If (TreeNodeDesc.Text.IndexOf("-") <> -1 AndAlso WIC.Common.Utilities.IsDate(TreeNodeDesc.Text.Substring(0, TreeNodeDesc.Text.IndexOf("-"))) AndAlso (DateDiff(DateInterval.Day, CDate(TreeNodeDesc.Text.Substring(0, TreeNodeDesc.Text.IndexOf("-"))), Now, _
              FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0 And TreeNodeDesc.Tag.ToString().Trim() = "Y")) Then
            sbnewDescription = New System.Text.StringBuilder(TreeNodeDesc.Text.Substring(0, TreeNodeDesc.Text.IndexOf("-") + 1))

            TreeNodeDesc.Text = sbnewDescription.Append(" ").Append(lblTotalAmountPerMonthVal.Text.Trim()).ToString()

            ' An empty newLineItemDescription means add mode. Any other value means rename the
            ' child whose text equals lineItemDescription.
            If newLineItemDescription = String.Empty Then
                'when adding an new line item
                newTreeNodeDesc = New System.Windows.Forms.TreeNode(lineItemDescription.Substring(0, lineItemDescription.IndexOf("-")))
                ' In add mode, lineItemDescription must contain "-": "Wages-12" gives a child with
                ' text "Wages" and Tag "12". Without a "-", Substring(0, -1) throws.
                newTreeNodeDesc.Tag = lineItemDescription.Substring(lineItemDescription.IndexOf("-") + 1)
                newTreeNodeDesc.ImageIndex = 1
                newTreeNodeDesc.SelectedImageIndex = 1
                TreeNodeDesc.Nodes.Add(newTreeNodeDesc)
                newTreeNodeDesc.ExpandAll()
                TreeNodeDesc.ExpandAll()
            Else

                ' Only the first child with matching text is renamed. It is removed and a new node
                ' is added with the same Tag, so the renamed item moves to the end of the list.
                For Each eligNode As TreeNode In TreeNodeDesc.Nodes
                    'for updating a existing line item description

                    If eligNode.Text = lineItemDescription Then
                        linedesc = eligNode.Tag.ToString()
                        TreeNodeDesc.Nodes.Remove(eligNode)
                        newTreeNodeDesc = New System.Windows.Forms.TreeNode(newLineItemDescription)
                        newTreeNodeDesc.Tag = linedesc
                        newTreeNodeDesc.ImageIndex = 1
                        newTreeNodeDesc.SelectedImageIndex = 1
                        TreeNodeDesc.Nodes.Add(newTreeNodeDesc)
                        TreeNodeDesc.ExpandAll()
                        ' Leaving the loop right after changing Nodes keeps the For Each from
                        ' continuing over a collection that has just been modified.
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first and copies the line items into the first "Y" node it meets at a
    ''' level. If that node's date is not today, the copy goes into its next sibling instead.
    ''' </summary>
    Private Sub CopyLineItemsToTreeView(ByVal NodeCollection As System.Windows.Forms.TreeNodeCollection, ByVal lineItemDescription As String)
        Dim Node As System.Windows.Forms.TreeNode
        Dim NNode As TreeNode
        Dim ParentNode As TreeNode

        ' Each recursive call also sets the cursor, and its Finally resets it to Default, so the
        ' cursor returns to normal as soon as the first nested call ends.
        Me.Cursor = Cursors.WaitCursor
        Try
            For Each Node In NodeCollection
                If (Node.Tag IsNot Nothing AndAlso Node.Tag.ToString().Trim() = "Y") Then
                    ' Any "Y" node whose text before "-" is not a date ends the walk at this
                    ' level. A "Y" node with no "-" at all makes Substring(0, -1) throw, and that
                    ' exception is rethrown to the caller.
                    If WIC.Common.Utilities.IsDate(Node.Text.Substring(0, Node.Text.IndexOf("-"))) = False Then
                        Exit For
                    End If
                    If DateDiff(DateInterval.Day, CDate(Node.Text.Substring(0, Node.Text.IndexOf("-"))), Now, _
                       FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0 Then
                        CopyLineItems(Node, lineItemDescription)

                    Else
                        ' The next sibling gets the copy whatever its own date or Tag is. If the
                        ' node is the last one at its level, nothing is copied.
                        NNode = Node.NextNode
                        If NNode Is Nothing Then Exit For
                        ParentNode = NNode.Parent
                        CopyLineItems(NNode, lineItemDescription)
                    End If

                    ' Only the first "Y" node at a level is handled, whether or not a copy took
                    ' place.
                    Exit For
                Else
                    ' Nodes that are not "Y" nodes are searched through their children.
                    ' Reassigning the parameter doesn't affect the running For Each, which took
                    ' its collection when the loop began.
                    If Node.Nodes.Count > 0 Then
                        NodeCollection = Node.Nodes
                        CopyLineItemsToTreeView(NodeCollection, lineItemDescription)
                    End If
                End If
            Next
            Exit Sub

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the adjunctive eligibility options for the currently selected state WIC ID and
    ''' screen date, passing fixed flags.
    ''' </summary>
    Private Sub CopyAdjunctiveEligibilityOptions()

        LoadAdjunctiveEligibilityOptionValues(mSelectedStateWICID, mSelectedScreenDate, True, False, True)

    End Sub

    ''' <summary>
    ''' Walks the whole tree and applies AddLineItems to today's "Y" node. When a dated node is not
    ''' today's, its next sibling is tried instead, and AddLineItems itself ignores that sibling
    ''' unless it qualifies.
    ''' </summary>
    Private Sub AddLineItemsInTreeView(ByVal NodeCollection As System.Windows.Forms.TreeNodeCollection, ByVal lineItemDescription As String, Optional ByVal newLineItemDescription As String = "")
        Dim Node As System.Windows.Forms.TreeNode
        Dim HandledNode As TreeNode = Nothing
        Dim ParentNode As TreeNode

        Me.Cursor = Cursors.WaitCursor
        Try
            For Each Node In NodeCollection

                If (Node.Text.IndexOf("-") <> -1 AndAlso WIC.Common.Utilities.IsDate(Node.Text.Substring(0, Node.Text.IndexOf("-")))) Then
                    If (DateDiff(DateInterval.Day, CDate(Node.Text.Substring(0, Node.Text.IndexOf("-"))), Now, _
                        FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0) And (Node.Tag.ToString().Trim() = "Y") Then
                        ' HandledNode holds the sibling processed in the Else branch of the
                        ' previous pass. When the loop reaches that same node, it is skipped here
                        ' so the line item is not added twice.
                        If Node IsNot HandledNode Then AddLineItems(Node, lineItemDescription, newLineItemDescription)  '111
                    Else
                        ' Reassigning the loop variable doesn't move the enumerator, which is why
                        ' HandledNode is needed. From here on this pass works on the sibling, so
                        ' the recursion below descends into the sibling's children, not the
                        ' original node's.
                        Node = Node.NextNode
                        If Node Is Nothing Then Exit For
                        ParentNode = Node.Parent
                        AddLineItems(Node, lineItemDescription, newLineItemDescription)
                        HandledNode = Node
                    End If

                End If
                ' Children are searched whatever the date test returned, so today's node can sit
                ' at any depth.
                If Node.Nodes.Count > 0 Then
                    NodeCollection = Node.Nodes
                    AddLineItemsInTreeView(NodeCollection, lineItemDescription, newLineItemDescription)
                End If
            Next
            Exit Sub

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Removes the child whose text equals mIncomeDescription from today's "Y" node, or from the
    ''' next sibling when the current dated node isn't today's. The header total is rewritten from
    ''' lblTotalAmountPerMonthVal, so the label must already hold the new total.
    ''' </summary>
    Private Sub RemoveLineItemFromTreeView(ByVal NodeCollection As System.Windows.Forms.TreeNodeCollection)
        Dim Node As System.Windows.Forms.TreeNode
        Dim ParentNode As TreeNode
        Dim sbnewDescription As System.Text.StringBuilder

        For Each Node In NodeCollection

            If (Node.Text.IndexOf("-") <> -1 AndAlso WIC.Common.Utilities.IsDate(Node.Text.Substring(0, Node.Text.IndexOf("-")))) Then
                If (DateDiff(DateInterval.Day, CDate(Node.Text.Substring(0, Node.Text.IndexOf("-"))), Now, _
                    FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0) And (Node.Tag.ToString().Trim() = "Y") Then

                    For Each eligNode As TreeNode In Node.Nodes
                        If eligNode.Text = mIncomeDescription Then
                            sbnewDescription = New System.Text.StringBuilder(eligNode.Parent.Text.Substring(0, eligNode.Parent.Text.IndexOf("-") + 1))
                            ' Unlike CopyLineItems and AddLineItems, no space is inserted here:
                            ' "<date>-$120.00" becomes "<date>-$350.00".
                            eligNode.Parent.Text = sbnewDescription.Append(lblTotalAmountPerMonthVal.Text.Trim()).ToString()
                            ' TreeNodeCollection.Remove detaches the node from its own parent, so
                            ' removing it through the tree view's root collection still takes it
                            ' out of the date node.
                            mIncomeTreeView.Nodes.Remove(eligNode)
                            Exit For
                        End If
                    Next


                Else
                    ' Unlike the branch above, the sibling is checked for today's date and a "Y"
                    ' Tag before anything is removed from it.
                    Node = Node.NextNode
                    If Node Is Nothing Then Exit For
                    ParentNode = Node.Parent

                    If (Node.Text.IndexOf("-") <> -1 AndAlso WIC.Common.Utilities.IsDate(Node.Text.Substring(0, Node.Text.IndexOf("-")))) Then
                        If (DateDiff(DateInterval.Day, CDate(Node.Text.Substring(0, Node.Text.IndexOf("-"))), Now, _
                            FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0) And (Node.Tag.ToString().Trim() = "Y") Then

                            For Each eligNode As TreeNode In Node.Nodes
                                If eligNode.Text = mIncomeDescription Then

                                    sbnewDescription = New System.Text.StringBuilder(eligNode.Parent.Text.Substring(0, eligNode.Parent.Text.IndexOf("-") + 1))
                                    eligNode.Parent.Text = sbnewDescription.Append(lblTotalAmountPerMonthVal.Text.Trim()).ToString()
                                    mIncomeTreeView.Nodes.Remove(eligNode)
                                    Exit For
                                End If
                            Next

                        End If
                    End If
                End If
            End If

            ' Node may now be the sibling, so the recursion descends into the sibling's children.
            If Node.Nodes.Count > 0 Then
                NodeCollection = Node.Nodes
                RemoveLineItemFromTreeView(NodeCollection)
            End If


        Next

    End Sub

    ''' <summary>
    ''' Copies the form's pending-proof, household-size and certification values onto
    ''' CurrentIncomeContact. It needs CurrentIncomeContact to be set.
    ''' </summary>
    Private Sub AssignCurrentIncomeContactDetails()
        CurrentIncomeContact.IsPendingProof = chkPendingProofOfIncome.Checked
        'Set the Presumptive Eligibility Date for Saving pending proof of Income

        If chkPendingProofOfIncome.Checked = True Then
            ' Pending proof stamps today as the presumptive eligibility date. Clearing the
            ' checkbox resets that date to Nothing.
            CurrentIncomeContact.PresumptiveEligibilityDate = Today
        Else
            CurrentIncomeContact.PresumptiveEligibilityDate = Nothing
        End If

        ' A non-numeric entry leaves the previous HouseholdSize in place. CInt rounds to even, so
        ' "2.5" stores 2 and "3.5" stores 4.
        If IsNumeric(txtHouseHoldSize.Text.Trim()) = True Then
            CurrentIncomeContact.HouseholdSize = CInt(txtHouseHoldSize.Text.Trim())
        End If

        '10676
        If Me.IsInvokedFromCGS Then
            CurrentIncomeContact.CertStartDate = mCertStartDate
        End If
    End Sub

    ''' <summary>
    ''' Sets the enabled state of the adjunctive checkbox/combo pairs, the household size box and
    ''' the Copy and Add buttons from a flag that depends on the original screen date. When
    ''' resetControlValues is True, it also clears their values.
    ''' </summary>
    Private Sub EnableDisableControls(ByVal boolFlag As Boolean, ByVal strOrgScrDate As Date, Optional ByVal resetControlValues As Boolean = True)
        Dim cntrl As System.Windows.Forms.Control
        Dim chkbox As CheckBox
        Dim cbo As ComboBox

        '10557
        If DateTime.Compare(strOrgScrDate, DateTime.MinValue) = 0 Then
            'This path would be followed during Lead Application Intake Person search, since screen data is not initialized yet
        Else
            ' With a real date the meaning of the flag is inverted. A date of today with False
            ' passed in gives True, a date of today with True gives False, and any other day gives
            ' False. DateTime.MinValue passes the flag through unchanged.
            If DateDiff(DateInterval.Day, strOrgScrDate, Now, _
             FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0 And boolFlag = False Then
                boolFlag = True
            Else
                boolFlag = False
            End If
        End If
        '10557 END


        For Each cntrl In pnlAdjunctiveEligibility.Controls
            ' Only visible controls of exactly chkAdjElig1's type count as checkboxes. The control
            ' right after each one in the panel's order must be its ComboBox, or the DirectCast
            ' throws.
            If cntrl.Visible = True AndAlso cntrl.[GetType]() Is chkAdjElig1.[GetType]() Then
                chkbox = DirectCast(cntrl, CheckBox)
                cbo = DirectCast(pnlAdjunctiveEligibility.Controls.Item(pnlAdjunctiveEligibility.Controls.IndexOf(cntrl) + 1), ComboBox)
                chkbox.Enabled = boolFlag
                ' When values are reset, the combo's Enabled state is left as it was. Otherwise
                ' each combo is enabled exactly when its checkbox is checked.
                If resetControlValues Then
                    chkbox.Checked = False
                    cbo.SelectedIndex = -1
                ElseIf Not resetControlValues Then
                    If chkbox.Checked Then
                        cbo.Enabled = True
                    Else
                        cbo.Enabled = False
                    End If
                End If
            End If
        Next
        txtHouseHoldSize.Enabled = boolFlag
        ' The household size box is emptied in every case, not only when values are reset.
        txtHouseHoldSize.Text = ""
        btnCopy.Enabled = boolFlag
        btnAdd.Enabled = boolFlag
        ' Enabling also unbinds the current income grid, so a caller must rebind it afterwards to
        ' show items again.
        If boolFlag = True Then
            dgCurrentIncome.DataSource = Nothing
            dgCurrentIncome.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Enables editing when either the original screen date or the screen date is today. Both
    ''' strings must be valid dates, because CDate throws otherwise. Unlike EnableDisableControls,
    ''' it clears no values and leaves the Copy button alone.
    ''' </summary>
    Private Sub EnableDisableControlsBasedOnOriginalScreenDate(ByVal ScreenDate As String, ByVal strOrgScrDate As String)
        Dim Enabled As Boolean
        Dim cntrl As System.Windows.Forms.Control
        Dim chkbox As CheckBox
        Dim cbo As ComboBox

        If (DateDiff(DateInterval.Day, CDate(strOrgScrDate), Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0) Or _
           (DateDiff(DateInterval.Day, CDate(ScreenDate), Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) = 0) Then
            Enabled = True
        End If
        EnableDisableProofOfIncome() ' 11241 fees tab then income tab didn't clear Proof of Income

        For Each cntrl In pnlAdjunctiveEligibility.Controls
            If cntrl.Visible = True AndAlso cntrl.[GetType]() Is chkAdjElig1.[GetType]() Then
                chkbox = DirectCast(cntrl, CheckBox)
                cbo = DirectCast(pnlAdjunctiveEligibility.Controls.Item(pnlAdjunctiveEligibility.Controls.IndexOf(cntrl) + 1), ComboBox)
                chkbox.Enabled = Enabled
                ' When enabling, an unchecked pair keeps its combo's current Enabled state. When
                ' disabling, every combo is turned off.
                If Enabled = True Then
                    If chkbox.Checked = True Then
                        cbo.Enabled = True
                    End If
                Else
                    cbo.Enabled = False
                End If
            End If
        Next
        txtHouseHoldSize.Enabled = Enabled
        btnAdd.Enabled = Enabled

        ' Edit and Delete need both editing allowed and at least one visible grid row.
        If dgCurrentIncome.VisibleRowCount > 0 AndAlso Enabled <> False Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True

        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The business rule decides whether pending proof of income may be used. When it may not, the
    ''' box is unchecked before it is disabled, so no stale check survives.
    ''' </summary>
    Private Sub EnableDisableProofOfIncome()
        If BusinessRules.GetClnAllowPendingProofIncome Then
            chkPendingProofOfIncome.Enabled = True
        Else
            chkPendingProofOfIncome.Checked = False
            chkPendingProofOfIncome.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the panel's checkbox/combo pairs from the adjunctive eligibility list, either active
    ''' rows only or all rows. Each row's ADJUNCTIVETYPE chooses which dictionary list of proofs
    ''' feeds its combo.
    ''' </summary>
    Private Sub PopulateAdjunctiveEligiblityList(ByVal Active As Boolean)

        Dim dsAdjunctives As New Data.DataView
        Dim row As Data.DataRowView
        Dim adjElgRow As WIC.Participant.dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow
        Dim i As Integer = 0
        Dim j As Integer = 1
        If Active Then
            dsAdjunctives = mAdjunctiveEligibilty.ActiveAdjunctiveEligibilities()
        Else
            dsAdjunctives = mAdjunctiveEligibilty.AdjunctiveEligibilities("", "", True)
        End If

        ' Only the last Sort assignment takes effect, so rows are ordered by ACTIVE descending,
        ' and "Y" rows come before "N" rows.
        dsAdjunctives.Sort = "ADJUNCTIVEID asc"
        dsAdjunctives.Sort = "ACTIVE Desc"
        If dsAdjunctives.Count > 0 Then
            For Each row In dsAdjunctives

                ' The panel holds pairs at indexes (0,1), (2,3) and so on. With 8 controls, four
                ' rows are shown and the fifth, with i = 8, stops the loop.
                If i > pnlAdjunctiveEligibility.Controls.Count - 1 Then
                    Exit For
                End If
                adjElgRow = row.Row

                Dim chkbox As CheckBox = DirectCast(pnlAdjunctiveEligibility.Controls.Item(i), CheckBox)
                Dim cbo As ComboBox = DirectCast(pnlAdjunctiveEligibility.Controls.Item(j), ComboBox)
                ' Checkbox tags follow the control index ("C0", "C2", "C4"), while combo tags
                ' carry the row's ADJUNCTIVEID.
                chkbox.Tag = "C" + i.ToString()
                cbo.Tag = CStr(adjElgRow.ADJUNCTIVEID)
                chkbox.Text = adjElgRow.NAME
                chkbox.Visible = True
                Select Case adjElgRow.ADJUNCTIVETYPE
                    Case 1

                        If Active Then
                            mFoodStampsProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_FOODSTAMP, True, False) '10676
                        Else
                            mFoodStampsProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_FOODSTAMP, False, False)
                        End If
                        ' The proof handler is detached before rebinding, so the selection changes
                        ' caused by setting DataSource don't reach it.
                        RemoveHandler cbo.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
                        ' A fresh BindingContext per combo keeps two combos bound to the same
                        ' proof list from sharing one current position and selection.
                        cbo.BindingContext = New BindingContext
                        ' An empty proof list leaves the combo's earlier DataSource in place.
                        If mFoodStampsProofs.Count > 0 Then
                            mFoodStampsProofs.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                            cbo.DataSource = mFoodStampsProofs
                            cbo.ValueMember = "ExternalID"
                            cbo.DisplayMember = "Description"

                        End If
                    Case 2

                        If Active Then
                            mTanfProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_TANF_MFIP_WTAP_MSA, True, False) '10676

                        Else
                            mTanfProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_TANF_MFIP_WTAP_MSA, False, False)
                        End If

                        RemoveHandler cbo.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
                        cbo.BindingContext = New BindingContext
                        If mTanfProofs.Count > 0 Then
                            mTanfProofs.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                            cbo.DataSource = mTanfProofs
                            cbo.ValueMember = "ExternalID"
                            cbo.DisplayMember = "Description"
                        End If
                    Case 3

                        If Active Then
                            mMedicaidProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_MEDICAID, True, False) '10676
                        Else
                            mMedicaidProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_MEDICAID, False, False)
                        End If

                        cbo.BindingContext = New BindingContext
                        RemoveHandler cbo.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
                        If mMedicaidProofs.Count > 0 Then
                            mMedicaidProofs.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                            cbo.DataSource = mMedicaidProofs
                            cbo.ValueMember = "ExternalID"
                            cbo.DisplayMember = "Description"
                        End If
                    Case 4

                        If Active Then
                            mFdpirProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_FDPIR, True, False) '10676
                        Else
                            mFdpirProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_FDPIR, False, False)
                        End If

                        cbo.BindingContext = New BindingContext

                        RemoveHandler cbo.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
                        If mFdpirProofs.Count > 0 Then
                            mFdpirProofs.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                            cbo.DataSource = mFdpirProofs
                            cbo.ValueMember = "ExternalID"
                            cbo.DisplayMember = "Description"
                        End If
                    Case Else

                        If Active Then
                            mOtherAdjunctiveProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_OTHER, True, False)
                        Else
                            mOtherAdjunctiveProofs = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ADJUNCTIVEPROOF_OTHER, False, False)
                        End If

                        RemoveHandler cbo.SelectedIndexChanged, AddressOf cboAdjEligProof1_SelectedIndexChanged
                        cbo.BindingContext = New BindingContext
                        If mOtherAdjunctiveProofs.Count > 0 Then
                            mOtherAdjunctiveProofs.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                            cbo.DataSource = mOtherAdjunctiveProofs
                            cbo.ValueMember = "ExternalID"
                            cbo.DisplayMember = "Description"
                        End If


                End Select
                ' Type 0 rows hide their combo. Other types show it with no selection and disable
                ' it when a selection had been made.
                If adjElgRow.ADJUNCTIVETYPE <> 0 Then
                    cbo.Visible = True
                    If cbo.SelectedIndex <> -1 Then
                        cbo.SelectedIndex = -1
                        cbo.Enabled = False
                    End If
                Else
                    cbo.Visible = False

                End If
                ' This check runs after the type check and overrides it: an active row always
                ' shows both controls, unchecked and cleared, and an inactive row hides both.
                If adjElgRow.ACTIVE = "Y" Then
                    cbo.Visible = True
                    chkbox.Visible = True
                    If cbo.SelectedIndex <> -1 Then
                        cbo.SelectedIndex = -1
                        cbo.Enabled = False
                    End If
                    If chkbox.Checked Then
                        chkbox.Checked = False
                    End If
                Else
                    cbo.Visible = False
                    chkbox.Visible = False
                End If
                ' Each row uses one checkbox/combo pair, so both indexes move on by two.
                i = i + 2
                j = j + 2
            Next
        Else
            ' An empty view hides every panel control only in active mode. In the all-rows mode,
            ' the controls keep their state.
            If Active Then
                For Each cntrl As Control In pnlAdjunctiveEligibility.Controls
                    cntrl.Visible = False
                Next
            End If
        End If
        ' Layout is redone on every path, including the empty one.
        RearrangeControls()
    End Sub


    Private Sub EnableFormControls(ByVal status As Boolean)
        btnCopy.Enabled = status
    End Sub
    ''' <summary>
    ''' Fills each income item's display fields, binds the items to the grid, and refreshes the
    ''' total label.
    ''' </summary>
    Private Sub BindCurrentIncomeGrid() ''10058
        Dim currentItem As IncomeItem
        Try
            dgCurrentIncome.Enabled = True
            For Each currentItem In mIncomeItems
                With currentItem
                    .Description = CtlIncomeHistory.LineItemDescription(currentItem)
                    ' Only the first character of FrequencyCode is used as the key. An empty code
                    ' makes Substring throw.
                    .FrequencyDescription = GetFrequencyDescription(.FrequencyCode.Substring(0, 1))
                    ' The displayed AmountPerMonth is FrequencyAmount formatted as currency with
                    ' two decimals. It is not derived from Amount.
                    .AmountPerMonth = FormatCurrency(.FrequencyAmount, 2)
                    ' While mArrayListsAdded4Copy is False, each item is appended to the parallel
                    ' lists, so index k refers to the same item in every list. This method never
                    ' sets the flag, so calling it again while the flag is False appends
                    ' duplicates.
                    If Not mArrayListsAdded4Copy Then
                        mFrequencyList.Add(.FrequencyCode.Substring(0, 1))
                        mDescriptionList.Add(.Description)
                        mAmtPerMonthList.Add(.Amount)
                        mLineItemList.Add(.LineItemId)
                        mHoursPerWeek.Add(.HoursPerWeek)
                        mDuration.Add(.Duration)
                        mProofOfIncome.Add(.ProofOfIncome)
                        .IsCopied = False
                        .OriginalScreenDate = CurrentIncomeContact.OriginalScreenDate
                    End If
                End With
            Next
            dgCurrentIncome.DataSource = mIncomeItems
            dgCurrentIncome.Refresh()
            ' Sets the label total that the tree-view helpers read for their headers.
            DisplayAmountPerMonth(mIncomeItems)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the INCOMEFREQUENCY dictionary description for the first character of the code. An
    ''' empty code throws.
    ''' </summary>
    Private Function GetFrequencyDescription(ByVal frequencyCode As String) As String

        ' Load the Description for a given frequency code
        Dim freqDescription As String = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.INCOMEFREQUENCY, frequencyCode.Substring(0, 1), False)
        Return (freqDescription)
    End Function

    ''' <summary>
    ''' Sums FrequencyAmount across items into lblTotalAmountPerMonthVal. An empty collection shows
    ''' "$0.00".
    ''' </summary>
    Private Sub DisplayAmountPerMonth(ByVal items As WIC.Participant.IncomeItems)
        Dim amountpermonth As Double
        Dim item As WIC.Participant.IncomeItem
        'INC0011516
        'add the frequency amounts
        For Each item In items
            amountpermonth = amountpermonth + (Convert.ToDouble(item.FrequencyAmount))
        Next
        ' A sum of 1234.5 shows as "$1,234.50". A total of zero or below, including a negative
        ' one, shows "$0.00".
        If amountpermonth > 0 Then
            lblTotalAmountPerMonthVal.Text = amountpermonth.ToString("$#,##0.00")
        Else
            lblTotalAmountPerMonthVal.Text = "$0.00"
        End If
        'End of INC0011516 
    End Sub

#End Region

End Class
