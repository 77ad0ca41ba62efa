' Records a check collected against a vendor's parent activity and shows a summary grid of the
' related assessed, rescinded and collected amounts with the balance still due.
' CheckPreConditionsOK fetches the summary into mdsSummary, which the AncestorDescenders property
' can also set, and this must happen before the form loads or the grid stays empty. The Load
' handler then builds the grid columns from dgvSummaryCols, binds and totals the summary, and
' fills or clears the entry controls by Mode. On OK, Verify gathers rule failures and throws them
' as one exception. Otherwise the entered values are serialized to XML and saved through
' VendorServices, and the returned XML replaces mOccurence.
Imports WIC.Windows.Common
Imports WIC.Common.HelpIntegration
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.Vendor
Imports WIC.Reporting
Imports WIC.Common

Public Class frmCollection
    Inherits WIC.Windows.Vendor.frmDialogBase

    ''' <summary>
    ''' Summary data whose first table feeds both the grid and the total due; filled by
    ''' CheckPreConditionsOK or AncestorDescenders.
    ''' </summary>
    Private mdsSummary As DataSet
    ''' <summary>
    ''' Collection being shown or saved; Initialize loads it from the service outside READ_ONLY
    ''' mode, and btnOK rebuilds it from the controls before saving.
    ''' </summary>
    Private mCollection As WIC.Vendor.VendorCollection
    Private mVendorID As String
    Private mStampNumber As String
    Private mTradename As String
    Private mContractStart As Date
    Private mContractEnd As Date
    ''' <summary>
    ''' Running balance from LoadSummary: assessed minus rescinded minus collected, summed over
    ''' every summary row.
    ''' </summary>
    Private mTotalAmountDue As Decimal
    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    ''' <summary>
    ''' Verify fills this list and sets it to Nothing after a pass with no failures, so btnOK_Click
    ''' creates a new one before every call to Verify.
    ''' </summary>
    Private BrokenRules As New DRALENIA.BPDS.Rules
    Private mClaimID As Integer
    ''' <summary>
    ''' Parent event passed to either constructor; CheckPreConditionsOK refuses to open the form
    ''' when it is Nothing.
    ''' </summary>
    Private mParentEvent As WIC.Vendor.Occurence
    Private Const EnterKey As String = "13"

#Region "Properties"
    ''' <summary>
    ''' Set by CheckPreConditionsOK to True only when the summary's first table has at least one
    ''' row.
    ''' </summary>
    Public Overrides Property AncestorFound() As Boolean
        Get
            Return mAncestorFound
        End Get
        Set(ByVal value As Boolean)
            mAncestorFound = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the same DataSet that LoadSummary binds, so a caller can supply the summary before
    ''' the form loads; CheckPreConditionsOK overwrites whatever was set here.
    ''' </summary>
    Public Property AncestorDescenders() As DataSet
        Get
            Return mdsSummary
        End Get
        Set(ByVal value As DataSet)
            mdsSummary = value
        End Set
    End Property

    Public Property ClaimID() As Integer
        Get
            Return mClaimID
        End Get

        Set(ByVal value As Integer)
            mClaimID = value
        End Set
    End Property
#End Region

#Region "Housekeeping"

    ''' <summary>
    ''' Prepares the entry controls for the current Mode, and runs after LoadSummary in the Load
    ''' handler.
    ''' </summary>
    Private Sub Initialize()
        ' In READ_ONLY mode the controls get True passed as their Enabled value, the amount starts
        ' at zero (which Verify rejects until a real amount is typed), and OK is offered for a
        ' new, empty collection.
        If Mode = Common.FormModeTypeEnum.READ_ONLY Then
            SetControlsReadOnly(Me, True)
            umeCheckAmount.Value = 0
            btnOK.Visible = True
            btnCancel.Visible = True
            btnCancel.Text = "Cancel"
            mCollection = New VendorCollection()
        Else
            ' In any other mode the existing collection for mOccurence.OccurenceID is fetched as
            ' XML and shown, the controls get False as their Enabled value, and only a Close
            ' button remains.
            SetControlsReadOnly(Me, False)

            Dim t As New DRALENIA.BPDS.DataAccess.Translator()
            Dim param As String
            mCollection = New WIC.Vendor.VendorCollection
            param = WIC.ServiceAgents.ServiceInstance.VendorServices().GetVendorCollectionByID(mOccurence.OccurenceID)
            t.fromXML(param, mCollection)
            With mCollection
                Me.uccOriginalMonitoringDate.Value = .MonitoringDate
                Me.umeCheckNumber.Value = .CheckNumber
                Me.uccCheckDate.Value = .CheckDate
                Me.umeCheckAmount.Value = .CheckAmount
                Me.uccDateCheckReceived.Value = .DateReceived
            End With

            btnOK.Visible = False
            btnCancel.Visible = True
            btnCancel.Text = "Close"

        End If
    End Sub

    ''' <summary>
    ''' Builds one grid column per field of dgvSummaryCols, then sizes and formats the five amount
    ''' and text columns; must run before LoadSummary because AutoGenerateColumns is off and binding
    ''' relies on each column's DataPropertyName.
    ''' </summary>
    Private Sub SetupSummaryGrid()
        Dim isEditable As Boolean
        Dim key As String
        Dim data() As String
        ' Note: These Columns Names must be in the same order as they appear in the 
        '       dgvSummaryCols class.
        Dim ColumnNames = GetType(dgvSummaryCols).GetFields()
        With dgvSummary
            .Columns.Clear()
            Dim i As Integer
            For i = 0 To ColumnNames.Length - 1
                ' Get Column properties:
                '    Parse Column field i.e. Date|ACTIVITYDATE where the fields are
                '    1. Header
                '    2. PropertyName
                key = CStr(ColumnNames(i).GetValue(New dgvSummaryCols()))
                ' Element 0 is the header text and element 1 the dataset column name, which also
                ' becomes the grid column's Name and DataPropertyName.
                data = key.Split("|")
                'Set Visibility.   Hide any Columns Starting with Three or More Underscores (___).
                If data(0).StartsWith("___") Then
                    ' This flag is passed as the Visible argument, so "___ActivityID" gives a
                    ' hidden column.
                    isEditable = False
                Else
                    isEditable = True
                End If

                'Set Header Text
                ' replace any indicator suffixes with blanks... these are just used for translating underscores, etc.
                Dim header As String = data(0).Replace("__1", "").Replace("__2", "").Replace("_", " ").Replace("Chk", " ").Trim

                'Set Column Type (CheckBox or TextBox)
                If ColumnNames(i).GetValue(New dgvSummaryCols()).StartsWith("_Chk_") Then
                    ' Takes this branch only for field values beginning with "_Chk_"; none of the
                    ' current fields do, so every column is a text column.
                    .Columns.Add(SetDGViewCheckBoxColumn(data(1), 0, isEditable, 0, header))
                Else
                    ' Width 0 is passed, so the column starts at its MinimumWidth and gets its
                    ' real width in the loop below.
                    .Columns.Add(SetDGViewTextColumn(data(1), 0, isEditable, 0, header))
                End If
            Next

            'ReadOnly = No Edits, only checkboxes.
            .ReadOnly = True
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .ShowCellToolTips = True
            .AllowUserToResizeRows = False

            Dim c As DataGridViewColumn
            For i = 0 To .Columns.Count - 1
                c = .Columns(i)
                'set column widths and other properties here
                Select Case i
                    ' Each Case finds the index of a named column by its dataset name, so a column
                    ' matches only when that name exists in the grid; the hidden ActivityID column
                    ' falls through to Case Else.
                    Case Is = .Columns(dgvSummaryCols.ActivityDate.Split("|")(1)).Index
                        ' Widths are fractions of the grid width: 0.2, 0.25, 0.2, 0.2 and 0.2,
                        ' which add up to 1.05; at a width of 500 that gives 100, 125, 100, 100
                        ' and 100, or 525 in all.
                        c.Width = CInt(.Width * 0.2)
                        c.DefaultCellStyle.Format = "MM/dd/yyyy"
                        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    Case Is = .Columns(dgvSummaryCols.EventDesc.Split("|")(1)).Index
                        c.Width = CInt(.Width * 0.25)
                        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    Case Is = .Columns(dgvSummaryCols.Assessed.Split("|")(1)).Index
                        c.Width = CInt(.Width * 0.2)
                        c.DefaultCellStyle.Format = "$#,##0.00"
                        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    Case Is = .Columns(dgvSummaryCols.Rescinded.Split("|")(1)).Index
                        c.Width = CInt(.Width * 0.2)
                        c.DefaultCellStyle.Format = "$#,##0.00"
                        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    Case Is = .Columns(dgvSummaryCols.Collected.Split("|")(1)).Index
                        c.Width = CInt(.Width * 0.2)
                        c.DefaultCellStyle.Format = "$#,##0.00"
                        ' Only the Collected column sets SortMode here, though SetDGViewTextColumn
                        ' already sets Automatic on every text column.
                        c.SortMode = DataGridViewColumnSortMode.Automatic
                        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    Case Else
                        ' Hidden ID column: shown with thousands separators and typed as Int32.
                        c.DefaultCellStyle.Format = "#,##0"
                        c.ValueType = GetType(Int32)
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Creates an unbound-width text column bound to PropertyName; an empty or blank Header falls
    ''' back to the property name, and InputLen limits typing only when above zero.
    ''' </summary>
    Private Function SetDGViewTextColumn(ByVal PropertyName As String, ByVal Width As Short, _
                                ByVal Visible As Boolean, Optional ByVal InputLen As Short = 0, _
                                Optional ByVal Header As String = "") _
                                As DataGridViewTextBoxColumn

        Dim result As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn

        Try
            ' If the header property is not defined, use the property name as the header
            If Header.Trim = "" Then
                Header = PropertyName
            End If
            With result
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                ' Width is raised to the column's MinimumWidth, so passing 0 yields the minimum.
                .Width = Math.Max(CInt(Width), .MinimumWidth)
                .Visible = Visible
                .SortMode = DataGridViewColumnSortMode.Automatic
                If InputLen > 0 Then
                    .MaxInputLength = CInt(InputLen)
                End If
            End With

        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Creates a two-state check box column bound to PropertyName, where True and False map to
    ''' checked and unchecked and a null source value shows as unchecked.
    ''' </summary>
    Private Function SetDGViewCheckBoxColumn(ByVal PropertyName As String, ByVal Width As Short, _
                                ByVal Visible As Boolean, Optional ByVal InputLen As Short = 0, _
                                Optional ByVal Header As String = "") _
                                As DataGridViewCheckBoxColumn

        Dim result As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn

        Try
            If Header.Trim = "" Then
            End If
            With result
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                .Width = Math.Max(CInt(Width), .MinimumWidth)
                .Visible = Visible
                .SortMode = DataGridViewColumnSortMode.Automatic
                .ThreeState = False
                .TrueValue = True
                .FalseValue = False
                .IndeterminateValue = DBNull.Value
                ' If the value in the source column is null, the default cell value is false
                .DefaultCellStyle.NullValue = False
                ' AllCells sizing makes the grid size this column to its contents instead of using
                ' the Width set above.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End With

        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Widens every visible, non-button column in proportion to its current width so that together
    ''' the columns fill the grid, and does nothing when they already fill or overflow it.
    ''' </summary>
    Private Sub AutospaceColumns(ByVal dgv As DataGridView)
        ' (1) Give the maximum space possible to an autosizing column (or columns), and fills
        '   out this maximum percentage with non-autosizing columns sorted descending by width.
        Dim scrollBarWidth As Integer = 0
        ' Sum of all visible column widths, compared below with the grid width.
        Dim totalVisibleWidth As Integer = 0
        ' Sum of the widths of visible columns whose cell type is not a button cell; only these
        ' are stretched, and text columns count as such.
        Dim autosizingColumnsWidth As Integer = 0
        ' Widest stretchable column; it takes whatever pixels remain after rounding down.
        Dim maxColumn As DataGridViewColumn = Nothing

        Try
            For Each column As DataGridViewColumn In dgv.Columns
                ' If the column is not visible then ignore it. 
                If Not column.Visible Then
                    Continue For
                End If
                ' Calculate the total width of the visible columns.
                totalVisibleWidth += column.Width
                ' Calculate the total width of the columns that do not have the DatagridviewButtonCell cell type (i.e. View)
                If column.CellType.ToString = GetType(DataGridViewButtonCell).ToString Then

                Else
                    autosizingColumnsWidth += column.Width
                    ' Get the column that has the largest width.
                    If (maxColumn Is Nothing) OrElse (column.Width > maxColumn.Width) Then
                        maxColumn = column
                    End If
                End If

            Next

            ' scrollBarWidth is always 0 here, so the test is just the total against the grid
            ' width; with the 525 pixels from SetupSummaryGrid on a 500 pixel grid nothing
            ' changes.
            If totalVisibleWidth < (dgv.Width - scrollBarWidth) Then
                ' Autosize the columns with sizing based on the existing sizes.
                ' Calculate the absolute maximum percentage that an autosizing column can fill 
                ' the datagridview.
                totalVisibleWidth = 0

                ' Fraction by which each stretchable column grows: with a 603 pixel grid and five
                ' 100 pixel columns, (603 - 500) / 500 = 0.206.
                Dim gridSpacePercent As Decimal = CDec((dgv.Width - scrollBarWidth - autosizingColumnsWidth) / autosizingColumnsWidth)

                ' Increase the size of each autosizing column so that they fill the datagridview.
                For Each column2 As DataGridViewColumn In dgv.Columns
                    ' If the column is not visible then ignore it. 
                    If Not column2.Visible Then
                        Continue For
                    End If
                    If column2.CellType.ToString = GetType(DataGridViewButtonCell).ToString Then
                    Else

                        ' Floor keeps the total from exceeding the grid: 0.206 × 100 = 20.6 adds
                        ' 20 to each column, so the five columns total 600.
                        column2.Width += CInt(Math.Floor(gridSpacePercent * column2.Width))
                    End If

                    ' Calculate the total width of the visible columns.
                    totalVisibleWidth += column2.Width
                Next

                ' Adjust the size of the largest autosizing column. Because of integer truncation 
                ' adding the column widths after resizing may not fill the datagridview as 
                ' desired.
                maxColumn.Width += dgv.Width - scrollBarWidth - totalVisibleWidth
            End If

            ' force a refresh of the grid now
            dgv.Refresh()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Totals the balance due from the summary rows, shows it, then binds the first table to the
    ''' grid and stretches the columns; leaves the label and grid untouched when no summary was
    ''' loaded.
    ''' </summary>
    Private Sub LoadSummary()

        Dim dsSum As New DataSet
        Dim d As Decimal
        Dim r As DataRow
        Try
            ' Only the reference is copied, so clearing dsSum in Finally leaves mdsSummary in
            ' place.
            dsSum = mdsSummary

            If dsSum Is Nothing Then Exit Try
            mTotalAmountDue = 0
            Dim headerName As String

            ' Every row must carry non-null amounts in all three columns; a DBNull makes CDec
            ' throw, HandleException reports it, and the grid is then not bound. Example: rows
            ' (100, 20, 30) and (40, 0, 40) give 50 + 0 = 50 due.
            For Each r In dsSum.Tables(0).Rows

                ' The dataset column names come from the second half of each dgvSummaryCols key,
                ' so the service's table must use those names.
                headerName = dgvSummaryCols.Assessed.Split("|")(1)
                d = CDec(r.Item(headerName))
                mTotalAmountDue += d

                headerName = dgvSummaryCols.Rescinded.Split("|")(1)
                d = CDec(r.Item(headerName))
                mTotalAmountDue -= d

                headerName = dgvSummaryCols.Collected.Split("|")(1)
                d = CDec(r.Item(headerName))
                mTotalAmountDue -= d

            Next r

            lblTotalAmountDue.Text = mTotalAmountDue.ToString("$#,##0.00")

            With dgvSummary
                ' Columns already exist with matching DataPropertyName values, so binding fills
                ' them instead of generating new ones.
                .DataSource = dsSum.Tables(0)
                .Refresh()

                ' Clears the default first-row selection; the Load handler selects row 0 again
                ' afterwards.
                .ClearSelection()

            End With
            AutospaceColumns(dgvSummary)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            dsSum = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Walks the control tree recursively, setting Enabled to the given value on leaf radio
    ''' buttons, check boxes, calendar combos and numeric or masked editors; a control that has
    ''' child controls is only recursed into, and its own Enabled is left as is.
    ''' </summary>
    Public Sub SetControlsReadOnly(ByVal Parent As Control, ByVal enabled As Boolean)
        ' Loop thru all the controls in the form
        Dim ctl As Control
        For Each ctl In Parent.Controls
            If ctl.Controls.Count > 0 Then
                SetControlsReadOnly(ctl, enabled)
            Else
                ' Since RadioButtons and Checkbox controls seem not to respond to the readonly property
                ' Set their enabled properties
                If TypeOf ctl Is RadioButton Then
                    CType(ctl, RadioButton).Enabled = enabled
                End If
                If TypeOf ctl Is CheckBox Then
                    CType(ctl, CheckBox).Enabled = enabled
                End If
                If TypeOf ctl Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo Then
                    CType(ctl, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).Enabled = enabled
                End If
                If TypeOf ctl Is UltraNumericEditorControl Then
                    CType(ctl, UltraNumericEditorControl).Enabled = enabled
                End If
                If TypeOf ctl Is UltraMaskedEditControl Then
                    CType(ctl, UltraMaskedEditControl).Enabled = enabled
                End If
            End If
        Next

    End Sub
#End Region

#Region " Verify "
    ''' <summary>
    ''' Checks every entry field and collects each failure, then throws them together as a
    ''' FormVerificationException from Finally, so the caller's Catch receives every failure at
    ''' once.
    ''' </summary>
    Private Sub Verify()
        Dim resources As New ResourceManager
        Me.Cursor = Cursors.WaitCursor

        BrokenRules.Clear()
        ' Clears the marks from the previous check before new failures are gathered; each rule
        ' carries the control's Tag.
        ClearHalo()

        Try
            ' Missing-value messages all come from resource string 10032, with the field's label
            ' put in place of "{Control Label}".
            If uccOriginalMonitoringDate.Value Is DBNull.Value OrElse uccOriginalMonitoringDate.Value = Nothing Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblDateMonitoring.Text), String.Empty, CStr(uccOriginalMonitoringDate.Tag))
            ElseIf uccOriginalMonitoringDate.Value > Date.Today Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, "The " & lblDateMonitoring.Text & " cannot be greater than today's date.", String.Empty, CStr(uccOriginalMonitoringDate.Tag))
            End If
            If umeCheckNumber.Value Is DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblCheckNo.Text), String.Empty, CStr(umeCheckNumber.Tag))
            End If
            If uccCheckDate.Value Is DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblDateonCheck.Text), String.Empty, CStr(uccCheckDate.Tag))
            ElseIf uccCheckDate.Value = Nothing Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblDateonCheck.Text), String.Empty, CStr(uccCheckDate.Tag))
            ElseIf uccCheckDate.Value > Date.Today Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, "The " & lblDateonCheck.Text & " cannot be greater than today's date.", String.Empty, CStr(uccCheckDate.Tag))
            End If
            If umeCheckAmount.Value Is DBNull.Value Then
                ' An amount of zero is treated the same as a missing amount.
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblAmountCollected.Text), String.Empty, CStr(umeCheckAmount.Tag))
            ElseIf IsNumeric(umeCheckAmount.Value) And CType(umeCheckAmount.Value, Single) = 0 Then
                ' The amount field is populated with zero
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblAmountCollected.Text), String.Empty, CStr(umeCheckAmount.Tag))
            End If
            ' The date received is checked last, so its Exit Try statements skip only its own
            ' future-date test.
            If uccDateCheckReceived.Value Is DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblDateReceived.Text), String.Empty, CStr(uccDateCheckReceived.Tag))
                Exit Try
            End If
            If uccDateCheckReceived.Value = Nothing Then

                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, resources.GetString(10032D).Replace("{Control Label}", lblDateReceived.Text), String.Empty, CStr(uccDateCheckReceived.Tag))
                Exit Try
            End If
            If uccDateCheckReceived.Value > Date.Today Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, "The " & lblDateReceived.Text & " cannot be greater than today's date.", String.Empty, CStr(uccDateCheckReceived.Tag))

            End If

        Catch ex As Exception
            ' An unexpected error during checking becomes one more rule, so it also reaches the
            ' caller as a verification failure.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.RULE_ERROR, ex.Message, "", "")
        Finally
            Me.Cursor = Cursors.Arrow
            resources = Nothing

            ' When no rules failed, the list is dropped instead of cleared, which is why
            ' btnOK_Click creates a new one before every call.
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(BrokenRules)
            Else
                BrokenRules = Nothing
            End If

        End Try
    End Sub
#End Region

#Region " Operations "
    ''' <summary>
    ''' Fetches the summary for mVendorID and mParentId, records whether any rows came back, and
    ''' decides whether the form may open. A missing parent event always refuses; READ_ONLY mode
    ''' also requires summary rows; any other mode accepts.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        ' With the icon-only constructor mVendorID is never assigned, so the request goes out with
        ' an unset vendor ID.
        mdsSummary = WIC.ServiceAgents.ServiceInstance.VendorServices().GetParentChildActivitiesSummary(mVendorID, mParentId)
        If Not mdsSummary Is Nothing AndAlso mdsSummary.Tables.Count > 0 AndAlso mdsSummary.Tables(0).Rows.Count > 0 Then
            AncestorFound = True
        Else
            AncestorFound = False
        End If
        If Not mParentEvent Is Nothing Then
            If Mode = Common.FormModeTypeEnum.READ_ONLY Then
                If AncestorFound Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Copies the vendor's identifiers and contract dates into fields and keeps the parent event;
    ''' the icon is cloned so the form holds its own copy.
    ''' </summary>
    Public Sub New(ByVal VendorInfo As WIC.Vendor.VendorInfo, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal Icon As System.Drawing.Icon, ByVal parentEvent As WIC.Vendor.Occurence)
        InitializeComponent()
        If Not Icon Is Nothing Then
            Me.Icon = CType(Icon.Clone, System.Drawing.Icon)
        End If
        Me.Text = "Collection"
        mParentEvent = parentEvent
        mVendorID = VendorInfo.Vendor.VendorId
        mStampNumber = VendorInfo.Vendor.StampNumber
        mTradename = VendorInfo.Vendor.TradeName
        mContractStart = ContractStart
        mContractEnd = ContractEnd

    End Sub

    ''' <summary>
    ''' Sets only the icon and parent event; the vendor fields and window title keep their defaults.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal parentEvent As WIC.Vendor.Occurence)
        InitializeComponent()
        If Not Icon Is Nothing Then
            Me.Icon = CType(Icon.Clone, System.Drawing.Icon)
        End If
        mParentEvent = parentEvent
    End Sub

    ''' <summary>
    ''' Points F1 help at topic 31000 in the vendor help file, then builds the grid, loads the
    ''' summary and prepares the controls, in that order, and selects the first row.
    ''' </summary>
    Private Sub frmClaimCollection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' SET HELP FILE AND HELP NAMESPACE
        HelpProvider1.HelpNamespace() = AppDomain.CurrentDomain.BaseDirectory() & GetHelpPath(MainExecutableEnum.Vendor, MainExecutableModeEnum.Online)
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "31000")


        Try
            SetupSummaryGrid()
            LoadSummary()
            ' Runs after LoadSummary, so the entry controls are set up for the mode once the grid
            ' is already filled.
            Initialize()
            dgvSummary.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvSummary.Select()
            If dgvSummary.Rows.Count > 0 Then
                dgvSummary.Rows(0).Selected = True
            End If
        Catch Exc As Exception
            HandleException(Exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Checks the entries, builds a new collection from them, saves it through the service and
    ''' replaces mOccurence with the activity it returns, closing with DialogResult OK. On any
    ''' failure, verification included, the error is reported and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim occ As New WIC.Vendor.FollowupActivity
        Dim t As New DRALENIA.BPDS.DataAccess.Translator
        Dim requestXml As String = String.Empty
        Dim occXml As String = String.Empty

        Try
            BrokenRules = New DRALENIA.BPDS.Rules()
            ' Throws on any failed rule, so nothing below runs unless every check passed.
            Verify()

            mCollection = New WIC.Vendor.VendorCollection
            With mCollection
                .VendorID = mOccurence.VendorId
                .MonitoringDate = CDate(uccOriginalMonitoringDate.Value)
                ' The values here already passed Verify, though conversion errors still reach the
                ' Catch below.
                .CheckNumber = CInt(umeCheckNumber.Value)
                .CheckDate = CDate(uccCheckDate.Value)
                .CheckAmount = Decimal.Parse(CStr(umeCheckAmount.Value))
                .DateReceived = CDate(uccDateCheckReceived.Value)
                ' The current thread's user name is stored as both the creating and modifying
                ' user.
                .CreateUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
                .ModifyUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name


            End With
            mTranslator = New DRALENIA.BPDS.DataAccess.Translator
            t.toXML(mCollection, requestXml)
            ' The save uses the start date, mParentId and mParentIsAnEvent along with the
            ' collection XML, and returns the resulting activity as XML.
            occXml = WIC.ServiceAgents.ServiceInstance.VendorServices().SaveVendorCollection(mOccurence.StartDate, mParentId, mParentIsAnEvent, requestXml)


            mTranslator = New DRALENIA.BPDS.DataAccess.Translator
            t.fromXML(occXml, occ)
            ' After the dialog closes with OK, the caller can read the saved activity from
            ' mOccurence.
            mOccurence = occ

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch Exc As Exception
            HandleException(Exc, Me.Text)
            t = Nothing
            occ = Nothing
            ' The collection and summary are released, but the form stays open; a retry rebuilds
            ' the collection from the controls.
            mCollection = Nothing
            mdsSummary = Nothing
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form and then releases the collection and summary references, even if closing
    ''' throws.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch Exc As Exception
            HandleException(Exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mCollection = Nothing
            mdsSummary = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all text on entry makes typing replace the field's whole value; the four handlers
    ''' below do the same for the other fields.
    ''' </summary>
    Private Sub uccOriginalMonitoringDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccOriginalMonitoringDate.Enter
        uccOriginalMonitoringDate.SelectAll()
    End Sub

    Private Sub umeCheckNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCheckNumber.Enter
        umeCheckNumber.SelectAll()
    End Sub

    Private Sub uccCheckDate_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccCheckDate.Enter
        uccCheckDate.SelectAll()
    End Sub

    Private Sub umeCheckAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCheckAmount.Enter
        umeCheckAmount.SelectAll()
    End Sub

    Private Sub uccDateCheckReceived_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccDateCheckReceived.Enter
        uccDateCheckReceived.SelectAll()
    End Sub

#End Region

    ''' <summary>
    ''' Routes keys out of the summary grid: Enter presses a button cell or clicks OK, Escape clicks
    ''' Cancel, and the arrow keys move focus to the date field or Cancel at the grid's edges.
    ''' dgvSummary_KeyDown suppresses the same keys so that the grid itself ignores them.
    ''' </summary>
    Private Sub dgvSummary_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles dgvSummary.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.Enter


                ' A button cell is clicked by sending a space, and IsInputKey lets the grid
                ' receive it instead of treating Enter as a dialog key.
                If TypeOf (sender) Is DataGridView AndAlso TypeOf (CType(sender, DataGridView).CurrentCell) Is DataGridViewButtonCell Then
                    System.Windows.Forms.SendKeys.Send(" ")
                    e.IsInputKey = True
                Else
                    btnOK.PerformClick()
                End If
            Case Keys.Escape, Keys.Cancel
                ' proxy for btn close.

                btnCancel.PerformClick()
            Case Keys.Right
                ' Shift focus to Original Monitoring Date field only if it is visible and enabled.
                If uccOriginalMonitoringDate.Visible And uccOriginalMonitoringDate.Enabled Then
                    uccOriginalMonitoringDate.Focus()
                Else
                    btnCancel.Focus()
                End If


            Case Keys.Down

                'if at bottom of list

                If Not dgvSummary.CurrentRow Is Nothing AndAlso dgvSummary.CurrentRow.Index = dgvSummary.RowCount - 1 Then

                    ' Shift focus to Original Monitoring Date field only if it is visible and enabled.
                    If uccOriginalMonitoringDate.Visible And uccOriginalMonitoringDate.Enabled Then
                        uccOriginalMonitoringDate.Focus()
                    Else
                        ' Shift focus to close button
                        btnCancel.Focus()
                    End If

                End If

            Case Keys.Left

                btnCancel.Focus()

            Case Keys.Up
                '  if at row 0
                If Not dgvSummary.CurrentRow Is Nothing AndAlso dgvSummary.CurrentRow.Index = 0 Then
                    btnCancel.Focus()
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Marks the keys handled in PreviewKeyDown as consumed so the grid doesn't also act on them.
    ''' Down on the last row and Up on the first row are dropped, and Enter, Escape, Left and Right
    ''' are always dropped.
    ''' </summary>
    Private Sub dgvSummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSummary.KeyDown
        Select Case e.KeyCode
            Case Keys.Down 'suppress pings up to top of list.
                'if at bottom of list
                If Not dgvSummary.CurrentRow Is Nothing AndAlso dgvSummary.CurrentRow.Index = dgvSummary.RowCount - 1 Then
                    e.Handled = True
                    e.SuppressKeyPress = True
                End If
            Case Keys.Up
                '  if at row 0
                If Not dgvSummary.CurrentRow Is Nothing AndAlso dgvSummary.CurrentRow.Index = 0 Then
                    e.Handled = True
                    e.SuppressKeyPress = True
                End If

            Case Keys.Escape, Keys.Cancel, Keys.Enter, Keys.Right, Keys.Left  '' suppress dialog ping in datagrid

                e.Handled = True
                e.SuppressKeyPress = True
        End Select
    End Sub

    ''' <summary>
    ''' Defines the grid columns through its public fields: SetupSummaryGrid reads them by
    ''' reflection, and LoadSummary reads the amount columns by the dataset name after "|".
    ''' </summary>
    Private Class dgvSummaryCols

        ' Format of each constant is: [column header title|dataset column name]
        ' NOTE: Grid columns populate in the order of the following constants!

        Public Shared ActivityDate As String = "Date|ACTIVITYDATE"
        ''' <summary>
        ''' The dataset name after "|" must match a column of the summary's first table for the grid
        ''' cell to bind.
        ''' </summary>
        Public Shared EventDesc As String = "Description|EVENTDESC"
        Public Shared Assessed As String = "Assessed|AMOUNTASSESSED"
        Public Shared Rescinded As String = "Rescinded|AMOUNTRESCINDED"
        ''' <summary>
        ''' Rescinded and Collected are subtracted from Assessed in LoadSummary to get the balance
        ''' due.
        ''' </summary>
        Public Shared Collected As String = "Collected|AMOUNTCOLLECTED"


        ' Fields set Invisible:
        Public Shared ActivityID As String = "___ActivityID|ACTIVITYID"

    End Class


End Class
