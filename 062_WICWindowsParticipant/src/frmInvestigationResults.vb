' Lets a user enter a State WIC ID, fetches the duplicate participant investigation results for it
' from the participant service agent, shows them in a DataGrid with a fixed column layout and
' opens a detail dialog to edit the selected row. The Apply click pads the ID to eight characters,
' clears old rules and the halo, runs Verify, clears the grid, then calls SearchItems to bind the
' results, RefreshGrid to sort them and set the entry counter, and AddSearchColumnsToDataGrid to
' install the column style. The mInvestigationResultItems collection is the state shared by
' search, refresh and edit: the grid is bound to it, and the edit handler indexes into it by grid
' row number and writes the edited item back at that index. Helper methods rethrow their errors,
' and the event handlers report them through HandleException.
Imports System.ComponentModel
Imports System.Text
Imports Wic.Shared.Security
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Windows.Common

Public Class frmInvestigationResults
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Created in code rather than by the designer; RefreshGrid sets both its Maximum and its Value
    ''' to the number of results, and disables it when the grid shows no rows.
    ''' </summary>
    Friend WithEvents nudEntries As New System.Windows.Forms.NumericUpDown

#Region "Class level constants"
    ''' <summary>
    ''' Used as the caption for errors reported by the edit handler; the other handlers use the
    ''' form's current Text instead.
    ''' </summary>
    Private Const InitialWindowTitle As String = "Duplicate Participant Investigation Results"
    ''' <summary>
    ''' Each column has three constants: a mapping name, which must match a property name on the
    ''' bound list items, the header text, and the width in pixels.
    ''' </summary>
    Private Const StateWicId1MappingColumn As String = "StateWicId1"
    Private Const StateWicId1HeaderColumn As String = "StateWIC ID"
    Private Const StateWicId1ColumnWidth As Integer = 100
    Private Const HouseHoldId1MappingColumn As String = "Household1"
    Private Const HouseHoldId1HeaderColumn As String = "Household ID"
    Private Const HouseHoldId1ColumnWidth As Integer = 100
    Private Const LastName1MappingColumn As String = "LastName1"
    Private Const LastName1HeaderColumn As String = "Last Name"
    Private Const LastName1ColumnWidth As Integer = 100
    Private Const FirstName1MappingColumn As String = "FirstName1"
    Private Const FirstName1HeaderColumn As String = "First Name"
    Private Const FirstName1ColumnWidth As Integer = 100
    Private Const MiddileInitial1MappingColumn As String = "MiddileInitial1"
    Private Const MiddileInitial1HeaderColumn As String = "MI"
    Private Const MiddileInitial1ColumnWidth As Integer = 100
    Private Const Gender1MappingColumn As String = "Gender1"
    Private Const Gender1HeaderColumn As String = "Gender"
    Private Const Gender1ColumnWidth As Integer = 100
    Private Const DateOfBirth1MappingColumn As String = "DateOfBirth1"
    Private Const DateOfBirth1HeaderColumn As String = "Date Of Birth"
    Private Const DateOfBirth1ColumnWidth As Integer = 100
    Private Const AgencyIdMappingColumn As String = "AgencyId"
    Private Const AgencyIdHeaderColumn As String = "Agency"
    Private Const AgencyIdColumnWidth As Integer = 100
    ''' <summary>
    ''' The "Service Site" header displays the item's ServiceSiteId property, because that is the
    ''' mapping name given here.
    ''' </summary>
    Private Const ServiceSiteNameMappingColumn As String = "ServiceSiteId"
    Private Const ServiceSiteNameHeaderColumn As String = "Service Site"
    Private Const ServiceSiteNameColumnWidth As Integer = 100
    Private Const PartcipationDateMappingColumn As String = "ParticipationDate"
    Private Const PartcipationDateHeaderColumn As String = "Participation Date"
    Private Const PartcipationDateColumnWidth As Integer = 100
    Private Const InvestigationCodeMappingColumn As String = "InvestigationCode"
    Private Const InvestigationCodeHeaderColumn As String = "Investigation Code"
    Private Const InvestigationCodeColumnWidth As Integer = 100
    Private Const InvestigationDateMappingColumn As String = "InvestigationDate"
    Private Const InvestigationDateHeaderColumn As String = "Investigation Date "
    Private Const InvestigationDateColumnWidth As Integer = 100
    Private Const StateWicId2MappingColumn As String = "StateWicId2"
    ''' <summary>
    ''' Columns whose mapping names end in 2 get headers with a trailing asterisk, which tells them
    ''' apart in the grid from the columns ending in 1 that share the same header wording.
    ''' </summary>
    Private Const StateWicId2HeaderColumn As String = "StateWIC ID*"
    Private Const StateWicId2ColumnWidth As Integer = 100
    Private Const LastName2MappingColumn As String = "LastName2"
    Private Const LastName2HeaderColumn As String = "Last Name*"
    Private Const LastName2ColumnWidth As Integer = 100
    Private Const FirstName2MappingColumn As String = "FirstName2"
    Private Const FirstName2HeaderColumn As String = "First Name*"
    Private Const FirstName2ColumnWidth As Integer = 100
    Private Const MiddileInitial2MappingColumn As String = "MiddileInitial2"
    Private Const MiddileInitial2HeaderColumn As String = "MI*"
    Private Const MiddileInitial2ColumnWidth As Integer = 100
    Private Const HouseHoldId2MappingColumn As String = "HouseholdId2"
    Private Const HouseHoldId2HeaderColumn As String = "Household ID*"
    Private Const HouseHoldId2ColumnWidth As Integer = 100
    Private Const Gender2MappingColumn As String = "Gender2"
    Private Const Gender2HeaderColumn As String = "Gender*"
    Private Const Gender2ColumnWidth As Integer = 100
    Private Const DateOfBirth2MappingColumn As String = "DateOfBirth2"
    Private Const DateOfBirth2HeaderColumn As String = "Date Of Birth*"
    Private Const DateOfBirth2ColumnWidth As Integer = 100
#End Region

#Region "Member variables"
    ''' <summary>
    ''' Replaced by every search; the edit handler uses grid row numbers as indexes into it, so its
    ''' order must stay the same as the order the grid displays.
    ''' </summary>
    Private mInvestigationResultItems As New InvestigationResultListItems
    Private InvestigationDataTable As New DataTable("InvestigationResults")
    ''' <summary>
    ''' Cleared at the start of each Apply click.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New ResourceManager
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Class methods"

    ''' <summary>
    ''' Call the data service to get the list of Duplicate Participants
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Function SearchItems() As Boolean
        Try
            ' By this point the Apply handler has already left-padded the entered ID to eight
            ' characters.
            mInvestigationResultItems = ServiceAgents.Instance.ParticipantServicesAgent.GetInvestigationResults(umeStateWicID.Value)

            ' Only a non-empty list is bound; on an empty result the grid keeps the Nothing data
            ' source set by ClearInvestigationResultDatagrid, and the False result makes the
            ' caller show the not-found message.
            If mInvestigationResultItems.Count > 0 Then
                dgDuplicateParticipant.DataSource = mInvestigationResultItems
                ' Selecting the first row gives the grid a current cell, which the edit handler
                ' reads to pick the item to open.
                dgDuplicateParticipant.Select(0)
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    '''  Refreshes the list of Investigation Results in the collection
    ''' </summary>
    ''' <remarks> 
    ''' </remarks>
    Private Sub RefreshGrid()
        Try
            ' Sorts the bound collection in place by the first participant's State WIC ID, so
            ' after the refresh the grid's row numbers line up with the sorted indexes that
            ' btnEdit_Click uses.
            mInvestigationResultItems.Sort(StateWicId1MappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.Asc)
            dgDuplicateParticipant.Refresh()
            ' Maximum is set before Value because a NumericUpDown rejects a Value above its
            ' Maximum; for example, five results give Maximum 5 and Value 5.
            nudEntries.Maximum = mInvestigationResultItems.Count
            nudEntries.Value = mInvestigationResultItems.Count


            If dgDuplicateParticipant.VisibleRowCount = 0 Then
                nudEntries.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#Region "Search Grid"

    ''' <summary>
    '''  Clear the data source, binding context and table style of the search result DataGrid control
    ''' </summary>
    ''' <remarks> 
    ''' </remarks>
    Private Sub ClearInvestigationResultDatagrid()
        ' A fresh BindingContext discards the position kept for the previously bound list, so the
        ' next data source starts with no inherited current row.
        dgDuplicateParticipant.BindingContext = New BindingContext
        dgDuplicateParticipant.DataSource = Nothing
        dgDuplicateParticipant.Refresh()
        ' Clearing the styles is required before AddSearchColumnsToDataGrid runs again, because
        ' the grid will not accept a second table style with the same mapping name.
        dgDuplicateParticipant.TableStyles.Clear()
    End Sub

    ''' <summary>
    '''  Add columns to the DataGrid control
    ''' </summary>
    ''' <remarks> 
    ''' </remarks>
    Private Const TableMappingName As String = "InvestigationResultListItems"
    ''' <summary>
    ''' Match the literal PadLeft(8, "0") calls in the Apply and LostFocus handlers; for example,
    ''' "1234" becomes "00001234".
    ''' </summary>
    Private Const StateWicIdPaddingChar As String = "0"
    Private Const StateWicIdTotalwidth As Integer = 8
    ''' <summary>
    ''' Builds one table style whose mapping name matches the list name of the bound collection,
    ''' which is what lets the DataGrid apply these columns to it; it is called only after the data
    ''' source has been set.
    ''' </summary>
    Private Sub AddSearchColumnsToDataGrid()
        Dim tsSearch As New DataGridTableStyle

        tsSearch.RowHeadersVisible = False
        'map this table style to our table
        tsSearch.MappingName = TableMappingName

        ' The grid shows the columns in the order of these calls, not the order of the constants;
        ' for example, Household ID comes after MI.
        GuiUtils.AddColumnToTableStyle(tsSearch, StateWicId1MappingColumn, StateWicId1HeaderColumn, _
            StateWicId1ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, LastName1MappingColumn, LastName1HeaderColumn, _
            LastName1ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, FirstName1MappingColumn, FirstName1HeaderColumn, _
            FirstName1ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, MiddileInitial1MappingColumn, MiddileInitial1HeaderColumn, _
            MiddileInitial1ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, HouseHoldId1MappingColumn, HouseHoldId1HeaderColumn, _
            HouseHoldId1ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, Gender1MappingColumn, Gender1HeaderColumn, _
            Gender1ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, DateOfBirth1MappingColumn, DateOfBirth1HeaderColumn, _
            DateOfBirth1ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, AgencyIdMappingColumn, AgencyIdHeaderColumn, _
            AgencyIdColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, ServiceSiteNameMappingColumn, ServiceSiteNameHeaderColumn, _
            ServiceSiteNameColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, PartcipationDateMappingColumn, PartcipationDateHeaderColumn, _
            PartcipationDateColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, InvestigationCodeMappingColumn, InvestigationCodeHeaderColumn, _
            InvestigationCodeColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, InvestigationDateMappingColumn, InvestigationDateHeaderColumn, _
            InvestigationDateColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, StateWicId2MappingColumn, StateWicId2HeaderColumn, _
            StateWicId2ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, LastName2MappingColumn, LastName2HeaderColumn, _
            LastName2ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, FirstName2MappingColumn, FirstName2HeaderColumn, _
            FirstName2ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, MiddileInitial2MappingColumn, MiddileInitial2HeaderColumn, _
            MiddileInitial2ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, HouseHoldId2MappingColumn, HouseHoldId2HeaderColumn, _
            HouseHoldId2ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, Gender2MappingColumn, Gender2HeaderColumn, _
            Gender2ColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tsSearch, DateOfBirth2MappingColumn, DateOfBirth2HeaderColumn, _
            DateOfBirth2ColumnWidth, String.Empty, HorizontalAlignment.Left, False)

        dgDuplicateParticipant.TableStyles.Add(tsSearch)

        dgDuplicateParticipant.AllowSorting = True

        dgDuplicateParticipant.AllowNavigation = False

        ' Reselects the current row after the style change so that the highlight and CurrentCell
        ' stay on the same record.
        dgDuplicateParticipant.Select(dgDuplicateParticipant.CurrentRowIndex)

        'destroy this object, its used and set is = to the main table each time it is filled
        tsSearch = Nothing
    End Sub


    ''' <summary>
    ''' Call the data service to get the list of results of the duplicate investigation
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub BindGrid()
        Dim InvestigationResultItem As New InvestigationResultListItem
        Dim newStateWicID As StringBuilder

        Try

            For Each InvestigationResultItem In mInvestigationResultItems
                newStateWicID = New StringBuilder
                ' Blank IDs are skipped because CDbl of an empty string throws.
                If InvestigationResultItem.StateWicId1.Trim.Length <> 0 Then
                    'Convert State wic-Id to Double data type to get rid of any leading zeros
                    With newStateWicID
                        ' Converting through Double drops leading zeros, and the value is stored
                        ' back as a string; for example, "00001234" becomes 1234 and then "1234".
                        InvestigationResultItem.StateWicId1 = CDbl(InvestigationResultItem.StateWicId1)
                    End With
                End If
                mInvestigationResultItems.Add(InvestigationResultItem)

            Next

            mInvestigationResultItems.Sort("StateWicId", DRALENIA.BPDS.DataAccess.SortDirection.Asc)
            dgDuplicateParticipant.DataSource = mInvestigationResultItems
            If mInvestigationResultItems.Count > 0 Then
                dgDuplicateParticipant.Select(0)

            End If

            dgDuplicateParticipant.Refresh()
        Catch ex As Exception
            Throw ex
        Finally
            InvestigationResultItem = Nothing
        End Try

    End Sub

#End Region

    'end Private Methods

#Region "Validation"
    ''
    'Description ->'Make sure a State WIC ID is entered and do the standard verification'
    ''
    Private Sub Verify()
        ' These locals hide the class fields of the same names, so the rules gathered here stay
        ' separate from the member mBrokenRules that the Apply handler clears.
        Dim mResourceManager As New ResourceManager
        Dim mBrokenRules As New DRALENIA.BPDS.Rules

        Try

            'Make sure State WIC ID is entered
            If umeStateWicID.Text.Trim.Length = 0 Then
                ' The message comes from a resource template, with its control-label placeholder
                ' replaced by "StateWicId".
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(ResourceManager.CommonWICError.ControlLabelValueMustBeEntered).Replace(ResourceManager.KnownResourceTextToReplace.ControlLabelText, "StateWicId"), "", "")
                umeStateWicID.Focus()
            End If


        Catch ex As Exception
            ' Any failure during the checks becomes a broken rule, so the caller still gets a
            ' FormVerificationException rather than some other exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            mResourceManager = Nothing

            ' Placed in Finally so the verification exception is raised on both the normal path
            ' and the caught-error path; the Apply handler's catch then reports it, and the search
            ' is skipped.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            Else
                mBrokenRules = Nothing
            End If
        End Try
    End Sub
#End Region 'end Validation

#End Region

#Region "Events"

    Private Sub frmInvestigationResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' The help file path is the application base directory joined with the relative path
        ' returned by HelpIntegration for the live WIC executable.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Wic, HelpIntegration.MainExecutableModeEnum.Live)
        HelpProvider1.SetHelpKeyword(Me, "200300")
        ' With the TopicId navigator, pressing F1 on the form opens the topic whose id is the
        ' keyword string set above.
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)

        Dim mResourceManager As New ResourceManager

        Try
            Icon = mResourceManager.GetIcon(ResourceManager.Icons.Miscellaneous)

            ' Editing stays disabled until a search returns rows.
            btnEdit.Enabled = False

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'destroy local objects
            mResourceManager = Nothing
            ' Runs in Finally, so the cursor is restored even when loading the icon fails.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Cursor = Cursors.WaitCursor

        Try
            ' Whitespace-only input is not padded, so Verify still sees it as empty; PadLeft never
            ' truncates, so an ID longer than eight characters stays unchanged.
            If umeStateWicID.Text.Trim <> String.Empty Then
                umeStateWicID.Text = umeStateWicID.Text.PadLeft(8, "0")
            End If
            mBrokenRules.Clear()
            ' Clears any error halo left by the previous attempt before verifying again.
            ClearHalo()

            ' Throws when validation fails, which skips clearing the grid and searching, so the
            ' previous results stay visible.
            Verify()


            ' Clear the Search DataGrid
            ClearInvestigationResultDatagrid()

            ' On no results the grid has already been cleared, so only the message and the
            ' disabled Edit button remain to show.
            If Not SearchItems() Then
                MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.InvestigationResultNotFound), MsgBoxStyle.Exclamation, Me.Text)
                btnEdit.Enabled = False
            Else
                If mInvestigationResultItems.Count <> 0 Then
                    btnEdit.Enabled = True
                End If

                ' Sorting and refreshing run before the table style is added, so the new style is
                ' applied to data that is already sorted.
                RefreshGrid()


                'Reset columns in the DataGrid
                AddSearchColumnsToDataGrid()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim frmInvestigationResult As frmInvestigationResult
        Dim currentCell As DataGridCell
        Dim row As Integer
        Cursor = Cursors.WaitCursor
        Try

            ' Editing requires Updatable access to the feature enum value BreastfeedingParticipant
            ' on the current staff member.
            If ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Updatable, Wic.Security.FeatureTypeEnum.BreastfeedingParticipant) Then
                frmInvestigationResult = New frmInvestigationResult
                'Set the active row in the datagrid to the one this object should 
                ' retrieve in the second form
                currentCell = dgDuplicateParticipant.CurrentCell
                ' The row number is captured before the dialog opens, so the write-back goes to
                ' the row that was opened even if the grid's current cell changes while the dialog
                ' is shown.
                row = currentCell.RowNumber
                frmInvestigationResult.InvestigationResultListItem = mInvestigationResultItems.Item(dgDuplicateParticipant.CurrentCell.RowNumber)
                If frmInvestigationResult.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' The returned item replaces the original at the same index, and RefreshGrid
                    ' then re-sorts, so the edited row may move to a new position.
                    mInvestigationResultItems.Item(row) = frmInvestigationResult.InvestigationResultListItem
                    RefreshGrid()
                End If
            Else
                MsgBox(ResourceManager.GetString(ResourceManager.CommonWICError.InsufficientPermissionsForOperation, New String() {"edit", "Participant Investigation Results"}), MsgBoxStyle.Exclamation, Me.Text)
                ' Returning from inside Try still runs the Finally block, so the cursor is reset.
                Return
            End If

        Catch ex As Exception
            HandleException(ex, InitialWindowTitle)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


    '' ''' <summary>
    '' ''' State WIC ID Text box
    '' ''' </summary>
    '' ''' <param name="sender"></param>
    '' ''' <param name="e"></param>
    '' ''' <remarks></remarks>
    Private Sub umeStateWicID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStateWicID.LostFocus
        ' Applies the same eight-character zero padding as the Apply handler, so the padded ID is
        ' visible as soon as the user leaves the field.
        If (Me.umeStateWicID.Text.Trim <> String.Empty) Then
            Me.umeStateWicID.Text = Me.umeStateWicID.Text.PadLeft(8, "0")
        End If
    End Sub
#End Region 'end Events

End Class
