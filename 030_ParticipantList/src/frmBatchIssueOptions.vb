' Lets staff choose which participants and which upcoming benefit periods go into a batch issue,
' then creates the batch, issues benefits, prints labels and letters, and shows the event log.
' Load fills the grid from the table given to the constructor: AddRowsToGrid finds the earliest
' FDTU2 month, then AddCheck places each period in one of five period columns.
' HideCheckboxesForNonChecks and ShadeAlternateHouseholds then adjust those cells, and mLoaded is
' set last so the check cascades react only to user edits. Check box edits are committed on
' mouse-up and cascade along the row through CascadeCheckLeft and CascadeUncheckRight, each
' guarded against re-entry. On OK, GetBatchList turns the checks into households and members, and
' a confirm dialog shows the member count. IssueBenefits then saves a batch record, locks
' households, issues the unlocked ones and unlocks in a Finally, and the batch ID it sets drives
' printing, the log display and the per-household recalculation.
Imports System.Text
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.EnumHelper
Imports WIC.Common.Mapping
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Shared.Security
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Participant
Public Class frmBatchIssueOptions
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    ''' <summary>
    ''' Column names used as keys into DGV.Columns and each row's Cells. The digit suffix is the
    ''' period column 0 to 4 that GetMonthSeqNumber and AddCheck choose, and only periods 0 and 1
    ''' have a PFDTU column. AddRowsToGrid fills the first five cells by position (ID, household,
    ''' name, category, issues), so the declaration order here does not give the grid order.
    ''' </summary>
    Private Class dgvCols
        Public Shared statewicid As String = "colstatewicid"
        Public Shared householdid As String = "colhouseholdid"
        Public Shared WicCategory As String = "colWicCategory"
        Public Shared ErrorTxt As String = "colErrorTxt"
        Public Shared FullName As String = "colFullName"
        Public Shared Check0 As String = "colCheck0"
        Public Shared PFDTU0 As String = "colPFDTU0"
        Public Shared FDTU0 As String = "colFDTU0"
        Public Shared LDTU0 As String = "colLDTU0"
        Public Shared Check1 As String = "colCheck1"
        Public Shared PFDTU1 As String = "colPFDTU1"
        Public Shared FDTU1 As String = "colFDTU1"
        Public Shared LDTU1 As String = "colLDTU1"
        Public Shared Check2 As String = "colCheck2"
        Public Shared FDTU2 As String = "colFDTU2"
        Public Shared LDTU2 As String = "colLDTU2"
        Public Shared Check3 As String = "colCheck3"
        Public Shared FDTU3 As String = "colFDTU3"
        Public Shared LDTU3 As String = "colLDTU3"
        Public Shared Check4 As String = "colCheck4"
        Public Shared FDTU4 As String = "colFDTU4"
        Public Shared LDTU4 As String = "colLDTU4"
    End Class

    ''' <summary>
    ''' Agency and clinic of the logged-in staff member's location, read in Load. Recalculate and
    ''' DisplayLog use these, while the batch record uses the selected IDs passed to the
    ''' constructor.
    ''' </summary>
    Private mAgencyId As String

    Private mClinicId As String
    ''' <summary>
    ''' Candidate participants. AddRowsToGrid scans every row for the earliest FDTU2 but only shows
    ''' selected batch rows.
    ''' </summary>
    Private mDT As ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable
    ''' <summary>
    ''' Agency and clinic chosen by the caller, written to the BatchIssue record in IssueBenefits.
    ''' </summary>
    Private mSelectedAgencyID As String
    Private mSelectedClinicID As String

    ''' <summary>
    ''' Set only at the end of Load. Until then DGV_CellValueChanged returns at once, so the values
    ''' AddCheck and HideCheckboxesForNonChecks write do not start the check cascades.
    ''' </summary>
    Private mLoaded As Boolean = False
    Private mLocalReferenceData As New LocalReferenceData
    ''' <summary>
    ''' Month of the earliest FDTU2 across mDT, set by AddRowsToGrid before any AddCheck call. If no
    ''' row has FDTU2 it stays 13, so every month counts as earlier and gets 12 added: with today in
    ''' May, a May FDTU gives 17-5+1 = 13 and lands in column 4.
    ''' </summary>
    Private mFirstMonth As Integer = 13
    ''' <summary>
    ''' Number of grid rows with at least one checked period, recounted by each GetBatchList call
    ''' and shown in the confirm dialog. Zero makes btnOK_Click stop before a batch is created.
    ''' </summary>
    Private MemberCount As Integer = 0

    '==========================================================================================================
    '= section to handle cascading check marks (checking one box also checks all the boxes to the left of it, and
    '= unchecking any box unchecks all to the right of it.
    Public Sub New(ByVal dt As ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHDataTable, _
            ByVal SelectedAgencyID As String, ByVal SelectedClinicID As String)
        InitializeComponent()

        ' Only stores the arguments. Nothing is read until Load, after InitializeComponent has
        ' built the grid columns.
        mDT = dt
        mSelectedAgencyID = SelectedAgencyID
        mSelectedClinicID = SelectedClinicID

    End Sub
    ''' <summary>
    ''' Binds the category combo column to WIC statuses from the local reference cache, showing
    ''' Description for each stored WicStatusCode. Load calls it before AddRowsToGrid, so category
    ''' codes written to column 3 already have a list to resolve against.
    ''' </summary>
    Public Sub LoadWicStatusInGrid()
        ' Column 3 is taken by position and cast, so DirectCast throws if the column there is not
        ' a combo box column.
        Dim dgvcbo As DataGridViewComboBoxColumn = DirectCast(DGV.Columns(3), DataGridViewComboBoxColumn)  'First, assign the data source of the control to some populated object.
        Dim items As WicStatuses = New WicStatuses
        mLocalReferenceData.GetData(LocalReferenceData.TableEnum.WICStatuses, WicStatusMapping.GetMappings(), items)

        ' With a null or empty status list the column is left as it is and none of the settings
        ' below are applied.
        If Not items Is Nothing AndAlso items.Count > 0 Then
            Dim display As String = WIC.Common.Utilities.GetPropertyName(Function() items(0).Description)
            Dim value As String = WIC.Common.Utilities.GetPropertyName(Function() items(0).WicStatusCode)

            dgvcbo.DataSource = items
            dgvcbo.DisplayMember = display
            dgvcbo.ValueMember = value
            ' Nothing removes the drop-down button so the cell reads as plain text, and ReadOnly
            ' keeps the status from being changed here.
            dgvcbo.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing

            dgvcbo.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the whole form, and the order matters: location IDs first, then the category list,
    ''' printers and help, then column formats, rows, checkbox replacement and shading, and mLoaded
    ''' last.
    ''' </summary>
    Private Sub frmBatchIssueOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mAgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId
        LoadWicStatusInGrid()
        Me.LoadPrinters()

        If Utilities.ApplicationMode = Utilities.ApplicationModeType.Desktop Then
            ' Desktop and Web modes both point at the desktop help file, in Vista or Internet
            ' mode. Any other mode leaves HelpNamespace unset.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Desktop, WIC.Common.HelpIntegration.MainExecutableModeEnum.Vista)
        ElseIf Utilities.ApplicationMode = Utilities.ApplicationModeType.Web Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Desktop, WIC.Common.HelpIntegration.MainExecutableModeEnum.Internet)
        End If
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "96400")

        ' Formats by header text, not by name: FDTU and LDTU columns show MM/dd in 38 pixels,
        ' PFDTU in 46, and columns with an empty header get 30. Any other header keeps its
        ' designer settings.
        For Each dgvc As DataGridViewColumn In DGV.Columns
            Select Case dgvc.HeaderText
                Case "FDTU", "LDTU"
                    dgvc.Width = 38
                    dgvc.DefaultCellStyle.Format = "MM/dd"
                Case "PFDTU"
                    dgvc.Width = 46
                    dgvc.DefaultCellStyle.Format = "MM/dd"
                Case ""
                    dgvc.Width = 30
            End Select
        Next
        ' Rows must exist before HideCheckboxesForNonChecks and ShadeAlternateHouseholds, which
        ' both walk DGV.Rows.
        AddRowsToGrid()
        HideCheckboxesForNonChecks()
        ShadeAlternateHouseholds()

        ' Setting True then False makes CheckedChanged fire at least once whatever the designer
        ' state, so the pause option, printer list and its label start disabled. Starting from
        ' False both sets fire; starting from True only the second does.
        ChkGenerateLabels.Checked = True
        ChkGenerateLabels.Checked = False

        mLoaded = True
    End Sub

    ''' <summary>
    ''' Runs after AddRowsToGrid, so any period column that AddCheck never filled still holds
    ''' Nothing in its FDTU cell.
    ''' </summary>
    Private Sub HideCheckboxesForNonChecks()
        Dim CheckColStart As Integer = 5 'column number to start looking for checkboxes

        ' A period with no FDTU gets a read-only text cell holding "" in place of its checkbox.
        ' The cascades and GetBatchList test Value.ToString <> "" to skip these cells. They also
        ' depend on every check cell having a value, which this step and AddCheck ensure. Mono's
        ' cell setter inserts the new cell before the old one, which is then removed.
        For Each dgvr As DataGridViewRow In DGV.Rows
            'if in the list of food cycles selected there is no food instrument issued, remove the checkbox
            If dgvr.Cells(dgvCols.FDTU0) Is Nothing OrElse dgvr.Cells(dgvCols.FDTU0).Value = Date.MinValue Then
                ' With late binding a Nothing value compares equal to Date.MinValue, so empty FDTU
                ' cells take this branch too. Example: a row with periods only in columns 1 and 2
                ' gets text cells in columns 0, 3 and 4.
                dgvr.Cells(dgvCols.Check0) = New DataGridViewTextBoxCell
                If dgvr.Cells.Count > DGV.ColumnCount Then dgvr.Cells.RemoveAt(DGV.Columns(dgvCols.Check0).Index + 1)
                dgvr.Cells(dgvCols.Check0).ReadOnly = True
                dgvr.Cells(dgvCols.Check0).Value = ""
            End If
            If dgvr.Cells(dgvCols.FDTU1) Is Nothing OrElse dgvr.Cells(dgvCols.FDTU1).Value = Date.MinValue Then
                dgvr.Cells(dgvCols.Check1) = New DataGridViewTextBoxCell
                If dgvr.Cells.Count > DGV.ColumnCount Then dgvr.Cells.RemoveAt(DGV.Columns(dgvCols.Check1).Index + 1)
                dgvr.Cells(dgvCols.Check1).ReadOnly = True
                dgvr.Cells(dgvCols.Check1).Value = ""
            End If
            If dgvr.Cells(dgvCols.FDTU2) Is Nothing OrElse dgvr.Cells(dgvCols.FDTU2).Value = Date.MinValue Then
                dgvr.Cells(dgvCols.Check2) = New DataGridViewTextBoxCell
                If dgvr.Cells.Count > DGV.ColumnCount Then dgvr.Cells.RemoveAt(DGV.Columns(dgvCols.Check2).Index + 1)
                dgvr.Cells(dgvCols.Check2).ReadOnly = True
                dgvr.Cells(dgvCols.Check2).Value = ""
            End If
            If dgvr.Cells(dgvCols.FDTU3) Is Nothing OrElse dgvr.Cells(dgvCols.FDTU3).Value = Date.MinValue Then
                dgvr.Cells(dgvCols.Check3) = New DataGridViewTextBoxCell
                If dgvr.Cells.Count > DGV.ColumnCount Then dgvr.Cells.RemoveAt(DGV.Columns(dgvCols.Check3).Index + 1)
                dgvr.Cells(dgvCols.Check3).ReadOnly = True
                dgvr.Cells(dgvCols.Check3).Value = ""
            End If
            If dgvr.Cells(dgvCols.FDTU4) Is Nothing OrElse dgvr.Cells(dgvCols.FDTU4).Value = Date.MinValue Then
                dgvr.Cells(dgvCols.Check4) = New DataGridViewTextBoxCell
                If dgvr.Cells.Count > DGV.ColumnCount Then dgvr.Cells.RemoveAt(DGV.Columns(dgvCols.Check4).Index + 1)
                dgvr.Cells(dgvCols.Check4).ReadOnly = True
                dgvr.Cells(dgvCols.Check4).Value = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Alternates the background per household so consecutive rows of one household share a colour.
    ''' It depends on mDT listing each household's rows together, because a household seen again
    ''' after another one toggles again.
    ''' </summary>
    Private Sub ShadeAlternateHouseholds()
        Dim RowIndex As Integer
        Dim HouseholdID As String = ""
        Dim ShadeHousehold As Boolean = False

        RowIndex = 0
        For Each dgvr As DataGridViewRow In DGV.Rows
            ' Column 1 holds HOUSEHOLDID from AddRowsToGrid. A Nothing value compares equal to ""
            ' in VB string comparison, so such a row does not toggle.
            Dim NewHouseholdID As String = dgvr.Cells(1).Value

            ' Example: households A, A, B, C shade A's rows, leave B's plain and shade C's. A row
            ' with an empty household keeps the previous row's state.
            If NewHouseholdID <> HouseholdID And NewHouseholdID <> "" Then
                ShadeHousehold = Not ShadeHousehold
                RowIndex = dgvr.Index
                HouseholdID = NewHouseholdID
            End If

            If ShadeHousehold Then
                For i As Integer = 0 To DGV.Columns.Count - 1
                    ' A cell already Gainsboro gets the darker SteelBlue so it stays distinct on a
                    ' shaded row. Every other cell gets LightSteelBlue.
                    If dgvr.Cells(i).Style.BackColor <> Color.Gainsboro Then
                        dgvr.Cells(i).Style.BackColor = Color.LightSteelBlue
                    Else
                        dgvr.Cells(i).Style.BackColor = Color.SteelBlue
                    End If
                Next
            End If

        Next
    End Sub

    ''' <summary>
    ''' Maps a period's first date to a grid column 0 to 4, counted from this month. Months before
    ''' mFirstMonth, and those of the next year, are pushed into the next year. Example: mFirstMonth 11 and today in December
    ''' puts a January FDTU at 1+12-12+1 = 2 and a December FDTU at 1. Results above 4 fall into
    ''' column 4. A result below 0 matches no case in AddCheck, so that period is not shown.
    ''' </summary>
    Private Function GetMonthSeqNumber(ByVal dt As Date) As Integer
        Dim retval As Integer

        Dim mm As Integer = dt.Month
        If mm < mFirstMonth OrElse dt.Year > Today.Year Then mm += 12

        retval = mm - Today.Month + 1
        If retval < 5 Then
            Return retval
        End If
        Return 4
    End Function

    ''' <summary>
    ''' Writes one period into the column GetMonthSeqNumber picks, or into column 0 when a PFDTU is
    ''' given. The check starts on when LDTU is on or before SuggestedCutoff; a null cutoff arrives
    ''' as Date.MinValue, so the check starts off for any real LDTU. If two periods land in the same
    ''' column, the later call overwrites the earlier one's values.
    ''' </summary>
    Private Sub AddCheck(ByVal rowindex As Integer, ByVal PFDTU As Date, ByVal FDTU As Date, ByVal LDTU As Date, ByVal SuggestedCutoff As Date)

        Dim mm As Integer = GetMonthSeqNumber(FDTU)
        ' AddRowsToGrid passes a real PFDTU only for FDTU1, so that period is pinned to column 0
        ' whatever its month.
        If PFDTU > Date.MinValue Then mm = 0

        Select Case mm
            Case 0
                If LDTU <= SuggestedCutoff Then
                    ' Column 0 gets 1 or 0 where the others get True or False. GetBatchList reads
                    ' it through CBool, where 1 is True and 0 is False.
                    DGV.Rows(rowindex).Cells(dgvCols.Check0).Value = 1
                Else
                    DGV.Rows(rowindex).Cells(dgvCols.Check0).Value = 0
                End If
                If PFDTU > Date.MinValue Then DGV.Rows(rowindex).Cells(dgvCols.PFDTU0).Value = PFDTU
                DGV.Rows(rowindex).Cells(dgvCols.FDTU0).Value = FDTU
                DGV.Rows(rowindex).Cells(dgvCols.LDTU0).Value = LDTU
            Case 1
                If PFDTU > Date.MinValue Then DGV.Rows(rowindex).Cells(dgvCols.PFDTU1).Value = PFDTU
                If LDTU <= SuggestedCutoff Then
                    DGV.Rows(rowindex).Cells(dgvCols.Check1).Value = True
                Else
                    DGV.Rows(rowindex).Cells(dgvCols.Check1).Value = False
                End If
                DGV.Rows(rowindex).Cells(dgvCols.FDTU1).Value = FDTU
                DGV.Rows(rowindex).Cells(dgvCols.LDTU1).Value = LDTU
            Case 2
                If LDTU <= SuggestedCutoff Then
                    DGV.Rows(rowindex).Cells(dgvCols.Check2).Value = True
                Else
                    DGV.Rows(rowindex).Cells(dgvCols.Check2).Value = False
                End If
                DGV.Rows(rowindex).Cells(dgvCols.FDTU2).Value = FDTU
                DGV.Rows(rowindex).Cells(dgvCols.LDTU2).Value = LDTU
            Case 3
                If LDTU <= SuggestedCutoff Then
                    DGV.Rows(rowindex).Cells(dgvCols.Check3).Value = True
                Else
                    DGV.Rows(rowindex).Cells(dgvCols.Check3).Value = False
                End If
                DGV.Rows(rowindex).Cells(dgvCols.FDTU3).Value = FDTU
                DGV.Rows(rowindex).Cells(dgvCols.LDTU3).Value = LDTU
            Case 4
                If LDTU <= SuggestedCutoff Then
                    DGV.Rows(rowindex).Cells(dgvCols.Check4).Value = True
                Else
                    DGV.Rows(rowindex).Cells(dgvCols.Check4).Value = False
                End If
                DGV.Rows(rowindex).Cells(dgvCols.FDTU4).Value = FDTU
                DGV.Rows(rowindex).Cells(dgvCols.LDTU4).Value = LDTU
        End Select

    End Sub

    ''' <summary>
    ''' Makes two passes over mDT. The first sets mFirstMonth from the earliest FDTU2 of any row,
    ''' selected or not; the second adds a grid row and its periods for each selected batch row. The
    ''' first pass must finish before any AddCheck call, since GetMonthSeqNumber reads mFirstMonth.
    ''' </summary>
    Public Sub AddRowsToGrid()
        Dim MinDT As Date = Date.MaxValue

        For Each r As ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHRow In mDT.Rows
            If Not r.IsFDTU2Null Then
                Dim dt As Date = CDate(r.FDTU2)
                If dt < MinDT Then
                    MinDT = dt
                    ' Only the month of the earliest date is kept; its year plays no further part.
                    mFirstMonth = dt.Month
                End If
            End If
        Next

        For Each r As ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHRow In mDT.Rows
            If r.ISSELECTED Then
                ' Rows marked N for batch are left out, and so are rows with neither FDTU1 nor
                ' FDTU2, even when FDTU3 or FDTU4 is present.
                If r.ISBATCH = "N" Then Continue For
                If r.IsFDTU1Null AndAlso r.IsFDTU2Null Then Continue For

                ' Has eighteen slots, but only 0 to 4 are filled. Rows.Add assigns them to the
                ' first columns by position, and AddCheck fills the period cells afterwards.
                Dim row(17) As String 'constants defined above for attachment to DGV
                row(0) = r.STATEWICID
                row(1) = r.HOUSEHOLDID
                row(2) = Utilities.FormatPersonName(r.FIRSTNAME, r.MIDDLEINITIAL, r.LASTNAME)
                ' CATEGORY goes to the status combo column. A code absent from its list raises
                ' DGV.DataError, which DGV_DataError handles with no action.
                row(3) = r.CATEGORY
                If r.IsISSUESNull Then
                    row(4) = ""
                Else
                    row(4) = r.ISSUES
                End If
                ' Rows.Add returns the new row's index, which AddCheck uses to address its cells.
                Dim myrow As Integer = DGV.Rows.Add(row)

                Dim SuggestedCutoff As Date = Date.MinValue 'initialize for no date in cut off
                If Not r.IsSuggestedCuttoffDateNull Then SuggestedCutoff = CDate(r.SuggestedCuttoffDate)

                ' Only the FDTU1 period carries a PFDTU. The later periods pass Date.MinValue so
                ' they are placed by month.
                If Not r.IsFDTU1Null Then
                    AddCheck(myrow, CDate(r.PFDTU1), CDate(r.FDTU1), CDate(r.LDTU1), SuggestedCutoff)
                End If
                If Not r.IsFDTU2Null Then
                    AddCheck(myrow, Date.MinValue, CDate(r.FDTU2), CDate(r.LDTU2), SuggestedCutoff)
                End If
                If Not r.IsFDTU3Null Then
                    AddCheck(myrow, Date.MinValue, CDate(r.FDTU3), CDate(r.LDTU3), SuggestedCutoff)
                End If
                If Not r.IsFDTU4Null Then
                    AddCheck(myrow, Date.MinValue, CDate(r.FDTU4), CDate(r.LDTU4), SuggestedCutoff)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Turns the grid's checks into one BatchHH per distinct household value, with a BatchMember
    ''' for each row that has at least one checked period. CheckCount is the number of checked
    ''' periods in that row. A household whose rows have no checks is still returned, with no
    ''' members, and MemberCount is reset and recounted on each call.
    ''' </summary>
    Private Function GetBatchList() As List(Of BenefitvalidatorBase.BatchHH)
        Dim dict As New Dictionary(Of String, BenefitvalidatorBase.BatchHH)
        Me.MemberCount = 0
        For Each dgvr As DataGridViewRow In DGV.Rows
            Dim b As BenefitvalidatorBase.BatchHH
            'Get/Create Household
            If dict.ContainsKey(CStr(dgvr.Cells(dgvCols.householdid).Value)) Then
                b = dict(CStr(dgvr.Cells(dgvCols.householdid).Value))
            Else
                b = New BenefitvalidatorBase.BatchHH()
                b.HouseholdID = CStr(dgvr.Cells(dgvCols.householdid).Value)
                dict.Add(b.HouseholdID, b)
            End If
            'Create member
            Dim m As New BenefitvalidatorBase.BatchMember()
            m.StatewicID = CStr(dgvr.Cells(dgvCols.statewicid).Value)
            Dim IsSelected As Boolean = False
            ' A text cell from HideCheckboxesForNonChecks holds "" and is skipped before CBool,
            ' which would fail on an empty string. Example: checks in columns 0 and 1 give
            ' CheckCount 2.
            If dgvr.Cells(dgvCols.Check0) IsNot Nothing Then
                If Not dgvr.Cells(dgvCols.Check0).Value.ToString = "" Then
                    If CBool(dgvr.Cells(dgvCols.Check0).Value) Then
                        m.CheckCount += 1
                    End If
                End If
            End If
            If dgvr.Cells(dgvCols.Check1) IsNot Nothing Then
                If Not dgvr.Cells(dgvCols.Check1).Value.ToString = "" Then
                    If CBool(dgvr.Cells(dgvCols.Check1).Value) Then
                        m.CheckCount += 1
                    End If
                End If
            End If
            If dgvr.Cells(dgvCols.Check2) IsNot Nothing Then
                If Not dgvr.Cells(dgvCols.Check2).Value.ToString = "" Then
                    If CBool(dgvr.Cells(dgvCols.Check2).Value) Then
                        m.CheckCount += 1
                    End If
                End If
            End If
            If dgvr.Cells(dgvCols.Check3) IsNot Nothing Then
                If Not dgvr.Cells(dgvCols.Check3).Value.ToString = "" Then
                    If CBool(dgvr.Cells(dgvCols.Check3).Value) Then
                        m.CheckCount += 1
                    End If
                End If
            End If
            If dgvr.Cells(dgvCols.Check4) IsNot Nothing Then
                If Not dgvr.Cells(dgvCols.Check4).Value.ToString = "" Then
                    If CBool(dgvr.Cells(dgvCols.Check4).Value) Then
                        m.CheckCount += 1
                    End If
                End If
            End If
            If m.CheckCount > 0 Then
                Me.MemberCount += 1
                b.Members.Add(m)
            End If
        Next
        Return dict.Values.ToList
    End Function

    ''' <summary>
    ''' Sends the service one entry per selected member in two parallel lists, repeating the
    ''' household ID for each of its members, so households with no members are not sent.
    ''' IssueBenefits treats the returned list as locked household IDs and leaves those households
    ''' out.
    ''' </summary>
    Private Function LockHouseholds(ByVal lst As List(Of BenefitvalidatorBase.BatchHH), ByVal BatchIssueID As Integer) As List(Of String)
        Dim members As New List(Of String)
        Dim households As New List(Of String)
        For Each h As BenefitvalidatorBase.BatchHH In lst
            For Each m As BenefitvalidatorBase.BatchMember In h.Members
                households.Add(h.HouseholdID)
                members.Add(m.StatewicID)
            Next
        Next
        Dim locked As List(Of String)
        locked = WIC.ServiceAgents.Instance.ParticipantServicesAgent.LockHouseholdsForBatch(households, members, BatchIssueID, ApplicationManager.CurrentStaffMember.Identity.Name, System.Environment.MachineName)
        Return locked
    End Function

    Private Sub UnlockBatch(ByVal BatchIssueID As Integer)
        WIC.ServiceAgents.Instance.ParticipantServicesAgent.UnlockBatch(BatchIssueID)
    End Sub

    ''' <summary>
    ''' Validates the printer choice, builds the batch from the grid, confirms the member count,
    ''' issues benefits, prints, shows the log, recalculates the issued households and closes with
    ''' OK. An exception at any step goes to HandleException and the form stays open. The Finally
    ''' restores the default cursor that IssueBenefits and DisplayLog set to wait.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' The blank first entry that LoadPrinters adds has the value "", which counts as no
            ' printer chosen.
            If ChkGenerateLabels.Checked Then     'test that there is a printer selected
                Dim PrinterToUse As String = CStr(cboLabelPrinters.SelectedValue)
                If PrinterToUse = "" Then
                    Dim Rules As DRALENIA.BPDS.Rules
                    Dim res As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
                    Rules = New DRALENIA.BPDS.Rules
                    Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, res.GetString(10032).Replace("{Control Label}", "Address Label Printer"), "", CStr(cboLabelPrinters.Tag))
                    ' The exception is caught below and shown by HandleException, so no batch is
                    ' created.
                    Throw New DRALENIA.BPDS.FormVerificationException(Rules)
                End If
            End If

            'Preprocessing
            Dim BatchIssueID As Integer

            'Get data from DGV
            Dim batch As List(Of BenefitvalidatorBase.BatchHH) = GetBatchList()
            Dim BatchLog As WIC.Common.Log
            Dim lstHHsPrinted As List(Of String)
            ' MemberCount is only valid after the GetBatchList call above, which is why the list
            ' is built before the dialog.
            Using frm As New frmBatchIssueOptionsConfirm(MemberCount)
                frm.Icon = Me.Icon

                ' Stopping here happens before any batch record exists. Exit Sub still runs the
                ' Using disposal and the Finally.
                If frm.ShowDialog() = Windows.Forms.DialogResult.Cancel OrElse MemberCount = 0 Then Exit Sub
            End Using

            BatchLog = New WIC.Common.Log()
            ' IssueBenefits fills BatchIssueID and replaces BatchLog through ByRef. When no
            ' household can be issued it returns an empty list, but the batch record already
            ' exists and the printing below still runs for its ID.
            lstHHsPrinted = IssueBenefits(BatchLog, BatchIssueID, batch)

            Dim p As New BatchIssuePrinter(BatchIssueID, Me.Text)
            If Me.ChkGenerateLabels.Checked Then  ' need to select printer from method
                Dim PrinterToUse As String = CStr(cboLabelPrinters.SelectedValue)
                If PrinterToUse = "" Then PrinterToUse = CStr(cboLabelPrinters.Items(0))  'use first printer in list
                p.PrintLabels(PrinterToUse, BatchLog)
                If chkPauseAfterLabels.Checked Then
                    Dim msg As String = "Load paper for Additional Documents and press OK when ready."
                    MsgBox(msg, MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If
            If chkGenerateAddDocs.Checked Then
                p.PrintLetters(BatchLog)
            End If
            ' DisplayLog blocks until the viewer is closed, then sets the wait cursor for the
            ' recalculation that follows.
            DisplayLog(BatchIssueID, BatchLog.ToString)

            'Postprocessing
            Recalculate(lstHHsPrinted)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs a batch-issue resolution update for each household IssueBenefits returned, using the
    ''' staff location IDs rather than the selected ones. An exception stops the loop and leaves the
    ''' later households unprocessed.
    ''' </summary>
    Private Sub Recalculate(ByVal lstHHsPrinted As List(Of String))
        For Each HouseholdID As String In lstHHsPrinted
            ' Recalc
            Dim BenefitValidatorSp As New WIC.Windows.FoodInstruments.BenefitValidatorSp()
            BenefitValidatorSp.UpdateBatchIssueResolution(mAgencyId, mClinicId, HouseholdID)
        Next
    End Sub

    ''' <summary>
    ''' Creates the batch record, locks the households, issues benefits for the unlocked ones and
    ''' returns their IDs. The unlock sits in the Finally, so an early return or an exception during
    ''' issuing still releases the batch. BatchIssueID is set for the caller as soon as the record
    ''' is saved.
    ''' </summary>
    Private Function IssueBenefits(ByRef EventLog As WIC.Common.Log, _
                                  ByRef BatchIssueID As Integer, _
                                  ByRef lst As List(Of BenefitvalidatorBase.BatchHH)) As List(Of String)

        'this routine sets the BatchIssueID when called.

        Dim HHsPrinted As New List(Of String)

        ' The caller's Finally puts the cursor back.
        Me.Cursor = Cursors.WaitCursor

        Dim bi As New WIC.FoodInstruments.BatchIssue
        bi.AgencyId = mSelectedAgencyID
        bi.ServiceSiteId = mSelectedClinicID
        bi.IssueDate = Today
        Dim auth As New WIC.Shared.Security.AuthenticationManager
        bi.IssuedBy = auth.CurrentUser.UserId
        bi.NumberOfChecks = 0

        ' Saved with zero checks first so the service returns a BatchIssueID for the locks, error
        ' rows and issuing that follow.
        bi = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveBatchIssue(bi)

        BatchIssueID = bi.BatchIssueID

        Dim LockedHouseHolds As List(Of String) = LockHouseholds(lst, bi.BatchIssueID)
        Try

            Dim Validator As New WIC.Windows.FoodInstruments.BenefitValidatorSp()
            Dim IssueableHHs As New List(Of BenefitvalidatorBase.BatchHH)
            Dim IssueableMembers As New List(Of String)
            Dim ErrorList As New WIC.FoodInstruments.BatchIssueErrors

            For Each HH As BenefitvalidatorBase.BatchHH In lst
                ' A household is issuable when it is not locked, even if it has no members.
                ' HHsPrinted gets each such ID once.
                If Not LockedHouseHolds.Contains(HH.HouseholdID) Then    'added lock check 12/18/12
                    IssueableHHs.Add(HH)
                    If Not HHsPrinted.Contains(HH.HouseholdID) Then     'you could add different family members so only one HH entry in batch issued household table
                        HHsPrinted.Add(HH.HouseholdID)
                    End If
                End If
                ' Members of a locked household each get a saved error row and a log line. Members
                ' of unlocked households are collected for the validator.
                For Each Member As BenefitvalidatorBase.BatchMember In HH.Members   'added error for locked household if member selected
                    If Not LockedHouseHolds.Contains(HH.HouseholdID) Then   'added lock check 12/18/12
                        IssueableMembers.Add(Member.StatewicID)
                    Else
                        Dim ErrorListItem As New WIC.FoodInstruments.BatchIssueError
                        ErrorListItem.BatchIssueID = bi.BatchIssueID
                        ErrorListItem.StateWicID = Member.StatewicID
                        ErrorListItem.ErrorTxt = "Household is locked."
                        ErrorList.Add(ErrorListItem)
                        Dim Logtxt As New System.Text.StringBuilder
                        Logtxt.Append("Unable to print Benefit for ")
                        Logtxt.Append(Member.StatewicID)
                        Logtxt.Append(" since Household is locked. ")
                        EventLog.Add(New WIC.Common.LogItem(Logtxt))
                    End If
                Next
            Next

            If ErrorList.Count > 0 Then
                'Save any errors encountered.
                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().SaveBatchIssueErrors(ErrorList)
            End If
            ' With nothing issuable the list is cleared and returned. The Finally still unlocks,
            ' but the batch record stays with zero checks.
            If IssueableHHs.Count = 0 Then
                HHsPrinted.Clear()
                Return HHsPrinted
            End If

            ' The validator returns the log to use from here on, so the caller's BatchLog, passed
            ' ByRef, ends up as the validator's result.
            EventLog = Validator.ProcessChecksForOnsiteMember(IssueableHHs, bi.BatchIssueID, IssueableMembers, EventLog)
            WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().SetBatchIssueNumberOfChecksAndMailingAddresses(bi.BatchIssueID)

        Finally
            UnlockBatch(bi.BatchIssueID)
        End Try
        Return HHsPrinted

    End Function


    ''' <summary>
    ''' Shows a modal log viewer with a header, the batch number when it is above zero, and the log
    ''' text when that is not empty. The viewer is disposed in the Finally even if showing it fails.
    ''' </summary>
    Private Sub DisplayLog(ByVal BatchIssueID As Integer, ByVal LogText As String)
        Dim msg As New StringBuilder()
        Dim frmV As New WIC.Windows.Common.frmViewLog()
        Try
            msg.Append("Batch Issue Event Log")
            msg.Append(vbCrLf)
            msg.Append("----------------------------------------------------------")
            msg.Append(vbCrLf)
            If BatchIssueID > 0 Then
                msg.Append("Batch ")
                msg.Append(BatchIssueID.ToString)
                msg.Append(vbCrLf)
                If LogText <> "" Then
                    msg.Append(vbCrLf)
                    msg.Append(LogText)
                End If

            End If

            frmV.TextToDisplay = msg.ToString
            frmV.Text = "Event Log - Batch Issue"
            frmV.CallingModule = CallingModuleTypeEnum.FoodInstrumentIssuance
            frmV.CallingProcess = "J" 'Batch Issue
            frmV.AgencyId = Me.mAgencyId
            frmV.ClinicId = Me.mClinicId
            frmV.ShowDialog()
            ' Set after the viewer closes, because btnOK_Click goes on to Recalculate; its Finally
            ' restores the default cursor.
            Me.Cursor = Cursors.WaitCursor

        Finally
            msg = Nothing
            frmV.Dispose()

        End Try
    End Sub


    ''' <summary>
    ''' Handling DataError, even with an empty body, keeps the grid from showing its default error
    ''' dialog, for example when a category code is not in the status list.
    ''' </summary>
    Private Sub DGV_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGV.DataError


    End Sub
    ''' <summary>
    ''' Prints labels for an existing batch whose ID is typed in txtDebugBatchID, without creating
    ''' or issuing anything. Errors are shown with the full exception text instead of going to
    ''' HandleException.
    ''' </summary>
    Private Sub btnTestLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestLabels.Click
        Try
            Dim iBatchId As Integer = 0
            If Integer.TryParse(txtDebugBatchID.Text, iBatchId) Then
                Dim p As New BatchIssuePrinter(iBatchId, Me.Text)
                Dim PrinterToUse As String = CStr(cboLabelPrinters.SelectedValue)
                If PrinterToUse = "" Then
                    Dim msg As String = "A selection is required in the Address Label Printer."
                    MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
                p.PrintLabels(PrinterToUse, New WIC.Common.Log())
            Else
                MsgBox("Invalid BatchID")
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Works like the label test but prints letters, which need no printer choice here.
    ''' </summary>
    Private Sub btnTestLetters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestLetters.Click
        Try
            Dim iBatchId As Integer = 0
            If Integer.TryParse(txtDebugBatchID.Text, iBatchId) Then
                Dim p As New BatchIssuePrinter(iBatchId, Me.Text)
                p.PrintLetters(New WIC.Common.Log())
            Else
                MsgBox("Invalid BatchID")
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Keeps the pause option, the printer list and its label enabled only while label printing is
    ''' on. Load toggles the box once so this also runs at start-up.
    ''' </summary>
    Private Sub ChkGenerateLabels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkGenerateLabels.CheckedChanged
        Try
            chkPauseAfterLabels.Enabled = ChkGenerateLabels.Checked
            cboLabelPrinters.Enabled = ChkGenerateLabels.Checked  'for now allow changing the printer
            lblAddressLabelPrinter.Enabled = ChkGenerateLabels.Checked

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' A check box click is not committed until the cell leaves edit mode, so EndEdit on mouse-up
    ''' makes CellValueChanged fire and the cascade run at once. The guard returns when the grid has
    ''' no Check0 column, since Columns by name gives Nothing then.
    ''' </summary>
    Private Sub DGV_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseUp
        Try
            If Me.DGV.Columns(dgvCols.Check0) Is Nothing Then Exit Sub
            Select Case e.ColumnIndex
                Case Me.DGV.Columns(dgvCols.Check0).Index, _
                Me.DGV.Columns(dgvCols.Check1).Index, _
                Me.DGV.Columns(dgvCols.Check2).Index, _
                Me.DGV.Columns(dgvCols.Check3).Index, _
                Me.DGV.Columns(dgvCols.Check4).Index
                    Me.DGV.EndEdit()
            End Select

            ' A right click also moves the current cell to the clicked one. Header clicks, which
            ' have index -1, are ignored.
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Me.DGV.CurrentCell = Me.DGV.Rows(e.RowIndex).Cells(e.ColumnIndex)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub
    ''' <summary>
    ''' Routes a committed change to a cascade: a True value checks leftwards and anything else
    ''' unchecks rightwards. For columns other than Check0 to Check4 the cascades match no case and
    ''' do nothing.
    ''' </summary>
    Private Sub DGV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        Try
            If Not mLoaded Then Exit Sub
            If Me.DGV.Columns(dgvCols.Check4) Is Nothing Then Exit Sub

            If DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                CascadeCheckLeft(e.ColumnIndex, e.RowIndex)
            Else
                CascadeUncheckRight(e.ColumnIndex, e.RowIndex)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub
    ''' <summary>
    ''' Unchecking column k sets every later check box in the row to False, skipping text cells that
    ''' hold "". Example: unchecking Check1 clears Check2, Check3 and Check4 where they are boxes.
    ''' Check4 has no case since nothing lies to its right.
    ''' </summary>
    Private Sub CascadeUncheckRight(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        '===============================================================================================
        ' to prevent reentrance not using a lock.
        '===============================================================================================
        Static inCascade As Boolean = False
        ' Each value this method sets raises CellValueChanged again, which calls back in here. The
        ' Static flag makes those nested calls return at once, so only the user's cell drives the
        ' cascade.
        If inCascade Then Exit Sub
        Try
            inCascade = True
            Select Case ColumnIndex
                Case Me.DGV.Columns(dgvCols.Check0).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value = False Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value = False
                        End If
                        If DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value = False
                        End If
                        If DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value = False
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value = False
                        End If
                    End If

                Case Me.DGV.Columns(dgvCols.Check1).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value = False Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value = False
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value = False
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value = False
                        End If
                    End If

                Case Me.DGV.Columns(dgvCols.Check2).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value = False Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value = False
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value = False
                        End If
                    End If

                Case Me.DGV.Columns(dgvCols.Check3).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value = False Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value = False
                        End If
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            inCascade = False
        End Try
    End Sub


    ''' <summary>
    ''' Checking column k sets every earlier check box in the row to True, skipping text cells.
    ''' Example: checking Check3 sets Check2, Check1 and Check0. Check0 has no case since nothing
    ''' lies to its left.
    ''' </summary>
    Private Sub CascadeCheckLeft(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        '===============================================================================================
        ' to prevent reentrance not using a lock.
        '===============================================================================================
        Static inCascade As Boolean = False
        ' Each True set here re-enters through CellValueChanged, and this Static flag, kept per
        ' form, stops those nested calls.
        If inCascade Then Exit Sub
        Try
            inCascade = True
            Select Case ColumnIndex
                Case Me.DGV.Columns(dgvCols.Check4).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check4).Value = True Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value = True
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value = True
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value = True
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value = True
                        End If
                    End If

                Case Me.DGV.Columns(dgvCols.Check3).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check3).Value = True Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value = True
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value = True
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value = True
                        End If
                    End If

                Case Me.DGV.Columns(dgvCols.Check2).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check2).Value = True Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value = True
                        End If
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value = True
                        End If
                    End If

                Case Me.DGV.Columns(dgvCols.Check1).Index
                    If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check1).Value = True Then
                        If Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value.ToString <> "" Then
                            Me.DGV.Rows(RowIndex).Cells(dgvCols.Check0).Value = True
                        End If
                    End If
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            inCascade = False
        End Try
    End Sub

    ''' <summary>
    ''' Fills the label printer list with installed printer names behind a blank first entry, so
    ''' nothing is chosen by default. With no ValueMember, SelectedValue is the name string itself,
    ''' which btnOK_Click and btnTestLabels_Click read.
    ''' </summary>
    Public Sub LoadPrinters()
        Dim PrinterList As New ArrayList
        PrinterList.AddRange(WIC.Windows.Common.PrinterInfo.InstalledPrinterNames)
        PrinterList.Insert(0, "")

        cboLabelPrinters.DataSource = PrinterList
        PrinterList = Nothing

    End Sub

End Class
