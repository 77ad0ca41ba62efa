' Lists a household's food instruments that are still unused and lets the user tick some to void,
' then sends the void for the ticked ones. On load the instruments are fetched, filtered to ones
' with no void, loss, theft or payment date and a first use date after today, sorted, and bound to
' the upper grid, while their EBT food sets are grouped by serial number. Moving the grid
' selection shows that instrument's items in the lower grid, and ticking a box enables OK. OK
' turns the food sets of the ticked rows into script item rows and passes them to
' CheckProcess.SendEBTVoid. HouseholdId, StateWicID and ClinicID must be set before the form
' loads, and a load failure is kept in Exception rather than thrown.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Calendar
Imports WIC.Participant
Imports WIC.Common.Utilities
Imports WIC.[Shared].Security
Public Class frmEBTIssuancetoVoid
#Region "Properties"
    ''' <summary>
    ''' FoodAdjWiz has the same underlying value as Void, so the load code treats a FoodAdjWiz form
    ''' exactly like a Void form.
    ''' </summary>
    Enum ModeEnum
        Void
        LostStolen
        CustodyChange
        FoodAdjWiz = Void
    End Enum
#End Region
#Region "Properties"
    Private mMode As ModeEnum
    Public Property Mode() As ModeEnum
        Get
            Return mMode
        End Get
        Set(ByVal value As ModeEnum)
            mMode = value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property

    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal value As String)
            mStateWicID = value
        End Set
    End Property

    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal value As String)
            mClinicID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the exception caught while loading, after which the form closes itself; it stays
    ''' Nothing when loading succeeded, so the caller should check it once the form returns.
    ''' </summary>
    Public ReadOnly Property Exception() As System.Exception
        Get
            Return mException
        End Get
    End Property

#End Region
#Region "Fields"
    Private mFiListItems As FoodInstrumentListItems
    Private mFiiItems As FoodInstrumentItems
    Private mHouseholdId As String
    Private mStateWicID As String
    Private mClinicID As String
    Private mAfterCurrentCellChanged As Boolean

    Private mResourceManager As New ResourceManager
    Private mException As System.Exception = Nothing
    ''' <summary>
    ''' Maps a serial number to its food sets; LoadFoodsets fills it and GetRemoveDatasets reads it,
    ''' and a ticked serial number with no entry makes that lookup throw, which the OK handler
    ''' catches.
    ''' </summary>
    Private mdicFoodsets As Dictionary(Of String, List(Of EBTFoodSet))
    ''' <summary>
    ''' Rebuilt from scratch on every OK click, so ticking, unticking and retrying never carries
    ''' stale rows into the next send.
    ''' </summary>
    Private mdsFutureScriptItems As New dsQUALATIAScriptItem
    Private mEBTFoodSetsToDelete As New List(Of EBTFoodSet)

    ''' <summary>
    ''' Agency and clinic of the signed-in staff member, read once when the form is created and used
    ''' only to build CheckProcess; the household's clinic goes through ClinicID instead.
    ''' </summary>
    Dim mUsrAgencyID As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    Dim mUsrClinicID As String = ApplicationManager.CurrentStaffMember.Location.ClinicId

#End Region
#Region "Form Constants"

    ''' <summary>
    ''' Names of bound properties of the food instrument list items, used to find grid columns and
    ''' cells by name instead of by position.
    ''' </summary>
    Private Class CheckCols
        Public Shared Selected As String = "Selected"
        Public Shared ParticipantName As String = "ParticipantName"
        Public Shared SerialNumber As String = "SerialNumber"
        Public Shared FirstUseDate As String = "FirstUseDate"
        Public Shared LastUseDate As String = "LastUseDate"
        Public Shared IssuedDate As String = "IssuedDate"
    End Class

#End Region
#Region "Constructors/Destructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The form works as a void screen unless the caller sets Mode before showing it.
        mMode = ModeEnum.Void
        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region
#Region "Methods"
    ''' <summary>
    ''' OK is enabled only while at least one box is ticked and is disabled again after a successful
    ''' send, so only unsent selections prompt; No keeps the form open.
    ''' </summary>
    Private Sub frmEBTIssuancetoVoid_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If btnOK.Enabled Then
            If MsgBox("There are changes to save.  Are you sure you want to close without saving?", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the item grid style must exist before items are bound, the list must be
    ''' bound before columns can be arranged, and selecting row 0 raises SelectionChanged so the
    ''' lower grid shows the first instrument's items.
    ''' </summary>
    Private Sub frmIdentifyChecks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Cursor = Cursors.WaitCursor
        Try
            btnOK.Enabled = False
            Dim mResourceManager As New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4137D)
            If mMode = ModeEnum.CustodyChange Then
                Me.Text = "Identify Benefits to Reprint for Custody Change"
            ElseIf mMode = ModeEnum.LostStolen Then
                Me.Text = "Identify Lost/Stolen Benefits"
                Me.GroupBox1.Text = "Select Benefits"
            ElseIf mMode = ModeEnum.Void Then
                Me.Text = "Identify Benefits to Void"
                Me.GroupBox1.Text = "Select Benefits to Void"
            End If

            Call AddColumnsToCheckItemsGrid()
            GetFoodInstruments()
            If mFiListItems Is Nothing Then
                Throw New System.Exception("Unable to load FoodInstruments")
            End If
            dgvChecks.DataSource = mFiListItems
            SetupDgvCheckPre()
            If Not mFiListItems Is Nothing Then
                If mFiListItems.Count > 0 Then
                    dgvChecks.Rows(0).Selected = True
                End If
            End If
            SetupDgvCheckPost()
        Catch ex As System.Exception
            mException = ex
            Close()
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The script items are rebuilt from the ticks as they are now, then sent as the future dataset
    ''' alongside an empty current dataset.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim CheckProcess As New CheckProcess(mUsrClinicID, mUsrAgencyID)
            Me.GetRemoveDatasets()
            Dim ErrorType As WIC.Common.Utilities.EBTIssuanceReturnCode
            ErrorType = CheckProcess.SendEBTVoid(mClinicID, mHouseholdId, New dsQUALATIAScriptItem, mdsFutureScriptItems, mStateWicID, 0, False, False, 3, False)
            If ErrorType = WIC.Common.Utilities.EBTIssuanceReturnCode.BPSSuccess Then
                MsgBox("Void was sent successfully.", MsgBoxStyle.OkOnly, Text)
                btnOK.Enabled = False
                DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            Else
                ' Return codes not named below leave the text empty, and the message still shows
                ' the numeric code joined into the string.
                Dim temp As String = ""
                Select Case ErrorType
                    Case WIC.Common.Utilities.EBTIssuanceReturnCode.DataError
                        temp = "Data Error"
                    Case WIC.Common.Utilities.EBTIssuanceReturnCode.CommError
                        temp = "Comm Error"
                    Case WIC.Common.Utilities.EBTIssuanceReturnCode.OtherError
                        temp = "Unknown Error"
                End Select
                MsgBox("Unable to void issuance (" & ErrorType & "). " & temp, MsgBoxStyle.OkOnly, Text)
            End If
        Catch ex As System.Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Only the Selected checkbox column can be edited; an edit started in any other cell is
    ''' cancelled.
    ''' </summary>
    Private Sub dgvChecks_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvChecks.CellBeginEdit
        Try
            If Not e.ColumnIndex = dgvChecks.Columns(CheckCols.Selected).Index Then
                e.Cancel = True
            End If
        Catch ex As System.Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' This fires before the checkbox value is committed, which is why ChecksSelected reads
    ''' EditedFormattedValue to see the pending tick.
    ''' </summary>
    Private Sub dgvChecks_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvChecks.CellContentClick
        SetSendButtonStatus()
    End Sub

    Private Sub dgvChecks_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvChecks.CellEndEdit
        SetSendButtonStatus()
    End Sub

    Private Sub dgvChecks_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvChecks.SelectionChanged
        GetFoodInstrumentItems()
    End Sub

    Private Sub SetupDgvCheckPre()
        dgvChecks.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvChecks.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Once the five named columns take display positions 0 to 4, every other column sits above 4
    ''' and is hidden; SerialNumber stays readable through the cells even though it is not shown.
    ''' </summary>
    Private Sub SetupDgvCheckPost()
        dgvChecks.Columns(CheckCols.Selected).DisplayIndex = 0
        dgvChecks.Columns(CheckCols.ParticipantName).DisplayIndex = 1
        dgvChecks.Columns(CheckCols.FirstUseDate).DisplayIndex = 2
        dgvChecks.Columns(CheckCols.LastUseDate).DisplayIndex = 3
        dgvChecks.Columns(CheckCols.IssuedDate).DisplayIndex = 4
        For i As Integer = 0 To dgvChecks.Columns.Count - 1
            dgvChecks.Columns(i).HeaderText = AddSpace(dgvChecks.Columns(i).Name)
            If dgvChecks.Columns(i).DisplayIndex > 4 Then dgvChecks.Columns(i).Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Puts a space before each character that changes when lowercased, then trims the leading one;
    ''' for example "FirstUseDate" becomes " First Use Date" and then "First Use Date". Digits and
    ''' symbols get no space, and each capital in a run gets its own.
    ''' </summary>
    Private Function AddSpace(ByVal sIn As String) As String
        Dim sOut As String = ""
        Dim sChar As String

        For i As Integer = 0 To sIn.Length - 1
            sChar = sIn.Substring(i, 1)
            If sChar <> sChar.ToLower Then
                sOut = sOut & " "
            End If
            sOut = sOut & sChar
        Next
        Return sOut.Trim
    End Function

    ''' <summary>
    ''' Sets up the item grid's style for the "FoodInstrumentItems" mapping with only quantity and
    ''' description columns; the second RowHeadersVisible assignment, False, is the one that takes
    ''' effect.
    ''' </summary>
    Private Sub AddColumnsToCheckItemsGrid()
        Dim t As New DataGridTableStyle
        t.RowHeadersVisible = True
        t.MappingName = "FoodInstrumentItems"
        t.ReadOnly = True
        t.RowHeadersVisible = False
        GuiUtils.AddColumnToTableStyle(t, "ItemQuantity", "Quantity", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(t, "Description", "Description", 300, "", HorizontalAlignment.Left, False)
        t.AllowSorting = True
        t.ReadOnly = True
        dgCheckItems.TableStyles.Add(t)
        dgCheckItems.AllowNavigation = False
    End Sub

    Private Sub SetSendButtonStatus()
        Try
            btnOK.Enabled = ChecksSelected()
        Catch ex As System.Exception
            HandleException(ex, Text)
        End Try
    End Sub


    ''' <summary>
    ''' Grid row iFi is read as matching list item iFi, so the grid rows must stay in list order.
    ''' Each ticked row adds one script row per food set of its serial number.
    ''' </summary>
    Private Sub GetRemoveDatasets()
        mdsFutureScriptItems = New dsQUALATIAScriptItem
        mEBTFoodSetsToDelete.Clear()
        For iFi As Integer = 0 To mFiListItems.Count - 1
            ' Uses the committed Value, so a tick still being edited may not be counted.
            If dgvChecks.Rows(iFi).Cells(CheckCols.Selected).Value = True Then
                Dim SerialNumber As String = dgvChecks.Rows(iFi).Cells(CheckCols.SerialNumber).Value
                Dim efsList As List(Of EBTFoodSet) = mdicFoodsets(SerialNumber)
                For Each efs As EBTFoodSet In efsList
                    mEBTFoodSetsToDelete.Add(efs)

                    Dim siRow As dsQUALATIAScriptItem.ScriptItemsRow = mdsFutureScriptItems.ScriptItems.NewScriptItemsRow
                    siRow.IssuanceNumber = efs.EBTISSUANCENBR
                    siRow.Category = efs.FOODCATEGORYCD
                    siRow.Sub_Cat = efs.FOODSUBCATEGORYCD
                    siRow.DistributionItemId = efs.DISTRIBUTIONITEMID
                    siRow.FoodInstrumentId = efs.FOODINSTRUMENTID
                    siRow.FoodInstrumentSetId = efs.FOODINSTRUMENTSETID
                    ' Quantities in category "19" are divided by 100 before packing; for example
                    ' 550 is packed as 5.5, while other categories pack 550 as is, both in the
                    ' "999v99" layout.
                    If efs.FOODCATEGORYCD = "19" Then
                        siRow.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(efs.ITEMQUANTITY / 100, "999v99")
                    Else
                        siRow.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(efs.ITEMQUANTITY, "999v99")
                    End If

                    mdsFutureScriptItems.ScriptItems.AddScriptItemsRow(siRow)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Keeps only food sets whose first use date is after today, the same cutoff the instrument
    ''' filter uses, and groups them by serial number; three sets with serial A and one with B give
    ''' two keys holding three and one sets.
    ''' </summary>
    Private Function LoadFoodsets() As Dictionary(Of String, List(Of EBTFoodSet))
        Dim dicFS As New Dictionary(Of String, List(Of EBTFoodSet))
        Dim efses As New EBTFoodSets
        efses = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSets(mStateWicID, "", Today)
        For Each efs As EBTFoodSet In efses
            If efs.FIRSTUSEDATE <= Today Then Continue For
            If dicFS.Keys.Contains(efs.SERIALNO) Then
                dicFS(efs.SERIALNO).Add(efs)
            Else
                Dim efsList As New List(Of EBTFoodSet)
                efsList.Add(efs)
                dicFS.Add(efs.SERIALNO, efsList)
            End If
        Next
        Return dicFS
    End Function

    ''' <summary>
    ''' Date.MinValue stands for an unset date, so the filters, joined with And, keep instruments
    ''' that were never voided, reported stolen, reported lost or paid and that first become usable
    ''' after today; the result is sorted by last use date, earliest first.
    ''' </summary>
    Private Sub GetFoodInstruments()
        mFiListItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFisByLastUseDate(mHouseholdId, mStateWicID, Today, "")
        Dim fiFilters As New Filters
        fiFilters.Add(New Filter("VoidedDate", OperatorType.Equal, Date.MinValue), ComparerType.And_)
        fiFilters.Add(New Filter("ReportedStolenDate", OperatorType.Equal, Date.MinValue), ComparerType.And_)
        fiFilters.Add(New Filter("ReportedLostDate", OperatorType.Equal, Date.MinValue), ComparerType.And_)
        fiFilters.Add(New Filter("FirstUseDate", OperatorType.GreaterThan, Today), ComparerType.And_)
        fiFilters.Add(New Filter("PaidDate", OperatorType.Equal, Date.MinValue), ComparerType.And_)
        mFiListItems = mFiListItems.Search(fiFilters)
        mFiListItems.Sort("LastUseDate", SortDirection.Ascending)

        If mFiListItems.Count > 0 Then
            dgvChecks.DataSource = mFiListItems
            ' Shows the first instrument's items right away. The food set dictionary is loaded
            ' even when no instruments remain.
            dgCheckItems.DataSource = mFiListItems.Item(0).FoodInstrumentItems
        End If

        mdicFoodsets = LoadFoodsets()

    End Sub

    ''' <summary>
    ''' Clearing DataSource first forces the item grid to rebind even when it gets the same kind of
    ''' list; the current row index points into mFiListItems, which depends on the grid keeping list
    ''' order.
    ''' </summary>
    Private Sub GetFoodInstrumentItems()
        If mFiListItems.Count > 0 Then
            dgCheckItems.DataSource = Nothing
            dgCheckItems.DataSource = mFiListItems.Item(dgvChecks.CurrentRow.Index).FoodInstrumentItems

            If dgCheckItems.VisibleRowCount > 0 Then
                dgCheckItems.Select(0)
            End If
            dgCheckItems.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Stops at the first ticked row; with no ticked rows or no rows it returns False.
    ''' </summary>
    Private Function ChecksSelected() As Boolean
        For Each row As DataGridViewRow In dgvChecks.Rows
            If row.Cells(CheckCols.Selected).EditedFormattedValue = True Then
                Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' With an empty list it adds one reporting error, taken from resources in Void mode and
    ''' written out in the other modes, and throws FormVerificationException carrying the rules;
    ''' otherwise it returns without throwing.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New Rules
        If mFiListItems.Count = 0 Then
            If mMode = ModeEnum.Void Then
                rules.Add(New Rule(Rule.LevelTypeEnum.ReportingError, mResourceManager.GetString(10481), "", dgvChecks.Tag))
            Else
                rules.Add(New Rule(Rule.LevelTypeEnum.ReportingError, "There are no benefits listed to select.", "", dgvChecks.Tag))
            End If
        End If
        If rules.Count > 0 Then
            Throw New FormVerificationException(rules)
        End If
    End Sub

#End Region


End Class
