' Lists natural accounts in a read-only grid and lets the user add, edit, view or delete them
' through a modal frmNaturalAccount dialog. On load the form fetches all accounts from the
' financial service as XML and translates them into the NaturalAccounts collection. It then
' defines the grid's column style and builds a DataTable from that collection. The collection is
' the shared state: each action changes it or the selected account, then calls DisplayGridData to
' rebuild the table and reselect a row. mSelectedNaturalAccount holds the account that edit, view
' and delete act on, and grid selection and DisplayGridData both update it.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FinancialManagement
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Common
Imports WIC.Common.ResourceManager
Imports WIC.Common.HelpIntegration
Imports WIC.Windows.Common
Imports WIC.Windows.Common.GuiUtils
Imports WIC.LocalCache

Public Class frmNaturalAccountsList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "
    ''' <summary>
    ''' Also used as the form caption, so it is the title of every message box raised here through
    ''' Me.Text.
    ''' </summary>
    Private Const Title As String = "Natural Accounts List"
    ''' <summary>
    ''' Shared by the table style and the DataTable's TableName; the DataGrid applies the style only
    ''' when the two names match.
    ''' </summary>
    Private Const TableMappingName As String = "NaturalAccounts"

    ''' <summary>
    ''' Each column name must match a DataColumn created in DisplayGridData; this one is also the
    ''' key used to sort the collection.
    ''' </summary>
    Private Const AccountIDColumnName As String = "NaturalAccountCode"
    Private Const AccountIDColumnHeading As String = "Natural Account Code "
    Private Const AccountIDColumnWidth As Integer = 120

    Private Const AccountNameColumnName As String = "NaturalAccountName"
    Private Const AccountNameColumnHeading As String = "Natural Account Name"
    Private Const AccountNameColumnWidth As Integer = 330

    Private Const AccountTypeColumnName As String = "FinancialAccountTypeDesc"
    Private Const AccountTypeColumnHeading As String = "Account Type"
    Private Const AccountTypeColumnWidth As Integer = 75

    Private Const NormalBalanceColumnName As String = "NormalAccountBalanceDesc"
    Private Const NormalBalanceColumnHeading As String = "Normal Balance"
    Private Const NormalBalanceColumnWidth As Integer = 90

    Private Const MandatoryAccountColumnName As String = "MandatoryAccountVal"
    Private Const MandatoryAccountColumnHeading As String = "Mandatory Account"
    Private Const MandatoryAccountColumnWidth As Integer = 105

    Private Const AgencyRequiredColumnName As String = "AgencyRequiredVal"
    Private Const AgencyRequiredColumnHeading As String = "Agency Required"
    Private Const AgencyRequiredColumnWidth As Integer = 95

    ''' <summary>
    ''' Display text for the two boolean flags, since the table stores every column as a string.
    ''' </summary>
    Private Const YesValue As String = "Yes"
    Private Const NoValue As String = "No"

    ''' <summary>
    ''' Phrases substituted for the "#MSG#" marker in the access-denied message.
    ''' </summary>
    Private Const AddPermission As String = "add natural account."
    Private Const EditPermission As String = "edit natural account."
    Private Const DeletePermission As String = "delete natural account."
    Private Const ViewPermission As String = "view natural account."
#End Region

#Region " Member Variables "
    ''' <summary>
    ''' Collection loaded once in Initialize and then changed in place by add and delete; the grid
    ''' rows are rebuilt from it.
    ''' </summary>
    Private mNaturalAccounts As NaturalAccounts
    ''' <summary>
    ''' Account the edit, view and delete actions work on, kept in step with the highlighted grid
    ''' row.
    ''' </summary>
    Private mSelectedNaturalAccount As NaturalAccount
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Rebuilt on every DisplayGridData call and bound as the grid's data source.
    ''' </summary>
    Private mDataTable As DataTable
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Private Sub Procedures "
    ''' <summary>
    ''' Loads the icon and title, then fills mNaturalAccounts from the service's XML through the
    ''' translator; errors are rethrown so the Load handler reports them.
    ''' </summary>
    Private Sub Initialize()
        '' an instance of BPDS Translator
        Dim xltr As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator
        Try
            '' instantiate the resource manager used by the form
            mResourceManager = New WIC.Common.ResourceManager

            Me.Icon = mResourceManager.GetIcon(ResourceManager.ResourceIdEnum.NaturalAccountsIcon)

            '' set the text for the form's title bar
            Me.Text = Title

            ' instantiate the business objects used by the form
            mNaturalAccounts = New NaturalAccounts

            ' populate the collections using the translator
            xltr.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetAllNaturalAccounts, mNaturalAccounts)

        Catch objException As Exception
            Throw objException
        Finally
            xltr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Defines the six visible columns in the same order as the DataTable columns. Sorting is
    ''' disabled because the grid's row number is used as an index into mNaturalAccounts, and a
    ''' header sort would break that correspondence.
    ''' </summary>
    Private Sub LoadGridLayout()
        Dim objTableStyle As New DataGridTableStyle
        Try
            objTableStyle.RowHeadersVisible = False
            objTableStyle.MappingName = TableMappingName
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, AccountIDColumnName, AccountIDColumnHeading, AccountIDColumnWidth, "", HorizontalAlignment.Right, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, AccountNameColumnName, AccountNameColumnHeading, AccountNameColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, AccountTypeColumnName, AccountTypeColumnHeading, AccountTypeColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, NormalBalanceColumnName, NormalBalanceColumnHeading, NormalBalanceColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, MandatoryAccountColumnName, MandatoryAccountColumnHeading, MandatoryAccountColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, AgencyRequiredColumnName, AgencyRequiredColumnHeading, AgencyRequiredColumnWidth, "", HorizontalAlignment.Left, False)
            objTableStyle.AllowSorting = False
            dgNaturalAccountList.TableStyles.Add(objTableStyle)
        Catch ex As Exception
            Throw ex
        Finally
            objTableStyle = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from mNaturalAccounts and highlights rowIndex, which callers expect to be
    ''' a valid position in the sorted collection. The selected account is read from the same index,
    ''' so grid and field agree after every redraw.
    ''' </summary>
    Private Sub DisplayGridData(ByVal rowIndex As Integer)
        Dim row As DataRow
        Dim objNaturalAccount As NaturalAccount

        Try
            ' Unbinding first leaves the grid empty when the collection has no items, which the
            ' double-click handler relies on to do nothing.
            Me.dgNaturalAccountList.DataSource = Nothing


            If mNaturalAccounts.Count > 0 Then
                ' Sorting before the selection and the row fill keeps row i of the table equal to
                ' item i of the collection.
                mNaturalAccounts.Sort(AccountIDColumnName, SortDirection.Ascending)

                mSelectedNaturalAccount = mNaturalAccounts.Item(rowIndex)

                '' Creating a table for displaying data in grid
                mDataTable = New DataTable
                mDataTable.TableName = TableMappingName
                mDataTable.Columns.Add(New DataColumn(AccountIDColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(AccountNameColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(AccountTypeColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(NormalBalanceColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(MandatoryAccountColumnName, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(AgencyRequiredColumnName, Type.GetType("System.String")))

                ' populate the data table
                If Not mNaturalAccounts Is Nothing Then
                    For Each objNaturalAccount In mNaturalAccounts
                        row = mDataTable.NewRow()

                        With objNaturalAccount
                            ' Indexes 0 to 5 follow the order in which the columns were added
                            ' above.
                            row(0) = .NaturalAccountCode
                            row(1) = .NaturalAccountName
                            ' Financial account type
                            row(2) = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinancialAccountType, .FinancialAccountTypeCode, False)
                            ' Normal balance
                            row(3) = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.NormalAccountBalances, .NormalAccountBalanceCode, False)
                            ' Flags become "Yes" or "No" text because every column is typed as
                            ' String.
                            row(4) = IIf(.IsMandatoryAccount, YesValue, NoValue)
                            row(5) = IIf(.IsAgencyRequired, YesValue, NoValue)

                        End With
                        mDataTable.Rows.Add(row)
                    Next
                End If
                ' Hiding the blank new-row keeps the grid's row count equal to the collection's
                ' count.
                mDataTable.DefaultView.AllowNew = False

                Me.dgNaturalAccountList.DataSource = mDataTable
                dgNaturalAccountList.Select(rowIndex)

                ' The actions that need a selected account are enabled only when there is data to
                ' select.
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnDetails.Enabled = True

            Else
                ' With an empty collection nothing can be selected, so the selection is cleared
                ' and the actions that need it are turned off.
                mSelectedNaturalAccount = Nothing

                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnDetails.Enabled = False
            End If

        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Counts highlighted rows and returns True only for exactly one; for example, rows 1 and 4
    ''' both selected gives a count of 2 and returns False, as does no selection.
    ''' </summary>
    Private Function IsItemSelectedInGrid() As Boolean
        Dim i As Integer
        Dim count As Integer = 0

        Try
            For i = 0 To mNaturalAccounts.Count - 1
                If dgNaturalAccountList.IsSelected(i) Then
                    count += 1
                End If
            Next

            Return count = 1

        Catch ex As Exception
            Throw ex

        End Try
    End Function

    ''' <summary>
    ''' Gathers problems as rules and, if any exist, throws FormVerificationException so the
    ''' caller's handler reports them and the action after Verify is skipped.
    ''' </summary>
    Private Sub Verify()
        Dim objRules As Rules = New Rules
        Try
            Me.ClearHalo()

            If Not IsItemSelectedInGrid() Then
                ' The grid's Tag is passed as the rule's last argument.
                objRules.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(ResourceManager.ResourceIdEnum.SelectionIsRequired), "", CStr(dgNaturalAccountList.Tag))
            End If

        Catch ex As Exception
            ' An unexpected error is turned into a rule so it is reported the same way as a failed
            ' check.
            objRules.Add(Rule.LevelTypeEnum.Information, ex.Message, "", "")
        Finally
            If objRules.Count > 0 Then
                Throw New FormVerificationException(objRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected account in Edit mode; on OK it takes the dialog's account and redraws at
    ''' the current row, which also resets the selection from the collection.
    ''' </summary>
    Private Sub ShowNaturalAccountDialog()
        Dim objNaturalAccountDetails As New frmNaturalAccount()

        With objNaturalAccountDetails
            .FormMode = FormModeTypeEnum.Edit
            .SelectedNaturalAccount = mSelectedNaturalAccount
            If .ShowDialog() = DialogResult.OK Then
                mSelectedNaturalAccount = .SelectedNaturalAccount
                DisplayGridData(dgNaturalAccountList.CurrentCell.RowNumber)
            End If
        End With
    End Sub
#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Order matters: Initialize fills the collection, LoadGridLayout adds the style, and
    ''' DisplayGridData(0) binds the data and selects the first row. Any failure is reported by
    ''' HandleException and the Finally restores the cursor.
    ''' </summary>
    Private Sub frmNaturalAccountsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file path is resolved relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.WICArchitect, MainExecutableModeEnum.Tabbed)

        Try
            mResourceManager = New WIC.Common.ResourceManager
            Initialize()
            LoadGridLayout()
            DisplayGridData(0)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.Default
        Try
            ' Disposing the form closes it.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Requires read-write access. On OK the new account is appended, then the grid is redrawn at
    ''' the current row number, so after the sort the highlight follows the row position rather than
    ''' the new account.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.Default

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.Foodline) Then
                Dim objNaturalAccountDetails As frmNaturalAccount

                objNaturalAccountDetails = New frmNaturalAccount()
                With objNaturalAccountDetails
                    .FormMode = FormModeTypeEnum.Add
                    If .ShowDialog() = DialogResult.OK Then
                        mNaturalAccounts.Add(.SelectedNaturalAccount)
                        DisplayGridData(dgNaturalAccountList.CurrentCell.RowNumber)
                    End If
                End With
            Else
                ' The access-denied text gets the add phrase in place of "#MSG#".
                MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotPerformRequestAccessDenied).Replace("#MSG#", AddPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws unless exactly one row is selected, so the dialog only opens for a single
    ''' selection.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.Default

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.Foodline) Then
                Verify()

                ShowNaturalAccountDialog()
            Else
                MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotPerformRequestAccessDenied).Replace("#MSG#", EditPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Steps run in order: selection check, permission, confirmation, in-use check, server delete
    ''' from the account's XML, local removal, then a redraw. The local collection is changed only
    ''' after the service call returns.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.Default

        Dim xltr As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator
        Try
            Verify()

            Dim strXML As String

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.Foodline) Then
                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                If MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.DeleteRequest), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    ' An account still in use is refused here and nothing is sent for deletion.
                    If WIC.ServiceAgents.ServiceInstance.FinancialServices.IsNaturalAccountInUse(mSelectedNaturalAccount.NaturalAccountCode) Then
                        MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotDeleteNaturalAccountInUse), MsgBoxStyle.Exclamation, Me.Text)
                    Else
                        strXML = String.Empty

                        xltr.toXML(mSelectedNaturalAccount, strXML)

                        WIC.ServiceAgents.ServiceInstance.FinancialServices.DeleteNaturalAccount(strXML)

                        mNaturalAccounts.Remove(mSelectedNaturalAccount)

                        ' Moves the highlight up one row after removal: deleting row 3 redraws
                        ' with row 2 selected, while deleting row 0 stays on row 0.
                        DisplayGridData(CInt(IIf(dgNaturalAccountList.CurrentCell.RowNumber > 0, dgNaturalAccountList.CurrentCell.RowNumber - 1, 0)))
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotPerformRequestAccessDenied).Replace("#MSG#", DeletePermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xltr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Needs only read access; the dialog opens in View mode and its result is ignored because
    ''' nothing here changes.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Me.Cursor = Cursors.Default

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Foodline) Then
                Verify()

                Dim objNaturalAccountDetails As frmNaturalAccount

                objNaturalAccountDetails = New frmNaturalAccount()
                With objNaturalAccountDetails
                    .FormMode = FormModeTypeEnum.View
                    .SelectedNaturalAccount = mSelectedNaturalAccount
                    .ShowDialog()
                End With
            Else
                MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotPerformRequestAccessDenied).Replace("#MSG#", ViewPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Releases the form's references to its collection, resource manager and selection when it
    ''' closes.
    ''' </summary>
    Private Sub frmNaturalAccountsList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mNaturalAccounts = Nothing
        mResourceManager = Nothing
        mSelectedNaturalAccount = Nothing
    End Sub

    ''' <summary>
    ''' Double-click opens the edit dialog without calling Verify, and does nothing when the grid is
    ''' unbound because the list is empty.
    ''' </summary>
    Private Sub dgNaturalAccountList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgNaturalAccountList.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not dgNaturalAccountList.DataSource Is Nothing Then
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.Foodline) Then
                    ShowNaturalAccountDialog()
                Else
                    MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotPerformRequestAccessDenied).Replace("#MSG#", EditPermission), MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Maps the current row number straight into the collection; this relies on the grid rows
    ''' sharing the collection's sort order, with sorting and the new-row disabled.
    ''' </summary>
    Private Sub dgNaturalAccountList_SelectionChanged() Handles dgNaturalAccountList.SelectionChanged
        mSelectedNaturalAccount = mNaturalAccounts.Item(dgNaturalAccountList.CurrentCell.RowNumber)
    End Sub
#End Region

End Class
