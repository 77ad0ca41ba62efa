' Shows members' alerts in a grid, with the full text of the selected alert in a text box, and
' lets staff with write access delete one. A caller sets AlertListItems before the form loads.
' Load rewrites each item's last name into a "Last, First M." display name, drops the time from
' its date, and then calls PopulateDataGrid. PopulateDataGrid binds the grid to a shortened,
' sorted copy and sorts mAlertListItems the same way, so a grid row index is also an index into
' mAlertListItems. The selection handlers store that index in mSelectedAlertIndex, which
' SetDetailAlert and DeleteAlert then read.
Imports WIC.Participant

Public Class frmMemberAlerts
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Class Fields"
    ''' <summary>
    ''' Holds the alerts the caller supplies. PopulateDataGrid replaces it with a new sorted
    ''' collection, so after loading it is no longer the object the caller passed in.
    ''' </summary>
    Private mAlertListItems As New AlertListItems
    Private mTempAlertListItems As New AlertListItems
    ''' <summary>
    ''' Index into mAlertListItems of the alert shown in the detail box. PopulateDataGrid resets it
    ''' to 0, and the grid handlers set it to the current row index.
    ''' </summary>
    Private mSelectedAlertIndex As Integer
    Private mUtils As WIC.Common.Utilities

    Private Const TableMappingName As String = "AlertListItems"
    Private Const ActiveDateHeaderText As String = "Alert Date"
    Private Const HouseholdMemberHeaderText As String = "Member Name"
    Private Const AbbreviatedTextHeaderText As String = "Abbreviated Text"

    Private Const ActiveDateColumnWidth As Integer = 65
    Private Const HouseholdMemberColumnWidth As Integer = 160
    Private Const AbbreviatedTextColumnWidth As Integer = 1550

    ''' <summary>
    ''' These are property names of the list item, which the grid uses as the names of the columns
    ''' it generates automatically when bound.
    ''' </summary>
    Private Const ActiveDateColumn As String = "ActiveDate"
    Private Const HouseholdMemberColumn As String = "MemberLastName"
    Private Const AbbreviatedTextColumn As String = "MessageText250"
    Private Const FormText As String = "Display Alerts"
    Private Const WhiteSpace As String = " "
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Constructor for class
    ''' </summary>
    Public Sub New()
        ' DRALENIA.BPDS.Windows.Forms.Form is constructed first, and then InitializeComponent
        ' creates the grid, the buttons and HelpProvider1.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

#Region "Form Code"
    ''' <summary>
    ''' Creates a datagridtablestyle object, creates possible logic 
    ''' to create instance of grid and clears memory
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddAlertColumnsToDataGrid()
        Dim DwDataGridTableStyle As New System.Windows.Forms.DataGridTableStyle
        Dim AlertListItem As New AlertListItem

        Try

        Catch ex As Exception
            Throw ex

        Finally
            ' Set reference pointers to nothing
            DwDataGridTableStyle = Nothing
            AlertListItem = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Populates datagrid with alerts, also handles sort of the 
    ''' datagrid based upon the date and first name
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateDataGrid()
        Try
            ' Unbinding first lets the grid rebuild its columns from scratch when it is bound
            ' again, and it leaves an empty grid when no alerts remain.
            dgAlerts.DataSource = Nothing
            txtDetailAlertText.Text = ""

            Dim orderedAlertListItems As New AlertListItems
            orderedAlertListItems = AlertListItems.Copy()

            If AlertListItems.Count > 0 Then
                Dim listItem As New AlertListItem

                Dim TruncatedtextMsg As String
                Dim nontruncatedFullTextmsg As String

                TruncatedtextMsg = String.Empty
                nontruncatedFullTextmsg = String.Empty

                ' Works on the copy, so the grid gets the shortened text while the detail box
                ' reads full text from mAlertListItems.
                For Each listItem In orderedAlertListItems
                    If (listItem.MessageText).Length > 0 Then
                        ' VB has no escape sequences, so "\n" here is the two-character text
                        ' backslash-n, not a newline. Every occurrence is flattened to a space so
                        ' that each grid row shows one line.
                        listItem.MessageText = listItem.MessageText.Replace("\n", WhiteSpace)
                    End If

                    ' For example, a 300-character message keeps its first 250 characters, loses
                    ' any trailing spaces and gains "...", so the grid text is at most 253
                    ' characters long.
                    If (listItem.MessageText).Length > 250 Then
                        listItem.MessageText = listItem.MessageText.Substring(0, 250).Trim + "..."
                        TruncatedtextMsg = listItem.MessageText
                    Else
                        nontruncatedFullTextmsg = listItem.MessageText
                    End If

                Next

                ' LINQ ordering is stable. The newest date comes first, and alerts on the same day
                ' are ordered by first name. Items with fully equal keys keep their collection
                ' order.
                Dim TempOrderedAlertListItems = (From alrtListItem As AlertListItem In orderedAlertListItems _
                                      Order By alrtListItem.ActiveDate Descending, _
                                            alrtListItem.MemberFirstName _
                                      Select alrtListItem).ToList()

                ' The sorted List is copied back into an AlertListItems because the grid is bound
                ' to that collection type.
                Dim SortedAlertListItems As New AlertListItems
                For Each sortedListItem As AlertListItem In TempOrderedAlertListItems
                    SortedAlertListItems.Add(sortedListItem)
                Next
                orderedAlertListItems = SortedAlertListItems

                ''''' Sort by Date and then by First Name

                Dim OrderedAlertListItemsAsList = (From alrtListItem As AlertListItem In AlertListItems _
                                                   Order By alrtListItem.ActiveDate Descending, _
                                                        alrtListItem.MemberFirstName _
                                                   Select alrtListItem).ToList()

                Dim AlertListItemsSorted As New AlertListItems
                For Each orderedListItem As AlertListItem In OrderedAlertListItemsAsList
                    AlertListItemsSorted.Add(orderedListItem)
                Next
                ' The source list is sorted with the same keys as the grid's copy, so row i of the
                ' grid and index i here refer to the same alert. SetDetailAlert and DeleteAlert
                ' depend on this.
                mAlertListItems = AlertListItemsSorted

                With dgAlerts
                    .DataSource = orderedAlertListItems
                    If Not (.DataSource Is Nothing) Then
                        ' Columns.Item returns Nothing for an unknown name, so each column named
                        ' in this block must exist as a property of the list item. Only
                        ' FieldValues and FieldMappings are checked first.
                        .Columns.Item(ActiveDateColumn).Visible = True
                        .Columns.Item(ActiveDateColumn).HeaderText = "Active Date"
                        .Columns.Item(ActiveDateColumn).DisplayIndex = 0
                        .Columns.Item(ActiveDateColumn).DefaultCellStyle.Format = "MM/dd/yyyy"
                        .Columns.Item(ActiveDateColumn).Width = 70
                        .Columns.Item(ActiveDateColumn).MinimumWidth = 70

                        .Columns.Item(HouseholdMemberColumn).Visible = True
                        .Columns.Item(HouseholdMemberColumn).HeaderText = HouseholdMemberHeaderText
                        .Columns.Item(HouseholdMemberColumn).DisplayIndex = 1
                        .Columns.Item(HouseholdMemberColumn).Width = 130
                        .Columns.Item(HouseholdMemberColumn).MinimumWidth = 130

                        .Columns.Item("MessageText").Visible = True
                        .Columns.Item("MessageText").HeaderText = AbbreviatedTextHeaderText
                        .Columns.Item("MessageText").DisplayIndex = 2

                        ' Each unwanted generated column is hidden and then removed, so that only
                        ' date, name and message text remain.
                        .Columns.Item("MemberFirstName").Visible = False
                        .Columns.Remove("MemberFirstName")

                        ' Mono's grid makes no column of a collection property: then there is none to hide.
                        If .Columns.Contains("FieldValues") Then
                            .Columns.Item("FieldValues").Visible = False
                            .Columns.Remove("FieldValues")
                        End If

                        If .Columns.Contains("FieldMappings") Then
                            .Columns.Item("FieldMappings").Visible = False
                            .Columns.Remove("FieldMappings")
                        End If

                        .Columns.Item("MemberMiddleInitial").Visible = False
                        .Columns.Remove("MemberMiddleInitial")

                        .Columns.Item(AbbreviatedTextColumn).Visible = False
                        .Columns.Remove(AbbreviatedTextColumn)

                        .Columns.Item("AbbreviatedText").Visible = False
                        .Columns.Remove("AbbreviatedText")

                        .Columns.Item("AlertId").Visible = False
                        .Columns.Remove("AlertId")

                        .Columns.Item("HouseholdId").Visible = False
                        .Columns.Remove("HouseholdId")

                        .Columns.Item("StateWicId").Visible = False
                        .Columns.Remove("StateWicId")

                        .Columns.Item("IsProtected").Visible = False
                        .Columns.Remove("IsProtected")

                        .Columns.Item("IsFarmerMarket").Visible = False
                        .Columns.Remove("IsFarmerMarket")

                        .Columns.Item("UpdateRecordCode").Visible = False
                        .Columns.Remove("UpdateRecordCode")

                        .Columns.Item("IsHousehold").Visible = False
                        .Columns.Remove("IsHousehold")

                        'Alert Creator information column now removed from grid
                        .Columns.Item("CreateUserId").Visible = False
                        .Columns.Remove("CreateUserId")

                        .Columns.Item("CreateDate").Visible = False
                        .Columns.Remove("CreateDate")

                        .Columns.Item("ModifyUserId").Visible = False
                        .Columns.Remove("ModifyUserId")

                        .Columns.Item("ModifyDate").Visible = False
                        .Columns.Remove("ModifyDate")

                        ' AllCells first makes the message column take its natural width. That
                        ' width is then measured against the space the grid has.
                        .Columns.Item("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                        ' For example, 70 + 130 + 400 = 600 fits an 800-pixel client area, so the
                        ' column switches to Fill and stretches to the edge. If the total is
                        ' wider, it stays at AllCells and the grid scrolls sideways.
                        If (.Columns.Item(ActiveDateColumn).Width + .Columns.Item(HouseholdMemberColumn).Width + .Columns.Item("MessageText").Width) <= _
                                             dgAlerts.ClientSize.Width Then
                            .Columns.Item("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        Else
                            .Columns.Item("MessageText").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                        End If
                    End If
                End With

                dgAlerts.Refresh()

                ' The first sorted alert is shown in detail by default. Count was checked above,
                ' so index 0 exists.
                mSelectedAlertIndex = 0

                SetDetailAlert()

                btnDelete.Enabled = True
            Else
                ' With no alerts the grid stays unbound and the detail box stays empty, so nothing
                ' can be deleted.
                btnDelete.Enabled = False
            End If

        Catch ex As Exception
            Throw ex

        End Try


    End Sub

    Private Sub SetDetailAlert()
        ' Reads the full text from mAlertListItems rather than from the grid's shortened copy.
        ' Backslash-n sequences become CRLF here, so the text box breaks lines where the grid
        ' showed spaces. The index must be in range.
        txtDetailAlertText.Text = Replace(CType(mAlertListItems.Item(mSelectedAlertIndex), Alert).MessageText, "\n", Microsoft.VisualBasic.vbCrLf)
    End Sub

    ''' <summary>
    ''' Deletes the selected alert from the database and then
    ''' updates the collection information
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteAlert()
        Dim updatedAlertListItems As New AlertListItems
        Dim updatedAlertListItem As New AlertListItem

        Try
            ' The service is called before the local list changes. If the call throws, the list
            ' and the grid stay as they were and the exception reaches btnDelete_Click.
            WIC.ServiceAgents.Instance.ParticipantServicesAgent().DeleteAlert(CType(AlertListItems.Item(mSelectedAlertIndex), Alert).AlertId)

            ' mSelectedAlertIndex is valid here because the list has the same order as the grid
            ' rows.
            AlertListItems.RemoveAt(mSelectedAlertIndex)

            'Re-instantiate ListItems object to reflect changes made in the datagrid
            For Each updatedAlertListItem In CType(AlertListItems, System.Collections.ArrayList)
                updatedAlertListItems.Add(updatedAlertListItem)
            Next
            AlertListItems = Nothing
            AlertListItems = updatedAlertListItems

            updatedAlertListItems = Nothing
            updatedAlertListItem = Nothing

            ' Re-sorts and rebinds the grid, resets the selection to the first row, and disables
            ' Delete once the last alert is gone.
            PopulateDataGrid()

        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    Private Sub frmMemberAlerts_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Picks the help file for the current application mode. In any other mode HelpNamespace is
        ' left unset.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalMode Then
            'Gets the Help Path for the SubDirectory  
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Participant, WIC.Common.HelpIntegration.MainExecutableModeEnum.ParticipantMode)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.AgencyAdminMode Then
            'Gets the Help Path for the SubDirectory  
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Participant, WIC.Common.HelpIntegration.MainExecutableModeEnum.AgencyAdminMode)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.VendorAdminMode Then
            'Gets the Help Path for the SubDirectory  
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Participant, WIC.Common.HelpIntegration.MainExecutableModeEnum.VendorAdminMode)
        End If

        Dim resourceMgr As New WIC.Common.ResourceManager

        Try
            Me.Text = FormText
            Me.Icon = resourceMgr.GetIcon(4179D)

            resourceMgr = Nothing

            Dim i As Integer
            Dim strName As String
            Dim strMiddleInitial As String
            Dim sbTempName As System.Text.StringBuilder

            ' Builds the display name in place. For example, Smith, John and "A" give "Smith, John
            ' A.", and with a blank middle initial the result is "Smith, John " with a trailing
            ' space. The grid's Member Name column shows this value because it is bound to
            ' MemberLastName.
            For i = 0 To AlertListItems.Count - 1

                sbTempName = New System.Text.StringBuilder
                With sbTempName
                    .Append(AlertListItems(i).MemberLastName.ToString)
                    .Append(", ")
                    .Append(AlertListItems(i).MemberFirstName.ToString)
                    .Append(WhiteSpace)
                End With

                strName = sbTempName.ToString
                sbTempName = Nothing

                If AlertListItems(i).MemberMiddleInitial.Trim.Length > 0 Then

                    sbTempName = New System.Text.StringBuilder

                    With sbTempName
                        .Append(strName)
                        .Append(AlertListItems(i).MemberMiddleInitial.ToString)
                        .Append(".") 'added for middle initial
                    End With

                    strName = sbTempName.ToString
                    sbTempName = Nothing
                End If

                AlertListItems(i).MemberLastName = strName
                ' Taking only the date part drops the time of day, so alerts from the same day
                ' tie on date and are then ordered by first name.
                CType(AlertListItems(i), Alert).ActiveDate = CType(AlertListItems(i), Alert).ActiveDate.Date
            Next

            ' Must come after the name and date rewrite, because the sort and the grid use the
            ' rewritten values.
            PopulateDataGrid()

            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.AgencyAdminMode Or _
                            WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.VendorAdminMode Then
                ' The admin modes can view alerts but get no Delete button.
                btnDelete.Visible = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Dim resourceMgr As New WIC.Common.ResourceManager

        Try
            ' Deleting requires write access to the Alerts feature. Users without it get a
            ' resource message whose #MSG# placeholder is filled with a second resource string.
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WriteAccess, WIC.Security.FeatureTypeEnum.Alerts) Then
                'Display message to user asking them if they really want to delete 
                'the selected alert.
                If MsgBox("Are you sure you want to delete the selected alert?", _
                                MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, FormText) = MsgBoxResult.Yes Then
                    'Call method that is used to delete the alert that 
                    'is selected on the datagrid
                    DeleteAlert()
                End If
            Else
                MsgBox(resourceMgr.GetString(5001D).Replace("#MSG#", resourceMgr.GetString(5046D)), _
                            MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, FormText)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the detail box in step with keyboard and programmatic selection. The row index comes
    ''' from the current cell.
    ''' </summary>
    Private Sub dgAlerts_SelectionChanged() Handles dgAlerts.SelectionChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            If dgAlerts.SelectedRows.Count > 0 Then
                Dim aRow As DataGridViewRow
                aRow = dgAlerts.SelectedRows.Item(0)

                mSelectedAlertIndex = dgAlerts.CurrentCell.RowIndex

                SetDetailAlert()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' On mouse release, the detail box is updated from the clicked row. The guards skip the update
    ''' when there are no alerts or no current cell.
    ''' </summary>
    Private Sub SelectRow(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgAlerts.MouseUp
        Me.Cursor = Cursors.WaitCursor

        Dim mouseLocation As New Point(e.X, e.Y)
        Dim sortColumn As String
        Dim sortDirection As DRALENIA.BPDS.DataAccess.SortDirection

        Try
            sortColumn = String.Empty

            If dgAlerts.SelectedRows.Count > 0 Then
                If Not (AlertListItems Is Nothing) AndAlso _
                        AlertListItems.Count > 0 AndAlso _
                        Not (dgAlerts.CurrentCell Is Nothing) Then
                    mSelectedAlertIndex = dgAlerts.CurrentCell.RowIndex

                    SetDetailAlert()

                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            mouseLocation = Nothing
            sortDirection = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Wrapper property for class field
    ''' </summary>
    ''' <value>alert list items</value>
    ''' <returns>alert list items</returns>
    ''' <remarks></remarks>
    Public Property AlertListItems() As AlertListItems
        Get
            ' This is the collection PopulateDataGrid sorts and DeleteAlert shrinks. Indexes into
            ' it match grid rows only after PopulateDataGrid has run.
            Return mAlertListItems
        End Get
        Set(ByVal Value As AlertListItems)
            mAlertListItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Wrapper property for class field
    ''' </summary>
    ''' <value>temporary alert list items</value>
    ''' <returns>temporary alert list items</returns>
    ''' <remarks></remarks>
    Public Property TempAlertListItems() As AlertListItems
        Get
            ' Returns a separate collection. It starts empty because of the field initializer.
            Return mTempAlertListItems
        End Get
        Set(ByVal Value As AlertListItems)
            mTempAlertListItems = Value
        End Set
    End Property
#End Region

End Class
