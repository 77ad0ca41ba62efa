' Records a rescission (a reduction of an assessed amount) for a vendor's activity, or shows a
' saved one read-only. CheckPreConditionsOK fetches the parent/child activity summary and decides
' whether the dialog may open. Load then fills the staff list, builds the grid columns from
' dgvSummaryCols, and totals the summary in LoadSummary. Initialize runs last and fills the fields
' according to Mode. OK runs Verify, builds a Rescission from the controls, sends it as XML
' through Translator and VendorServices, and stores the returned FollowupActivity in mOccurence.
' Several steps parse the formatted text of txtTotalAmountDue back into a number, so that text is
' shared state.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Security
Imports System.Reflection

''' <summary>
''' PW-635  WIC  Rescission screen
''' </summary>
Partial Public Class frmRescission
  Inherits frmDialogBase

#Region " Private Member Variables "
  ''' <summary>
  ''' Summary rows, set by CheckPreConditionsOK or AncestorDescenders; only Tables(0) is read.
  ''' Cleared after OK or Cancel.
  ''' </summary>
  Private mdsSummary As DataSet
  Private mRescn As Rescission
  Private mVendorID As String
  Private mStampNumber As String
  Private mTradename As String
  Private mContractStart As Date
  Private mContractEnd As Date
  ''' <summary>
  ''' Sum over all rows of assessed minus rescinded minus collected, shown formatted in
  ''' txtTotalAmountDue.
  ''' </summary>
  Private mTotalAmountDue As Decimal
  ''' <summary>
  ''' Only tested for Nothing in CheckPreConditionsOK; Nothing keeps the dialog from opening.
  ''' </summary>
  Private mParentEvent As Occurence
  Private mTranslator As New Translator
  ''' <summary>
  ''' Verify sets this to Nothing when no rule is broken, so btnOK_Click creates a fresh Rules
  ''' before each call.
  ''' </summary>
  Private BrokenRules As New Rules
  Private mClaimID As Integer
  ''' <summary>
  ''' Assessed minus rescinded, ignoring collected, and used as the upper limit in Verify. Example:
  ''' assessed 500, rescinded 100, collected 300 gives a total due of 100 and a maximum of 400.
  ''' </summary>
  Private mMaxRescissionAmount As Decimal
  Private Const mFormTitle As String = "Rescission"
  Private Const EnterKey As String = "13"
#End Region

#Region " Summary Columns "

  ''' <summary>
  ''' Each field is "Caption|COLUMNNAME". The column name is both the grid column name and the
  ''' dataset column bound to it, and LoadSummary uses it to read row values. A caption starting
  ''' with "___" makes the column hidden. A value starting with "_Chk_" would make a checkbox
  ''' column; none of these fields does.
  ''' </summary>
  Private Class dgvSummaryCols
    ''Columns order in the list
    Public Shared ActivityDate As String = "Date|ACTIVITYDATE"
    Public Shared EventDesc As String = "Description|EVENTDESC"
    Public Shared Assessed As String = "Assessed|AMOUNTASSESSED"
    Public Shared Rescinded As String = "Rescinded|AMOUNTRESCINDED"
    Public Shared Collected As String = "Collected|AMOUNTCOLLECTED"
    ''' <summary>
    ''' The hidden column falls into Case Else in SetupSummaryGrid, so it is formatted as an
    ''' integer.
    ''' </summary>
    Public Shared ActivityID As String = "___ActivityID|ACTIVITYID"
  End Class

#End Region


#Region " Constructor "

  ''' <summary>
  ''' Instantiate this form with all the necessary information needed to generate the summary section of the form.
  ''' </summary>
  Public Sub New(ByVal VendorInfo As VendorInfo, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal Icon As System.Drawing.Icon,
                 ByVal parentEvent As Occurence)
    ' Copies vendor ID, stamp number, trade name and contract dates; mVendorID is what
    ' CheckPreConditionsOK sends to the summary service.
    MyBase.New()
    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    'Setting icon for the forms
    If Not (Icon Is Nothing) Then Me.Icon = CType(Icon.Clone(), System.Drawing.Icon)

    ' Add any initialization after the InitializeComponent() call.
    Me.Text = mFormTitle
    mParentEvent = parentEvent
    mVendorID = VendorInfo.Vendor.VendorId
    mStampNumber = VendorInfo.Vendor.StampNumber
    mTradename = VendorInfo.Vendor.TradeName
    mContractStart = ContractStart
    mContractEnd = ContractEnd

  End Sub

  ''' <summary>
  ''' Leaves the vendor fields at their defaults, so CheckPreConditionsOK queries the summary with a
  ''' Nothing vendor ID.
  ''' </summary>
  Public Sub New(ByVal Icon As System.Drawing.Icon,
                  ByVal parentEvent As Occurence)
    MyBase.New()
    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    'Setting icon for the forms
    If Not (Icon Is Nothing) Then Me.Icon = CType(Icon.Clone(), System.Drawing.Icon)
    mParentEvent = parentEvent
  End Sub

#End Region

  ''' <summary>
  ''' CheckPreConditionsOK sets this to True only when the summary has at least one row.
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
  ''' Exposes the summary dataset; a value set here is replaced if CheckPreConditionsOK runs
  ''' afterwards.
  ''' </summary>
  Public Property AncestorDescenders() As DataSet
    Get
      Return mdsSummary
    End Get
    Set(ByVal value As DataSet)
      mdsSummary = value
    End Set
  End Property

#Region " Private Methods "
  ''' <summary>
  ''' Must run after LoadSummary, because the view branch reads txtTotalAmountDue. In AddNew mode it
  ''' clears the inputs. Otherwise it loads the saved rescission for mOccurence.OccurenceID,
  ''' disables the inputs and hides OK.
  ''' </summary>
  Private Sub Initialize()
    If Mode = FormModeTypeEnum.AddNew Then
      EnableFields(True)
      Me.uccDateOfRescission.Value = Date.Today
      Me.umeRescissionAmount.Value = 0
      Me.cboStaffMember.SelectedIndex = -1
      Me.umeRescissionAmount.Value = 0
      Me.txtRepaymentAmount.Text = "$0.00"
      Me.btnOK.Visible = True
      Me.btnCancel.Visible = True
      Me.btnCancel.Text = "Cancel"
      mRescn = New Rescission
    Else
      EnableFields(False)
      Dim mTranslator As New Translator
      Dim mData As String
      Dim TotalAssessed As Decimal

      mRescn = New Rescission
      ' The service returns XML, which Translator.fromXML copies into the properties of mRescn.
      mData = ServiceInstance.VendorServices.GetRescissionByID(Me.mOccurence.OccurenceID)
      mTranslator.fromXML(mData, mRescn)

      With mRescn
        Me.uccDateOfRescission.Value = .RescissionDate
        Me.umeRescissionAmount.Value = .RescissionAmount
        TotalAssessed = CType((Me.txtTotalAmountDue.Text - Me.umeRescissionAmount.Value), Decimal)

        ' Outside AddNew, PopulateRepaymentAmount uses the total due alone, so a repayment shows
        ' only when that total is negative.
        Me.PopulateRepaymentAmount()
        Me.cboStaffMember.SelectedValue = .StaffMember
        ' Notes are stored with a literal backslash-n in place of line breaks; this reverses the
        ' encoding done in btnOK_Click.
        Me.txtNote.Text = .Note.Replace("\n", vbCrLf)
      End With
      Me.btnOK.Visible = False
      Me.btnCancel.Visible = True
      Me.btnCancel.Text = "Close"
    End If
    ' Selects the first summary row so the grid opens focused on it.
    If dgvSummary.RowCount > 0 Then
      dgvSummary.Focus()
      dgvSummary.Rows(0).Selected = True
      dgvSummary.Rows(0).Cells(0).Selected = True
    End If
  End Sub

  ''' <summary>
  ''' Lists the users returned by the security service for the arguments 633, 3, 0, sorted by name,
  ''' with UserId as the value that btnOK_Click saves. On failure the error is shown and the list
  ''' stays empty, so Verify will report the missing staff member.
  ''' </summary>
  Private Sub PopulateStaffMember()

    Dim arStaff As New UserProfiles
    Dim mTranslator As New Translator

    Try
      arStaff = Instance.SecurityServicesAgent.GetUsersWithPermission(633, 3, 0)

      If arStaff.Count > 0 Then
        arStaff.Sort("StaffMember", SortDirection.Ascending)
        With Me.cboStaffMember
          ' A separate BindingContext stops the combo from sharing a current position with other
          ' controls bound to the same list.
          .BindingContext = New BindingContext
          .DataSource = arStaff
          .DisplayMember = "StaffMember"
          .ValueMember = "UserId"

        End With
        ' Binding selects the first item; clearing the selection forces an explicit choice, which
        ' Verify checks.
        Me.cboStaffMember.SelectedIndex = -1
      End If

    Catch ex As Exception

      HandleException(ex, Me.Text)
    Finally
      arStaff = Nothing
    End Try

  End Sub

  ''' <summary>
  ''' Builds the columns by reflection over dgvSummaryCols, then sizes them as 15/25/20/20/20
  ''' percent of the grid width. Example: a grid 600 wide gives 90, 150, 120, 120 and 120.
  ''' </summary>
  Private Sub SetupSummaryGrid()
    Dim HasCaption As Boolean
    Dim sCaption As String
    Dim NameCaption() As String
    Dim fa() As FieldInfo
    Dim idx As Integer
    Dim col As DataGridViewColumn

    With Me.dgvSummary
      fa = GetType(dgvSummaryCols).GetFields()
      .Columns.Clear()
      For idx = 0 To fa.Length - 1
        ' The fields are Shared, so the new instance only satisfies GetValue; splitting on "|"
        ' gives the caption and the column name.
        NameCaption = CStr(fa(idx).GetValue(New dgvSummaryCols())).Split("|"c)
        If NameCaption(0).StartsWith("___") Then HasCaption = False Else HasCaption = True
        ' Removes markers and turns underscores into spaces, for example "___ActivityID" becomes
        ' "ActivityID".
        sCaption = NameCaption(0).Replace("__1", "").Replace("__2", "").Replace("_", " ").Replace("Chk", " ").Trim
        If fa(idx).GetValue(New dgvSummaryCols()).StartsWith("_Chk_") Then
          ' A width of 0 is raised to the column's MinimumWidth inside the helper.
          .Columns.Add(SetDGViewCheckBoxColumn(NameCaption(1), 0, HasCaption, 0, sCaption))
        Else
          .Columns.Add(SetDGViewTextColumn(NameCaption(1), 0, HasCaption, 0, sCaption))
        End If
      Next

      .ReadOnly = True
      .AutoGenerateColumns = False
      .RowHeadersVisible = False
      .ColumnHeadersVisible = True
      .MultiSelect = False
      .ShowCellToolTips = True
      .AllowUserToResizeRows = False
      For idx = 0 To .Columns.Count - 1
        col = .Columns(idx)
        ' Matches the loop index against the index of each named column; any column not listed
        ' reaches Case Else.
        Select Case idx
          Case .Columns(dgvSummaryCols.ActivityDate.Split("|"c)(1)).Index
            col.Width = CType((.Width * 0.15), Int32)
            col.DefaultCellStyle.Format = "d"
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

          Case .Columns(dgvSummaryCols.EventDesc.Split("|"c)(1)).Index
            col.Width = CType((.Width * 0.25), Int32)
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

          Case .Columns(dgvSummaryCols.Assessed.Split("|"c)(1)).Index
            col.Width = CType((.Width * 0.2), Int32)
            col.DefaultCellStyle.Format = "$#,##0.00"
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

          Case .Columns(dgvSummaryCols.Rescinded.Split("|"c)(1)).Index
            col.Width = CType((.Width * 0.2), Int32)
            col.DefaultCellStyle.Format = "$#,##0.00"
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

          Case .Columns(dgvSummaryCols.Collected.Split("|"c)(1)).Index
            col.Width = CType((.Width * 0.2), Int32)
            col.DefaultCellStyle.Format = "$#,##0.00"
            col.SortMode = DataGridViewColumnSortMode.Automatic
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

          Case Else
            col.DefaultCellStyle.Format = "#,##0"
            col.ValueType = GetType(Int32)

        End Select
      Next
    End With
  End Sub

  ''' <summary>
  ''' Name and DataPropertyName are both the dataset column, so binding works and SetupSummaryGrid
  ''' can look columns up by that name. An empty header falls back to the column name.
  ''' </summary>
  Private Function SetDGViewTextColumn(ByVal PropertyName As String, ByVal Width As Int16, ByVal Visible As Boolean,
                              Optional ByVal InputLen As Int16 = 0, Optional ByVal Header As String = "") As DataGridViewTextBoxColumn
    Dim col As New DataGridViewTextBoxColumn
    Try

      If Header.Trim = "" Then Header = PropertyName

      With col
        .DataPropertyName = PropertyName
        .HeaderText = Header
        .Name = PropertyName
        ' Windows Forms takes a width below the minimum as the minimum (Mono refuses it).
        .Width = Math.Max(Width, .MinimumWidth)
        .Visible = Visible
        .SortMode = DataGridViewColumnSortMode.Automatic
        ' An InputLen of 0 leaves the default maximum input length.
        If InputLen > 0 Then .MaxInputLength = InputLen
      End With
    Catch ex As Exception
      Throw ex
    End Try
    Return col
  End Function
  ''' <summary>
  ''' Two-state checkbox column bound the same way as the text column; the header is used as given.
  ''' </summary>
  Private Function SetDGViewCheckBoxColumn(ByVal PropertyName As String, ByVal Width As Int16, ByVal Visible As Boolean,
                          Optional ByVal InputLen As Int16 = 0, Optional ByVal Header As String = "") As DataGridViewCheckBoxColumn
    Dim col As New DataGridViewCheckBoxColumn
    Try

      If Header.Trim = "" Then
      End If

      With col
        .DataPropertyName = PropertyName
        .HeaderText = Header
        .Name = PropertyName
        ' Windows Forms takes a width below the minimum as the minimum (Mono refuses it).
        .Width = Math.Max(Width, .MinimumWidth)
        .Visible = Visible
        .SortMode = DataGridViewColumnSortMode.Automatic
        .ThreeState = False
        .TrueValue = True
        .FalseValue = False
        .IndeterminateValue = DBNull.Value 'Ignored, if Threestate = False

        ' Null cells display as unchecked.
        .DefaultCellStyle.NullValue = False
        .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
      End With
    Catch ex As Exception
      Throw ex
    End Try
    Return col
  End Function

  ''' <summary>
  ''' Widens the visible non-button columns in proportion to fill the grid, then gives any leftover
  ''' width to the widest of them. Example: grid 600, columns 100 and 300, ratio (600-400)/400 =
  ''' 0.5, new widths 150 and 450, leftover 0.
  ''' </summary>
  Private Sub AutospaceColumns(ByVal dgv As DataGridView)
    Dim txcGridWidth As Integer = 0
    Dim barwidth As Integer = 0
    Dim txccolumns As Integer = 0
    Dim lastvisiblecolumn As DataGridViewColumn = Nothing
    Try
      For Each col As DataGridViewColumn In dgv.Columns
        If Not col.Visible Then Continue For
        txcGridWidth += col.Width
        If col.CellType.ToString = (GetType(DataGridViewButtonCell)).ToString Then Continue For '' Check if col has a button column
        '' Find the last visible column that is not a Button
        txccolumns += col.Width
        If lastvisiblecolumn Is Nothing OrElse (col.Width > lastvisiblecolumn.Width) Then
          lastvisiblecolumn = col
        End If
      Next
      ' Only widens; columns that already fill or overflow the grid are left alone.
      If txcGridWidth < (dgv.Width - barwidth) Then
        txcGridWidth = 0
        '' Figure out the new percentage to change each column to
        Dim ratio As Decimal = (dgv.Width - barwidth - txccolumns) / txccolumns
        For Each col As DataGridViewColumn In dgv.Columns
          If Not col.Visible Then Continue For
          '' Extend the last visible column out as far as possible
          If col.CellType.ToString <> (GetType(DataGridViewButtonCell)).ToString Then col.Width += Math.Floor(ratio * col.Width)
          txcGridWidth += col.Width
        Next
        '' If after all the other columns have been resized, theres still space, add it to the last visible
        lastvisiblecolumn.Width += (dgv.Width - barwidth) - txcGridWidth
      End If
      dgv.Refresh()
    Catch ex As Exception
      '' Don't want this to blow up the GUI, just leave the columns alone
    End Try
  End Sub

  ''' <summary>
  ''' Totals the rows into mTotalAmountDue and mMaxRescissionAmount, then binds Tables(0);
  ''' AutoGenerateColumns is False, so only the columns already built appear. A DBNull amount makes
  ''' CDec throw, the error is reported, and the grid stays unbound.
  ''' </summary>
  Private Sub LoadSummary()
    Dim ds As New DataSet
    Dim amt As Decimal
    Dim row As DataRow
    Try
      ds = mdsSummary
      If Not ds Is Nothing Then
        mTotalAmountDue = 0.0
        mMaxRescissionAmount = 0.0
        With ds
          For Each row In .Tables(0).Rows
            amt = CDec(row(dgvSummaryCols.Assessed.Split("|"c)(1)))
            mTotalAmountDue += amt
            mMaxRescissionAmount += amt
            amt = CDec(row(dgvSummaryCols.Rescinded.Split("|"c)(1)))
            mTotalAmountDue -= amt
            mMaxRescissionAmount -= amt

            amt = CDec(row(dgvSummaryCols.Collected.Split("|"c)(1)))
            mTotalAmountDue -= amt

          Next
        End With
        ' PopulateRepaymentAmount and Verify later convert this formatted text back into a number.
        txtTotalAmountDue.Text = mTotalAmountDue.ToString("$#,##0.00")

        With Me.dgvSummary
          .DataSource = ds.Tables(0)
          .Refresh()
          .ClearSelection()
        End With
        Call AutospaceColumns(Me.dgvSummary)
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      ' Drops only the local reference; mdsSummary still holds the dataset.
      ds = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' The note is made read-only rather than disabled, so its text can still be selected in view
  ''' mode.
  ''' </summary>
  Private Sub EnableFields(ByVal Enable As Boolean)
    Try
      Me.uccDateOfRescission.Enabled = Enable
      Me.umeRescissionAmount.Enabled = Enable
      Me.cboStaffMember.Enabled = Enable
      Me.txtNote.ReadOnly = Not Enable

    Catch ex As Exception
      Throw ex
    End Try

  End Sub
  ''' <summary>
  ''' Enable/disable the controls
  ''' </summary>
  Public Sub SetControlsReadOnly(ByVal Parent As Control, ByVal enabled As Boolean)
    ''This code can be in the Parent class!!!
    Dim c As Control
    For Each c In Parent.Controls
      If c.Controls.Count > 0 Then
        Call SetControlsReadOnly(c, enabled)
      Else
        If TypeOf (c) Is RadioButton Then
          Dim rb As RadioButton = c
          rb.Enabled = enabled
        End If
        If TypeOf (c) Is CheckBox Then
          Dim chk As CheckBox = c
          chk.Enabled = enabled
        End If
        If TypeOf (c) Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo Then
          Dim cc As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo = c
          cc.ReadOnly = Not enabled
        End If
        If TypeOf (c) Is WIC.Windows.Common.UltraNumericEditorControl Then
          Dim uce As WIC.Windows.Common.UltraNumericEditorControl = c
          uce.ReadOnly = Not enabled
        End If
        If TypeOf (c) Is WIC.Windows.Common.UltraMaskedEditControl Then
          Dim ume As WIC.Windows.Common.UltraMaskedEditControl = c
          ume.ReadOnly = Not enabled
        End If
      End If
    Next


  End Sub

  ''' <summary>
  ''' Collects every broken rule, including any exception raised during the checks, then throws one
  ''' FormVerificationException from Finally. btnOK_Click relies on that throw to stop before
  ''' saving.
  ''' </summary>
  Private Sub Verify()
    Dim oMsgs As New WIC.Common.ResourceManager
    Me.Cursor = Cursors.WaitCursor
    BrokenRules.Clear()
    ClearHalo()
    Try

      If Me.uccDateOfRescission.Value Is System.DBNull.Value Then
        BrokenRules.Add(Rule.LevelTypeEnum.Err,
         oMsgs.GetString(10032).Replace("{Control Label}", Me.lblDateOfRescission.Text), "", CType(Me.uccDateOfRescission.Tag, String))

      ElseIf Me.uccDateOfRescission.Value > Date.Today Then
        BrokenRules.Add(Rule.LevelTypeEnum.Err,
        "The " & Me.lblDateOfRescission.Text & " cannot be greater than today's date.", "", CType(Me.uccDateOfRescission.Tag, String))
      End If

      If Me.umeRescissionAmount.Value Is System.DBNull.Value Then
        BrokenRules.Add(Rule.LevelTypeEnum.Err,
            oMsgs.GetString(10032).Replace("{Control Label}", Me.lblRescissionAmount.Text), "", CType(Me.umeRescissionAmount.Tag, String))

      ElseIf IsNumeric(Me.umeRescissionAmount.Value) And CSng(Me.umeRescissionAmount.Value) = 0 Then
        BrokenRules.Add(Rule.LevelTypeEnum.Err,
            oMsgs.GetString(10032).Replace("{Control Label}", Me.lblRescissionAmount.Text), "", CType(Me.umeRescissionAmount.Tag, String))
      ElseIf CDec(Me.umeRescissionAmount.Value) > Me.mMaxRescissionAmount Then
        BrokenRules.Add(Rule.LevelTypeEnum.Err,
                        "The Rescission Amount cannot be greater than " & Me.txtTotalAmountDue.Text, "", CType(Me.umeRescissionAmount.Tag, String))
      End If

      If Me.cboStaffMember.SelectedIndex = -1 Then
        BrokenRules.Add(Rule.LevelTypeEnum.Err,
                       oMsgs.GetString(10041).Replace("{Control Label}", Me.lblStaffMember.Text), "", CType(Me.cboStaffMember.Tag, String))
      End If
      ' A note is required only when the entered amount exceeds the total due, which leaves a
      ' repayment.
      If CDec(Me.txtRepaymentAmount.Text) > 0 AndAlso Me.txtNote.Text.Trim = "" Then
        BrokenRules.Add(Rule.LevelTypeEnum.Err,
                       "An entry is required for the Note explaining why the vendor requires repayment.", "", CType(Me.txtNote.Tag, String))
      End If
    Catch ex As Exception
      BrokenRules.Add(Rule.LevelTypeEnum.Err, ex.Message, "", "")
    Finally
      Me.Cursor = Cursors.Arrow
      oMsgs = Nothing

      If BrokenRules.Count > 0 Then
        Me.Focus()
        Throw (New FormVerificationException(BrokenRules))
      End If
      ' Reached only when nothing was thrown.
      BrokenRules = Nothing

    End Try
  End Sub

  ''' <summary>
  ''' In AddNew mode a repayment is the total due minus the entered amount, shown only when
  ''' negative. Example: total due 100 and rescission 250 give -150, shown as "$150.00". In other
  ''' modes the total due alone is used.
  ''' </summary>
  Private Sub PopulateRepaymentAmount()
    Dim partDec As Decimal
    Try
      If Me.Mode = FormModeTypeEnum.AddNew Then
        ' Late-bound subtraction that relies on Visual Basic converting the formatted text to a
        ' number.
        partDec = Me.txtTotalAmountDue.Text - Me.umeRescissionAmount.Value
      Else
        partDec = CDec(Me.txtTotalAmountDue.Text)
      End If

      If partDec < 0 Then
        Me.txtRepaymentAmount.Text = Math.Abs(partDec).ToString("$#,##0.00")
      Else

        Me.txtRepaymentAmount.Text = "$0.00"
      End If
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

#Region " Modal Form overrides "

  ''' <summary>
  ''' Returns False when there is no parent event. In AddNew mode at least one summary row is
  ''' needed; other modes open without one.
  ''' </summary>
  Public Overrides Function CheckPreConditionsOK() As Boolean
    ' Replaces any dataset set through AncestorDescenders.
    mdsSummary = ServiceInstance.VendorServices.GetParentChildActivitiesSummary(mVendorID, mParentId)
    If Not mdsSummary Is Nothing AndAlso mdsSummary.Tables.Count > 0 AndAlso mdsSummary.Tables(0).Rows.Count > 0 Then
      AncestorFound = True
    Else
      AncestorFound = False
    End If
    If Not (Me.mParentEvent Is Nothing) Then
      If Me.Mode = FormModeTypeEnum.AddNew Then
        If AncestorFound Then Return True
        Return False
      Else ''EDIT
        Return True
      End If
    Else
      Return False
    End If
  End Function

#End Region


#End Region

#Region "Event Handlers"

  ''' <summary>
  ''' Order matters: the staff list must exist before Initialize selects a value in it, the grid
  ''' columns must exist before LoadSummary binds data, and the total due must be displayed before
  ''' Initialize reads it.
  ''' </summary>
  Private Sub frmClaimRescinded_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim strAppPath As String
    Me.Cursor = Cursors.WaitCursor
    'Set up the helpprovider info
    strAppPath = System.AppDomain.CurrentDomain.BaseDirectory
    Me.HelpProvider1.HelpNamespace = strAppPath & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VENDOR, WIC.Common.HelpIntegration.MainExecutableModeEnum.NONE)

    Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
    Me.HelpProvider1.SetHelpKeyword(Me, "30900")

    Try
      Call PopulateStaffMember()

      Call SetupSummaryGrid()
      Call LoadSummary()
      Call Initialize()

    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try


  End Sub

  ''' <summary>
  ''' A verification or service failure is shown by HandleException and the dialog stays open with
  ''' DialogResult unchanged. The Finally block clears mRescn and mdsSummary even on failure.
  ''' </summary>
  Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Me.Cursor = Cursors.WaitCursor
    Dim fa As New FollowupActivity
    Dim strResult As String
    Dim oTranslator As New Translator
    Dim strRescn As String = String.Empty
    Dim strResultXML As String = String.Empty

    Try
      BrokenRules = New Rules
      Call Verify()

      mRescn = New Rescission
      With mRescn
        .VendorID = mOccurence.VendorId
        .RescissionDate = CDate(Me.uccDateOfRescission.Value)
        ' The control value is parsed from its string form rather than cast.
        .RescissionAmount = Decimal.Parse(CStr(Me.umeRescissionAmount.Value))
        .StaffMember = CStr(Me.cboStaffMember.SelectedValue) ''''Not text!!
        ' Encodes line breaks as a literal backslash-n, which Initialize decodes.
        .Note = Me.txtNote.Text.Replace(vbCrLf, "\n")
        .CreateUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
        .ModifyUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
      End With

      'Save the data
      mTranslator = New Translator
      oTranslator.toXML(mRescn, strRescn)
      strResult = ServiceInstance.VendorServices.SaveRecission(mOccurence.StartDate, mParentId, mParentIsAnEvent, strRescn)
      mTranslator = New Translator
      oTranslator.fromXML(strResult, fa)
      ' The saved activity returned by the service replaces mOccurence for the caller to read.
      mOccurence = fa

      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
      oTranslator = Nothing
      fa = Nothing
      mRescn = Nothing
      mdsSummary = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Also serves as the Close button in view mode; DialogResult is not set here.
  ''' </summary>
  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Cursor = Cursors.WaitCursor
    Try
      Me.Close()

    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
      mRescn = Nothing
      mdsSummary = Nothing
    End Try
  End Sub

#End Region

#Region "Control Handlers"

  Private Sub umeRescissionAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeRescissionAmount.Leave

    ' Skipped while the amount is empty, so the previous repayment text stays.
    If Not (Me.umeRescissionAmount.Value Is DBNull.Value) Then Call Me.PopulateRepaymentAmount()

  End Sub
  Private Sub txtNote_Enter(sender As System.Object, e As System.EventArgs) Handles txtNote.Enter
    ' Selects the whole note on entry so typing replaces it.
    txtNote.SelectAll()
  End Sub
#End Region

End Class
