''' <summary>
''' Lets the user choose which of eight selection variables a peer group is assessed on, and edit
''' each variable's priority and its range, choice or yes/no value. The Load handler fetches a typed
''' options dataset through the vendor service agent. It groups each variable's controls into a
''' per-category list whose position matches the dataset's variable row order, then fills those
''' controls; the agent and dataset stay in fields for the save. While the user edits, the check box
''' and priority handlers keep mPriorityAssignments and the priority boxes in one consistent order
''' through ReorderPriorities. Saving compacts the priorities to 1..n, writes the controls back into
''' the value rows and collects verification rules, then either sends the dataset back through the
''' agent or rolls back every change. PeerGroup must be set before the form loads, because the fetch
''' and any newly created rows use it.
''' </summary>
Public Class frmPeerGroupAssessmentOptions
    ''' <summary>
    ''' One slot per category, indices 0 to 7, holding the priority shown for that category, with 0
    ''' meaning none. The Load loop takes its category range from these bounds, so this size fixes
    ''' the number of categories.
    ''' </summary>
    Private mPriorityAssignments(7) As Integer
    ''' <summary>
    ''' Outer index is the category (0 to 7) and must match the row order of PeerGroupVariable. Each
    ''' inner list holds the check box at 0 and the priority box at 1, then the value controls, with
    ''' the average label last. Categories 0 to 3 have five entries (min, max, average); categories
    ''' 4 to 7 have four (combo or group box, average).
    ''' </summary>
    Private mCategoryControls As New List(Of List(Of System.Windows.Forms.Control))
    ''' <summary>
    ''' Read by Load to fetch the options and by btnSave_Click to stamp newly created value rows.
    ''' </summary>
    Private mPeerGroup As Integer
    Private mPeerGroupName As String
    ''' <summary>
    ''' Whatever the caller assigns is replaced in Load by the count read from the dataset.
    ''' </summary>
    Private mVendorCount As Integer
    ''' <summary>
    ''' Created in Load and reused by btnSave_Click, so Save depends on Load having succeeded.
    ''' </summary>
    Private mAgent As WIC.ServiceAgents.VendorServicesAgent
    ''' <summary>
    ''' Filled once in Load and edited in place by btnSave_Click. A successful save replaces it with
    ''' the dataset the agent returns; a failed save rolls it back with RejectChanges.
    ''' </summary>
    Private mOptionsDS As WIC.Vendor.dsPeerGroupOptions

    ''' <summary>
    ''' Must be assigned before the form is shown, since the Load handler passes it straight to
    ''' GetPeerGroupAssessmentOptions.
    ''' </summary>
    Public Property PeerGroup() As Integer
        Get
            Return mPeerGroup
        End Get
        Set(ByVal Value As Integer)
            mPeerGroup = Value
        End Set
    End Property

    ''' <summary>
    ''' Only displayed, in lblPeerGroup; nothing in this form writes it.
    ''' </summary>
    Public Property PeerGroupName() As String
        Get
            Return mPeerGroupName
        End Get
        Set(ByVal Value As String)
            mPeerGroupName = Value
        End Set
    End Property

    ''' <summary>
    ''' Set in Load from the first cell of the VendorCount table, falling back to 0.
    ''' </summary>
    Public Property VendorCount() As Integer
        Get
            Return mVendorCount
        End Get
        Set(ByVal Value As Integer)
            mVendorCount = Value
        End Set
    End Property

#Region "Form Event Handlers"

    ''' <summary>
    ''' The steps run in a fixed order: fetch the data, tag controls, build the category lists, fill
    ''' each category, then disable inactive categories and format the numeric range boxes. The
    ''' later steps index mCategoryControls, so they depend on the lists being built first.
    ''' </summary>
    Private Sub frmPeerGroupAssessmentOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Sets the icon on the form.
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.VendorMain)

        'Sets the help file location
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
        ' The help topic is looked up by ID, so the keyword passed below is matched as a topic ID
        ' in the help file beside the application folder.
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "19300")

        ' Any failure during loading is passed to HandleException with the form caption, and the
        ' form is left as far as it got.
        Try
            'Call data access to obtain the assessment options.
            mAgent = New WIC.ServiceAgents.VendorServicesAgent
            ' The returned dataset carries the vendor count, the variable definitions, their
            ' stored values, and the lists for the two combo boxes.
            mOptionsDS = mAgent.GetPeerGroupAssessmentOptions(PeerGroup)

            'Set the vendor count
            If mOptionsDS.VendorCount.Rows.Count > 0 AndAlso Not IsDBNull(mOptionsDS.VendorCount.Rows(0)(0)) Then
                ' A missing row or a DBNull cell gives 0, so the label always shows a number, for
                ' example "12 Vendors" or "0 Vendors".
                VendorCount = CType(mOptionsDS.VendorCount.Rows(0)(0), Integer)
            Else
                VendorCount = 0
            End If

            Me.lblVendorCount.Text = String.Concat(VendorCount, " Vendors")

            'Set the Peer Group
            Me.lblPeerGroup.Text = PeerGroupName

            'Assign the name of controls to the tag property.  This will allow for form verifications.
            For Each ctlMain As Control In Me.Controls
                ' The Tag copies the control's Name so that verification rules built in
                ' btnSave_Click and ValidatePriorities can point at the offending control. Only
                ' the form's direct children and their immediate children are tagged here.
                ctlMain.Tag = ctlMain.Name

                For Each ctlSub As Control In ctlMain.Controls
                    ctlSub.Tag = ctlSub.Name
                Next
            Next

            'Place the controls in a collection that can be sorted and refer to those controls in the filings.
            For ctr As Integer = LBound(mPriorityAssignments) To UBound(mPriorityAssignments)
                'Create a list of controls for this category of options.  Control 0 will be the checkbox.
                'Control 1 will be the textbox containing the priority.  Control 2 will be the minimum range. 
                'Control 3 will be the maximum range.  Control 4 will be the average.
                mCategoryControls.Add(New List(Of System.Windows.Forms.Control))
                ' ctr also indexes PeerGroupVariable.Rows below, so the dataset must return at
                ' least eight variable rows in exactly this category order. Before this block, the
                ' check box text is set to the variable's name plus two trailing spaces; the
                ' literal comparisons with "Square Footage  " and "Number of Cash Registers  "
                ' depend on those spaces.
                Select Case ctr
                    Case 0 '*Sales Volume
                        mCategoryControls(ctr).Add(Me.chkSalesVolume)
                        mCategoryControls(ctr).Add(Me.txtSalesVolume)
                        mCategoryControls(ctr).Add(Me.txtSalesVolumeMin)
                        mCategoryControls(ctr).Add(Me.txtSalesVolumeMax)
                        mCategoryControls(ctr).Add(Me.lblSalesVolumeAvg)

                    Case 1 '*WIC Sales
                        mCategoryControls(ctr).Add(Me.chkWICSales)
                        mCategoryControls(ctr).Add(Me.txtWicSales)
                        mCategoryControls(ctr).Add(Me.txtWicSalesMin)
                        mCategoryControls(ctr).Add(Me.txtWicSalesMax)
                        mCategoryControls(ctr).Add(Me.lblWICSalesAvg)

                    Case 2 '*# of Cash Registers
                        mCategoryControls(ctr).Add(Me.chkCashRegisters)
                        mCategoryControls(ctr).Add(Me.txtCashRegisters)
                        mCategoryControls(ctr).Add(Me.txtCashRegistersMin)
                        mCategoryControls(ctr).Add(Me.txtCashRegistersMax)
                        mCategoryControls(ctr).Add(Me.lblRegisterCountAvg)

                    Case 3 '*Square Footage
                        mCategoryControls(ctr).Add(Me.chkSquareFootage)
                        mCategoryControls(ctr).Add(Me.txtSquareFootage)
                        mCategoryControls(ctr).Add(Me.txtSquareFootageMin)
                        mCategoryControls(ctr).Add(Me.txtSquareFootageMax)
                        mCategoryControls(ctr).Add(Me.lblSquareFootageAvg)

                    ' Geographic Area and Store Type have no min/max pair, so the combo box sits
                    ' at index 2 and the average label at index 3. The combo is bound to its
                    ' dataset table before its selection is restored below.
                    Case 4 '*Geographic Area
                        mCategoryControls(ctr).Add(Me.chkGeographicArea)
                        mCategoryControls(ctr).Add(Me.txtGeographicArea)
                        mCategoryControls(ctr).Add(Me.cboGeographicArea)
                        mCategoryControls(ctr).Add(Me.lblGeographicAreaAvg)

                        'Set the geographic area list
                        Me.cboGeographicArea.DataSource = mOptionsDS.GeographicAreas

                    Case 5 '*Type of Store
                        mCategoryControls(ctr).Add(Me.chkStoreType)
                        mCategoryControls(ctr).Add(Me.txtStoreType)
                        mCategoryControls(ctr).Add(Me.cboStoreType)
                        mCategoryControls(ctr).Add(Me.lblStoreTypeAvg)

                        'Set the store type list
                        Me.cboStoreType.DataSource = mOptionsDS.StoreTypes

                    ' The group box at index 2 is read through its Controls collection, where
                    ' Controls(0) is treated as the "N" answer and Controls(1) as the "Y" answer.
                    Case 6 '*Scanners
                        mCategoryControls(ctr).Add(Me.chkScanners)
                        mCategoryControls(ctr).Add(Me.txtScanners)
                        mCategoryControls(ctr).Add(Me.grpScanners)
                        mCategoryControls(ctr).Add(Me.lblScannersAvg)

                    Case 7 '*Above 50%
                        mCategoryControls(ctr).Add(Me.chkAbove50Percent)
                        mCategoryControls(ctr).Add(Me.txtAbove50Percent)
                        mCategoryControls(ctr).Add(Me.grpAbove50Percent)
                        mCategoryControls(ctr).Add(Me.lblAbove50PercentAvg)

                End Select

                '*Set the category from the list of variables.
                If mCategoryControls(ctr).Count > 0 Then
                    'Sets the name of the selection variable
                    mCategoryControls(ctr).Item(0).Text = IIf(IsDBNull(mOptionsDS.PeerGroupVariable.Rows(ctr).Item(1)), "", mOptionsDS.PeerGroupVariable.Rows(ctr).Item(1) & "  ")

                    'Get the peer group variable value row
                    With mOptionsDS.PeerGroupVariableValue
                        'Set the filter to get just this selection variable.
                        .DefaultView.RowFilter = "VariableID = " & mOptionsDS.PeerGroupVariable.Rows(ctr).Item(mOptionsDS.PeerGroupVariable.VariableIDColumn)

                        'If there is an entry in the peer group variable table, then set the values.
                        If .DefaultView.Count > 0 Then
                            '*Evaluate the average
                            If Not IsDBNull(.DefaultView(0)(.AverageColumn.Ordinal)) Then
                                ' Only categories 0 to 3 have the average at index 4. Categories 0
                                ' and 1 use money format. Categories 2 and 3 use a grouped whole
                                ' number unless the check box text matches one of the two literal
                                ' names, in which case the value is converted to a Long and shown
                                ' without separators; for example, 1234.6 would show as "1235"
                                ' rather than "1,235".
                                If ctr < 4 Then
                                    If ctr >= 0 AndAlso ctr <= 1 Then
                                        'Format as money
                                        mCategoryControls(ctr)(4).Text = FormatNumbers(.DefaultView(0)(.AverageColumn.Ordinal), True)
                                    ElseIf Not mCategoryControls(ctr)(0).Text = "Square Footage  " And _
                                        Not mCategoryControls(ctr)(0).Text = "Number of Cash Registers  " Then
                                        'Format as numbers with no fractions
                                        mCategoryControls(ctr)(4).Text = FormatNumbers(.DefaultView(0)(.AverageColumn.Ordinal), False)
                                    ElseIf Not IsDBNull(.DefaultView(0)(.AverageColumn.Ordinal)) Then
                                        mCategoryControls(ctr)(4).Text = CStr(CLng((CType(.DefaultView(0)(.AverageColumn.Ordinal), Long))))
                                    End If
                                Else
                                    ' Categories 4 to 7 keep their average label at index 3, and
                                    ' the value is assigned unformatted.
                                    mCategoryControls(ctr)(3).Text = .DefaultView(0)(.AverageColumn.Ordinal)
                                End If
                            End If

                            '*Default this check box for value selection variables
                            mCategoryControls(ctr)(0).Enabled = UCase(mOptionsDS.PeerGroupVariable.Rows(ctr).Item(mOptionsDS.PeerGroupVariable.ActiveColumn)) = "Y"

                            '*Set the category for this variable.
                            If mCategoryControls(ctr)(0).Enabled Then
                                ' The check box is only loaded when the variable's Active column
                                ' is "Y", compared in any case. A DBNull or "N" Include value
                                ' leaves it unchecked, and any other value checks it. When this
                                ' checks the box, CheckedChanged runs IncludeValueModified first,
                                ' which assigns a provisional priority of Max + 1; the block below
                                ' then overwrites the box and the array slot with the stored
                                ' priority.
                                CType(mCategoryControls(ctr)(0), System.Windows.Forms.CheckBox).Checked = _
                                    IIf((IsDBNull(.DefaultView(0)(.IncludeColumn.Ordinal)) OrElse .DefaultView(0)(.IncludeColumn.Ordinal) = "N"), False, True)
                            End If

                            '*Display the priority
                            If Not IsDBNull(.DefaultView(0)(.PriorityColumn.Ordinal)) AndAlso .DefaultView(0)(.PriorityColumn.Ordinal) > 0 Then
                                ' Only a positive stored priority is shown and remembered in
                                ' mPriorityAssignments; DBNull or 0 leaves the box blank and the
                                ' slot at 0.
                                mCategoryControls(ctr)(1).Text = .DefaultView(0)(.PriorityColumn.Ordinal)
                                mPriorityAssignments(ctr) = CType(mCategoryControls(ctr)(1).Text, Integer)
                            Else
                                mCategoryControls(ctr)(1).Text = ""
                                mPriorityAssignments(ctr) = 0
                            End If

                            '*Set the values for the range of values and selection
                            Select Case ctr
                                ' FindString returns the first item whose text begins with the
                                ' stored string, ignoring case, or -1 when none does. A stored
                                ' value with no match therefore leaves the combo with no
                                ' selection, the same as a DBNull value.
                                Case 4, 5 'Geographic Area and Store Type
                                    If Not IsDBNull(.DefaultView(0)(.SingleValueColumn.Ordinal)) Then
                                        CType(mCategoryControls(ctr)(2), ComboBox).SelectedIndex = CType(mCategoryControls(ctr)(2), ComboBox).FindString(CType(.DefaultView(0)(.SingleValueColumn.Ordinal), String))
                                    Else
                                        CType(mCategoryControls(ctr)(2), ComboBox).SelectedIndex = -1
                                    End If

                                ' A stored "N" checks Controls(0) and a stored "Y" checks
                                ' Controls(1); any other text clears both. DBNull leaves the
                                ' buttons as designed.
                                Case 6, 7 'Scanner Yes/No and Above 50% Yes/No
                                    If Not IsDBNull(.DefaultView(0)(.SingleValueColumn.Ordinal)) Then
                                        CType(mCategoryControls(ctr)(2).Controls(0), RadioButton).Checked = .DefaultView(0)(.SingleValueColumn.Ordinal) = "N"
                                        CType(mCategoryControls(ctr)(2).Controls(1), RadioButton).Checked = .DefaultView(0)(.SingleValueColumn.Ordinal) = "Y"
                                    End If

                                ' Sales Volume and WIC Sales ranges are shown as whole-unit money.
                                ' The average label, already filled above, is passed through
                                ' FormatNumbers again as money.
                                Case 0, 1
                                    'Set min/max range
                                    mCategoryControls(ctr)(2).Text = FormatNumbers(.DefaultView(0)(.MinimumValueColumn.Ordinal), True)
                                    mCategoryControls(ctr)(3).Text = FormatNumbers(.DefaultView(0)(.MaximumValueColumn.Ordinal), True)

                                    If mCategoryControls(ctr)(4).Text.Length > 0 Then
                                        mCategoryControls(ctr)(4).Text = FormatNumbers(mCategoryControls(ctr)(4).Text, True)
                                    End If

                                ' Category 2 or 3 (registers, square footage), chosen by the same
                                ' literal name test as for the average. A matching name with a
                                ' DBNull value leaves the box unchanged. The four boxes are
                                ' regrouped later in Load by TextBox_Numeric_Validating, so "1500"
                                ' ends up as "1,500".
                                Case Else
                                    If Not mCategoryControls(ctr)(0).Text = "Square Footage  " And _
                                        Not mCategoryControls(ctr)(0).Text = "Number of Cash Registers  " Then

                                        mCategoryControls(ctr)(2).Text = FormatNumbers(.DefaultView(0)(.MinimumValueColumn.Ordinal), False)
                                    ElseIf Not IsDBNull(.DefaultView(0)(.MinimumValueColumn.Ordinal)) Then
                                        mCategoryControls(ctr)(2).Text = CStr(CLng((CType(.DefaultView(0)(.MinimumValueColumn.Ordinal), Long))))
                                    End If

                                    If Not mCategoryControls(ctr)(0).Text = "Square Footage  " And _
                                        Not mCategoryControls(ctr)(0).Text = "Number of Cash Registers  " Then

                                        mCategoryControls(ctr)(3).Text = FormatNumbers(.DefaultView(0)(.MaximumValueColumn.Ordinal), False)
                                    ElseIf Not IsDBNull(.DefaultView(0)(.MaximumValueColumn.Ordinal)) Then
                                        mCategoryControls(ctr)(3).Text = CStr(CLng((CType(.DefaultView(0)(.MaximumValueColumn.Ordinal), Long))))
                                    End If

                                    If mCategoryControls(ctr)(4).Text.Length > 0 Then
                                        If Not mCategoryControls(ctr)(0).Text = "Square Footage  " And _
                                            Not mCategoryControls(ctr)(0).Text = "Number of Cash Registers  " Then

                                            mCategoryControls(ctr)(4).Text = FormatNumbers(mCategoryControls(ctr)(4).Text, False)
                                        End If
                                    End If

                            End Select
                        End If

                        'Enable or disable the selection rules.
                        For ctr2 As Integer = 1 To mCategoryControls(ctr).Count - 1
                            ' Every dependent control follows the check box, whether or not a
                            ' stored value row was found for this variable.
                            mCategoryControls(ctr)(ctr2).Enabled = CType(mCategoryControls(ctr)(0), CheckBox).Checked
                        Next
                    End With
                End If
            Next

            'Disable controls in this object where the peer group variable is inactive.
            For ctr As Integer = 0 To mCategoryControls.Count - 1
                ' Handing the disabled check box to IncludeValueModified applies the same
                ' enable/disable rules as a click. If the box is unchecked and its priority box
                ' has text, that priority is released and the others are renumbered.
                If Not mCategoryControls(ctr)(0).Enabled Then IncludeValueModified(mCategoryControls(ctr)(0), Nothing)
            Next

            'Force a validation so that the minimums and maximums are formatted correctly.
            Dim ce As New System.ComponentModel.CancelEventArgs
            ' A single CancelEventArgs is shared because its Cancel flag is never read here. The
            ' calls only reformat the four register and square-footage boxes.
            TextBox_Numeric_Validating(Me.txtSquareFootageMin, ce)
            TextBox_Numeric_Validating(Me.txtSquareFootageMax, ce)
            TextBox_Numeric_Validating(Me.txtCashRegistersMin, ce)
            TextBox_Numeric_Validating(Me.txtCashRegistersMax, ce)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

#Region "Control Event Handlers"

    ''' <summary>
    ''' Setting DialogResult closes a modally shown form without touching the dataset.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Works in two phases. First it turns the priority boxes into a gap-free 1..n order
    ''' (final_priorities). Then it copies each category's controls into its value row, collecting
    ''' verification rules. Only when no rule was raised is the dataset sent to the agent and OK
    ''' returned.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' include never changes, so the later test an_include = include is the same as testing
            ' for a checked box.
            Dim include As Boolean = True
            Dim an_include As Boolean
            Dim rules As New DRALENIA.BPDS.Rules
            Dim row As WIC.Vendor.dsPeerGroupOptions.PeerGroupVariableValueRow
            Dim cbo As ComboBox
            Dim ctr As Integer

            'Reprioritize selection variables
            Dim priority As Integer
            ' priorities holds each category's key, and idx carries the category index along
            ' through the sort so each renumbered value can be mapped back.
            Dim priorities(mCategoryControls.Count - 1) As Integer
            Dim idx(mCategoryControls.Count - 1) As Integer
            Dim final_priorities(mCategoryControls.Count - 1) As Integer

            'Get the top priority value.
            For ctr = 0 To mCategoryControls.Count - 1
                ' This finds the largest priority typed into any box, comparing the text
                ' numerically. Blank boxes are skipped.
                If mCategoryControls(ctr)(1).Text.Length > 0 AndAlso _
                    mCategoryControls(ctr)(1).Text > priority Then

                    priority = CInt(mCategoryControls(ctr)(1).Text)
                End If

                ' idx starts as the identity order 0..7 before the sort permutes it.
                idx(ctr) = ctr

                ' A blank or non-numeric priority counts as 0, which keeps that category out of
                ' the renumbering.
                priorities(ctr) = CInt(IIf(IsNumeric(mCategoryControls(ctr)(1).Text), mCategoryControls(ctr)(1).Text, 0))
            Next

            'Place selected categories into the bottom of the stack.
            For ctr = 0 To mCategoryControls.Count - 1
                ' Checked categories whose priority box is blank are appended after the current
                ' maximum in category order. For example, with a maximum of 3 and blank boxes on
                ' categories 2 and 6, they become 4 and 5.
                If mCategoryControls(ctr)(1).Text.Length = 0 AndAlso _
                    CType(mCategoryControls(ctr)(0), CheckBox).Checked Then
                    priority += 1
                    priorities(ctr) = priority
                End If
            Next

            'Sort the array
            System.Array.Sort(priorities, idx)

            'Renumber the priorities so that no gaps exist.
            priority = 1
            ' After Array.Sort orders the keys ascending and applies the same moves to idx, the
            ' zeros come first. This loop numbers the positive keys 1, 2, 3 and so on. For
            ' example, keys 5, 2 and 7 on categories 1, 3 and 6 become 2, 1 and 3. Equal keys get
            ' consecutive numbers in whatever order the sort left them.
            For ctr = 0 To mCategoryControls.Count - 1
                If priorities(ctr) > 0 Then
                    If priorities(ctr) <> priority Then
                        priorities(ctr) = priority
                    End If

                    priority += 1
                End If
            Next

            'Set the final priorities to the original position.
            For ctr = 0 To priorities.Count - 1
                ' Writes each renumbered priority back to its category's original position.
                final_priorities(idx(ctr)) = priorities(ctr)
            Next

            'For each control, take all the values out and store them in the appropriate fields.
            For ctr = 0 To mCategoryControls.Count - 1
                an_include = CType(mCategoryControls(ctr)(0), CheckBox).Checked

                'Get the appropriate row in the data table.
                With mOptionsDS.PeerGroupVariableValue
                    ' The same VariableID filter used in Load, so this again relies on
                    ' PeerGroupVariable.Rows(ctr) matching category ctr.
                    .DefaultView.RowFilter = "VariableID = " & mOptionsDS.PeerGroupVariable.Rows(ctr).Item(mOptionsDS.PeerGroupVariable.VariableIDColumn)
                    If .DefaultView.Count = 0 Then
                        ' A new row starts detached and is only added to the table at the end of
                        ' this iteration, and only if no rule has been raised so far.
                        row = .NewPeerGroupVariableValueRow
                        row(.PeerGroupColumn) = PeerGroup
                        row(.VariableIDColumn) = mOptionsDS.PeerGroupVariable.Rows(ctr).Item(mOptionsDS.PeerGroupVariable.VariableIDColumn)
                    Else
                        'There should only be one row.
                        row = CType(.DefaultView(0).Row, WIC.Vendor.dsPeerGroupOptions.PeerGroupVariableValueRow)
                    End If

                    '*Update the include/exclude flag.
                    '*If it's toggled to Y, then set the priority.
                    '*If it's toggled to N, then wipe out the priority.
                    If an_include = False Then
                        ' Unchecking writes "N" and priority 0 only when the stored flag is DBNull
                        ' or "Y", so a row already marked "N" is left unchanged.
                        If IsDBNull(row(.IncludeColumn)) OrElse row(.IncludeColumn) = "Y" Then
                            row(.IncludeColumn) = "N"
                            row(.PriorityColumn) = 0
                        End If
                    ElseIf an_include = include Then
                        If IsDBNull(row(.IncludeColumn)) OrElse row(.IncludeColumn) = "N" Then
                            row(.IncludeColumn) = "Y"
                            row(.PriorityColumn) = final_priorities(ctr)
                        End If
                    End If

                    '*Set the data if the option is checked.
                    If an_include Then
                        '*Set the priority
                        If IsDBNull(row(.PriorityColumn)) OrElse Not row(.PriorityColumn) = final_priorities(ctr) Then
                            row(.PriorityColumn) = final_priorities(ctr)
                        End If

                        Select Case ctr
                            ' The stored minimum is rewritten when it is DBNull, when the box text
                            ' differs from it, or when the text is not numeric. Text that is not
                            ' numeric adds an error rule instead, tagged with the box's control
                            ' name.
                            Case 0, 1, 2, 3 'Sales Volume, Wic Sales, # of registers, square footage
                                'Minimum and maximum ranges
                                If (IsDBNull(row(.MinimumValueColumn)) OrElse Not IsNumeric(mCategoryControls(ctr)(2).Text)) OrElse mCategoryControls(ctr)(2).Text <> row(.MinimumValueColumn) Then
                                    If Not IsNumeric(mCategoryControls(ctr)(2).Text) Then
                                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "An entry is required for the " & Trim(mCategoryControls(ctr)(0).Text) & " Minimum Range.", "", CType(mCategoryControls(ctr)(2).Tag, String))
                                    Else
                                        row(.MinimumValueColumn) = CType(mCategoryControls(ctr)(2).Text, Decimal)
                                    End If
                                End If

                                If (IsDBNull(row(.MaximumValueColumn)) OrElse Not IsNumeric(mCategoryControls(ctr)(3).Text)) OrElse mCategoryControls(ctr)(3).Text <> row(.MaximumValueColumn) Then
                                    If Not IsNumeric(mCategoryControls(ctr)(3).Text) Then
                                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "An entry is required for the " & Trim(mCategoryControls(ctr)(0).Text) & " Maximum Range.", "", CType(mCategoryControls(ctr)(3).Tag, String))
                                    Else
                                        row(.MaximumValueColumn) = CType(mCategoryControls(ctr)(3).Text, Decimal)
                                    End If
                                End If

                                'Validation rules
                                If IsNumeric(mCategoryControls(ctr)(2).Text) AndAlso IsNumeric(mCategoryControls(ctr)(3).Text) Then
                                    ' Max below min raises only that error and skips the zero
                                    ' checks. For example, min 10 and max 5 gives one error, while
                                    ' min 0 and max 0 gives both "greater than zero" errors.
                                    If CType(mCategoryControls(ctr)(3).Text, Decimal) < CType(mCategoryControls(ctr)(2).Text, Decimal) Then
                                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Concat("", Trim(mCategoryControls(ctr)(0).Text), " Maximum Range must be greater than or equal to the Minimum Range."), "", CType(mCategoryControls(ctr)(3).Tag, String))
                                    Else
                                        If CType(mCategoryControls(ctr)(2).Text, Decimal) = 0 Then
                                            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Concat("", Trim(mCategoryControls(ctr)(0).Text), " Minimum Range must be greater than zero."), "", CType(mCategoryControls(ctr)(2).Tag, String))
                                        End If
                                        If CType(mCategoryControls(ctr)(3).Text, Decimal) = 0 Then
                                            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Concat("", Trim(mCategoryControls(ctr)(0).Text), " Maximum Range must be greater than zero."), "", CType(mCategoryControls(ctr)(3).Tag, String))
                                        End If
                                    End If
                                End If

                            ' The row stores the combo's displayed item text, the same text
                            ' FindString matches on load. Having no selection raises a
                            ' required-selection rule.
                            Case 4, 5 'Geographic Area, Type of Store
                                cbo = CType(mCategoryControls(ctr)(2), ComboBox)
                                If IsDBNull(row(.SingleValueColumn)) OrElse Not cbo.GetItemText(cbo.SelectedItem) = row(.SingleValueColumn) Then
                                    If cbo.SelectedIndex = -1 Then
                                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A selection is required for the " & Trim(mCategoryControls(ctr)(0).Text) & ".", "", CType(mCategoryControls(ctr)(2).Tag, String))
                                    Else
                                        row(.SingleValueColumn) = cbo.GetItemText(cbo.SelectedItem)
                                    End If
                                End If

                            ' If neither radio button is checked, an empty string is written as
                            ' the answer.
                            Case 6, 7 'Scanners; Above 50%
                                Dim ans As String = ""

                                'Get the answer
                                If CType(mCategoryControls(ctr)(2).Controls(0), RadioButton).Checked Then
                                    ans = "N"
                                ElseIf CType(mCategoryControls(ctr)(2).Controls(1), RadioButton).Checked Then
                                    ans = "Y"
                                End If

                                If IsDBNull(row(.SingleValueColumn)) OrElse Not row(.SingleValueColumn) = ans Then
                                    row(.SingleValueColumn) = ans
                                End If
                        End Select
                    End If

                    ' Once any rule exists, newly created rows for later categories are not
                    ' attached to the table.
                    If rules.Count = 0 AndAlso row.RowState = DataRowState.Detached Then
                        .Rows.Add(row)
                    End If
                End With
            Next

            ' Throwing here sends control to the Catch block, so every edit made above is rolled
            ' back before the rules are reported.
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If

            'Save the options
            mOptionsDS = mAgent.SavePeerGroupAssessmentOptions(mOptionsDS)
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            'Rejects all changes to row collection and data in data source.
            mOptionsDS.RejectChanges()
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all eight check boxes, and also called directly from Load. The category is found
    ''' by reference comparison of the check box; then its dependent controls are enabled to match,
    ''' and a priority is given or released.
    ''' </summary>
    Private Sub IncludeValueModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSalesVolume.CheckedChanged, chkWICSales.CheckedChanged, chkCashRegisters.CheckedChanged, chkSquareFootage.CheckedChanged, chkGeographicArea.CheckedChanged, chkStoreType.CheckedChanged, chkScanners.CheckedChanged, chkAbove50Percent.CheckedChanged
        '*Disables and enables editing fields for the selected criteria
        Dim chk As CheckBox = CType(sender, CheckBox)
        For ctr As Integer = 0 To mCategoryControls.Count - 1
            If CType(mCategoryControls(ctr)(0), CheckBox) Is chk Then
                For ctr2 As Integer = 1 To mCategoryControls(ctr).Count - 1
                    mCategoryControls(ctr)(ctr2).Enabled = chk.Checked
                Next

                If chk.Checked Then
                    ' A remembered priority is restored. Otherwise the category goes after the
                    ' highest priority held in any slot; for example, slots holding 1, 2 and 3
                    ' give the new category 4, and ReorderPriorities stores it.
                    If mPriorityAssignments(ctr) <> 0 Then
                        mCategoryControls(ctr)(1).Text = mPriorityAssignments(ctr)
                    Else
                        'Get the largest known priority
                        mCategoryControls(ctr)(1).Text = mPriorityAssignments.Max + 1
                        ReorderPriorities(CType(mCategoryControls(ctr)(1), TextBox), CInt(mCategoryControls(ctr)(1).Text))
                    End If

                    'Default to no if no value is checked on the yes/no categories.
                    If chk.Name = Me.chkScanners.Name Then
                        If Not CType(mCategoryControls(ctr)(2).Controls(0), RadioButton).Checked And Not CType(mCategoryControls(ctr)(2).Controls(1), RadioButton).Checked Then
                            CType(mCategoryControls(ctr)(2).Controls(0), RadioButton).Checked = True
                        End If
                    End If

                    If chk.Name = Me.chkAbove50Percent.Name Then
                        If Not CType(mCategoryControls(ctr)(2).Controls(0), RadioButton).Checked And Not CType(mCategoryControls(ctr)(2).Controls(1), RadioButton).Checked Then
                            CType(mCategoryControls(ctr)(2).Controls(0), RadioButton).Checked = True
                        End If
                    End If
                Else
                    ' Releasing a priority passes 0 to ReorderPriorities, which closes the gap.
                    ' For example, with 1, 2 and 3 in use, removing 2 turns 3 into 2. The box is
                    ' then blanked.
                    If mCategoryControls(ctr)(1).Text.Length > 0 Then
                        ReorderPriorities(CType(mCategoryControls(ctr)(1), TextBox), 0)
                        mCategoryControls(ctr)(1).Text = ""
                    End If
                End If


                ' Each check box belongs to only one category, so the search stops at the first
                ' match.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' On entry, the grouping and currency symbols added by the Validating handlers are removed by
    ''' converting numeric text to an Integer; for example, "1,500" becomes "1500". The sender is
    ''' late-bound.
    ''' </summary>
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSquareFootageMin.Enter, txtSquareFootageMax.Enter, txtCashRegistersMin.Enter, txtCashRegistersMax.Enter, txtWicSalesMin.Enter, txtWicSalesMax.Enter, txtSalesVolumeMin.Enter, txtSalesVolumeMax.Enter
        If IsNumeric(sender.Text) Then
            sender.Text = CInt(sender.Text)
        End If
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCashRegistersMax.KeyPress, txtCashRegistersMin.KeyPress, txtSquareFootageMax.KeyPress, txtSquareFootageMin.KeyPress, txtWicSalesMin.KeyPress, txtWicSalesMax.KeyPress, txtSalesVolumeMin.KeyPress, txtSalesVolumeMax.KeyPress
        ' Marking the key as handled suppresses any character that IsNumericCharacter rejects, so
        ' only those characters reach the box.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' On leaving a money box, spaces are removed and the text is shown as whole-unit currency with
    ''' grouping; for example, "25000" becomes "$25,000" under a US culture. Non-numeric text is
    ''' left as typed, and e.Cancel is never set, so focus always moves on.
    ''' </summary>
    Private Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWicSalesMin.Validating, txtWicSalesMax.Validating, txtSalesVolumeMin.Validating, txtSalesVolumeMax.Validating
        If sender.Text.Length > 0 Then
            'See if the value is numeric and ensure that it's not an alpha character.
            If IsNumeric(sender.Text.Replace(" ", "")) Then
                'Format the number
                sender.Text = FormatCurrency(CInt(sender.Text.Replace(" ", "")), 0, TriState.UseDefault, TriState.False, TriState.True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same as TextBox_Validating but uses plain grouped numbers, for example "1500"
    ''' becomes "1,500". Load also calls it directly to format the stored ranges.
    ''' </summary>
    Private Sub TextBox_Numeric_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCashRegistersMax.Validating, txtCashRegistersMin.Validating, txtSquareFootageMax.Validating, txtSquareFootageMin.Validating
        If sender.Text.Length > 0 Then
            'See if the value is numeric and ensure that it's not an alpha character.
            If IsNumeric(sender.Text.Replace(" ", "")) Then
                'Format the number
                sender.Text = FormatNumber(CInt(sender.Text.Replace(" ", "")), 0, TriState.UseDefault, TriState.False, TriState.True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A positive whole number re-sorts the other priorities around the entered one. Anything else,
    ''' including 0 or a blank box, selects the text, cancels the focus change, and reports a rule
    ''' tagged with this box's control name.
    ''' </summary>
    Private Sub ValidatePriorities(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSquareFootage.Validating, txtScanners.Validating, txtCashRegisters.Validating, txtAbove50Percent.Validating, txtSalesVolume.Validating, txtStoreType.Validating, txtWicSales.Validating, txtGeographicArea.Validating
        ClearHalo()

        If IsNumeric(sender.Text) AndAlso CInt(sender.Text) > 0 Then
            ReorderPriorities(CType(sender, System.Windows.Forms.TextBox), CInt(sender.Text))
        Else
            sender.SelectAll()
            e.Cancel = True

            Dim rules As New DRALENIA.BPDS.Rules
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "An entry is required for the Priority.", "", CStr(sender.Tag))
            HandleException(New DRALENIA.BPDS.FormVerificationException(rules), Me.Text)
        End If
    End Sub

#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Moves the category that owns PriorityTextBox to Priority and shifts the others to make room,
    ''' with 0 meaning removal. The array is updated first, and then every enabled priority box is
    ''' rewritten from it. Values are not limited to the number of categories, so a gap left here is
    ''' closed by the renumbering in btnSave_Click.
    ''' </summary>
    Private Sub ReorderPriorities(ByVal PriorityTextBox As System.Windows.Forms.TextBox, ByVal Priority As Integer)
        For ctr As Integer = 0 To mCategoryControls.Count - 1
            If CType(mCategoryControls(ctr)(1), System.Windows.Forms.TextBox) Is PriorityTextBox Then
                'This object contains the priority box.
                Dim old_priority As Integer
                Dim ctr2 As Integer

                'Get the current assignment
                old_priority = mPriorityAssignments(ctr)

                ' A category with no priority yet pushes every other slot at or above the new
                ' value down by one. For example, 1, 2 and 3 with a new entry at 2 become 1, 3 and
                ' 4, plus the new 2.
                If old_priority = 0 Then
                    For ctr2 = LBound(mPriorityAssignments) To UBound(mPriorityAssignments)
                        If Not ctr2 = ctr AndAlso mPriorityAssignments(ctr2) >= Priority Then
                            mPriorityAssignments(ctr2) += 1
                        End If
                    Next

                ElseIf old_priority > Priority Then
                    For ctr2 = LBound(mPriorityAssignments) To UBound(mPriorityAssignments)
                        If Priority = 0 Then
                            If Not ctr2 = ctr AndAlso mPriorityAssignments(ctr2) > 0 AndAlso mPriorityAssignments(ctr2) >= mPriorityAssignments(ctr) Then
                                mPriorityAssignments(ctr2) -= 1
                            End If
                        ElseIf Not ctr2 = ctr AndAlso mPriorityAssignments(ctr2) <= mPriorityAssignments(ctr) AndAlso mPriorityAssignments(ctr2) >= Priority Then
                            mPriorityAssignments(ctr2) += 1
                        End If
                    Next
                ElseIf old_priority < Priority Then
                    For ctr2 = LBound(mPriorityAssignments) To UBound(mPriorityAssignments)
                        If mPriorityAssignments(ctr) = 0 Then
                            If Not ctr2 = ctr AndAlso mPriorityAssignments(ctr2) >= Priority Then
                                mPriorityAssignments(ctr2) += 1
                            End If
                        ElseIf Not ctr2 = ctr AndAlso mPriorityAssignments(ctr2) >= mPriorityAssignments(ctr) AndAlso mPriorityAssignments(ctr2) <= Priority Then
                            mPriorityAssignments(ctr2) -= 1
                        End If
                    Next
                End If

                'Set the priority
                mPriorityAssignments(ctr) = Priority

                'Reset all the priorities.
                For ctr2 = 0 To mCategoryControls.Count - 1
                    ' Disabled priority boxes, those of unchecked categories, keep their current
                    ' text.
                    If mCategoryControls(ctr2)(1).Enabled Then mCategoryControls(ctr2)(1).Text = mPriorityAssignments(ctr2)
                Next

                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Null or non-numeric values give empty text, so blank database cells appear as empty boxes.
    ''' Numbers are rounded to whole units and grouped, and negatives are shown with a minus sign
    ''' rather than parentheses.
    ''' </summary>
    Private Function FormatNumbers(ByVal Value As Object, ByVal FormatAsMoney As Boolean) As String
        If Not IsNumeric(Value) Then
            Return ""
        ElseIf FormatAsMoney Then
            Return FormatCurrency(Value, 0, TriState.UseDefault, TriState.False, TriState.True)
        Else
            Return FormatNumber(Value, 0, TriState.UseDefault, TriState.False, TriState.True)
        End If
    End Function

#End Region


End Class
