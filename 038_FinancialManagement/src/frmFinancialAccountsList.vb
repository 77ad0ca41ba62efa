Public Class frmFinancialAccountsList

    ''' <summary>
    ''' Also used by the designer for the initial form text.
    ''' </summary>
    Private Const Title As String = "Financial Accounts List"

    Private Const TableMappingName As String = "FinancialAccounts"

    ''' <summary>
    ''' Column names must match FinancialAccount property names. AccountNameColumnName is also the
    ''' sort key in DisplayGridData.
    ''' </summary>
    Private Const AccountIDColumnName As String = "FinancialAccountCode"
    Private Const AccountIDColumnHeading As String = "Financial Account Code "
    Private Const AccountIDColumnWidth As Integer = 150

    Private Const AccountNameColumnName As String = "FinancialAccountName"
    Private Const AccountNameColumnHeading As String = "Financial Account Name"
    Private Const AccountNameColumnWidth As Integer = 500

    ''' <summary>
    ''' Each phrase replaces #MSG# in resource string 5001 and ends with a period to complete that
    ''' sentence, e.g. "... add financial account."
    ''' </summary>
    Private Const AddPermission As String = "add financial account."
    Private Const EditPermission As String = "edit financial account."
    Private Const ViewPermission As String = "view financial account."
    Private Const DeletePermission As String = "delete financial account."

    Private mFinancialAccounts As WIC.FinancialManagement.FinancialAccounts

    Private mSelectedFinancialAccount As WIC.FinancialManagement.FinancialAccount
    Private mResourceManager As WIC.Common.ResourceManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Private Methods "

    Private Sub Initialize()
        Dim transaltor As New DRALENIA.BPDS.DataAccess.Translator
        Try
            'Load 1. Icon, Tile of this screen.
            mResourceManager = New WIC.Common.ResourceManager

            'Icon
            Me.Icon = mResourceManager.GetIcon(4126)

            'Screen title
            Me.Text = frmFinancialAccountsList.Title

            mFinancialAccounts = New WIC.FinancialManagement.FinancialAccounts
            ' Fills mFinancialAccounts from the XML that the financial service returns for all
            ' accounts.
            transaltor.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetAllFinancialAccounts, mFinancialAccounts)
        Catch ex As Exception
            Throw (ex)
        Finally
            transaltor = Nothing
        End Try
    End Sub

    Private Sub LoadGridLayout()
        Dim tsAccountsList As DataGridTableStyle

        Try
            'Create TableStyle object
            tsAccountsList = New DataGridTableStyle
            tsAccountsList.RowHeadersVisible = False

            'Set the table style to FinancialAccounts ArrayList
            tsAccountsList.MappingName = frmFinancialAccountsList.TableMappingName

            'Add columns to the TableStyle
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tsAccountsList, _
                         frmFinancialAccountsList.AccountIDColumnName, _
                         frmFinancialAccountsList.AccountIDColumnHeading, _
                         frmFinancialAccountsList.AccountIDColumnWidth, _
                         "", HorizontalAlignment.Right, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tsAccountsList, _
                         frmFinancialAccountsList.AccountNameColumnName, _
                         frmFinancialAccountsList.AccountNameColumnHeading, _
                         frmFinancialAccountsList.AccountNameColumnWidth, _
                         "", HorizontalAlignment.Left, False)

            'Add TableStyle to DataGrid
            Me.dgFinancialAccountsList.TableStyles.Add(tsAccountsList)

            'Indicate that sorting is enabled
            Me.dgFinancialAccountsList.AllowSorting = True

            'Indicated that navigation is not enabled
            Me.dgFinancialAccountsList.AllowNavigation = False
        Catch ex As Exception
            Throw (ex)
        Finally
            tsAccountsList = Nothing
        End Try
    End Sub

    Private Sub DisplayGridData(ByVal rowIndex As Integer)

        Try
            'Indicate no data source for FinancialAccounts DataGrid
            Me.dgFinancialAccountsList.DataSource = Nothing

            'Check if finacial account data is available
            If Me.mFinancialAccounts.Count > 0 Then
                'Sort the collection object by Account Name column
                Me.mFinancialAccounts.Sort(AccountNameColumnName, DRALENIA.BPDS.DataAccess.SortDirection.ASC)

                'Initialize the data binding and display data
                Me.dgFinancialAccountsList.BindingContext = New BindingContext
                Me.dgFinancialAccountsList.DataSource = Me.mFinancialAccounts
                Me.dgFinancialAccountsList.Select(rowIndex)

                ' Get the selected financial account from the grid
                Me.mSelectedFinancialAccount = Me.mFinancialAccounts.Item(rowIndex)

                ' Enable the detail, edit and delete buttons
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnDetails.Enabled = True
            Else
                ' No financial accounts to display; set the selected account to null
                Me.mSelectedFinancialAccount = Nothing

                'Disable action buttons
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnDetails.Enabled = False
            End If

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ' Accessors
    Private Function IsItemSelectedInGrid() As Boolean

        Dim index As Integer
        Dim count As Integer = 0

        Try
            For index = 0 To Me.mFinancialAccounts.Count - 1
                If Me.dgFinancialAccountsList.IsSelected(index) Then
                    count += 1
                End If
            Next index

            ' True only when exactly one of the list's rows is selected. No
            ' selection and several selections both fail.
            Return (count = 1)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules

        Try
            ' Clear the red asterisk
            ClearHalo()

            If Not IsItemSelectedInGrid() Then
                ' The grid's Tag ("AccountsList") is passed as the rule's control reference.
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10363), "", Me.dgFinancialAccountsList.Tag)
            End If
        Catch ex As Exception
            ' Any error during the check is also reported as a rule, so callers always get a
            ' FormVerificationException and never the raw exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try
    End Sub


    Private Sub ShowFinancialAccountDialog()
        Dim dialog As frmFinancialAccount

        dialog = New frmFinancialAccount

        With dialog
            ' Display the detail dialog
            .FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit
            ' The dialog works on the account held in mSelectedFinancialAccount. On OK it is
            ' replaced by the dialog's account; Cancel leaves the list and grid as they were.
            .SelectedFinancialAccount = Me.mSelectedFinancialAccount
            If .ShowDialog() = DialogResult.OK Then
                Me.mSelectedFinancialAccount = .SelectedFinancialAccount
                Me.DisplayGridData(Me.dgFinancialAccountsList.CurrentCell.RowNumber)
            End If

        End With
    End Sub

#End Region

#Region " Event handlers "

    ' Form load complete
    Private Sub frmFinancialAccountsList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Update the mouse cursor.
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.HOUR, WIC.Common.HelpIntegration.MainExecutableModeEnum.Production)
        Try
            mResourceManager = New WIC.Common.ResourceManager
            ' Order matters: Initialize fills mFinancialAccounts, and DisplayGridData reads its
            ' Count, which fails if the list was never created.
            Initialize()
            LoadGridLayout()
            DisplayGridData(0)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Change the mouse cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Update the mouse cursor.
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Change the mouse cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Update the mouse cursor.
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim newFinancialAccount As frmFinancialAccount

            'Check if the user has permission to add a financial account
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.ADD_EDIT_FIN_ACCOUNTS_FEATURE_ID) = True Then
                ' Display a blank account form
                newFinancialAccount = New frmFinancialAccount
                With newFinancialAccount
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                    If .ShowDialog = DialogResult.OK Then

                        ' Add to list and rebind the data grid
                        Me.mFinancialAccounts.Add(.SelectedFinancialAccount)
                        Me.DisplayGridData(Me.dgFinancialAccountsList.CurrentCell.RowNumber)

                    End If
                End With

            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", frmFinancialAccountsList.AddPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Change the mouse cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        'Update the mouse cursor.
        Me.Cursor = Cursors.WaitCursor

        Try
            'Check if the user has permission to edit a financial account
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.ADD_EDIT_FIN_ACCOUNTS_FEATURE_ID) Then
                ' Make sure a financial account is selected from the grid
                Me.Verify()

                'Show the financial account dialog
                Me.ShowFinancialAccountDialog()
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", frmFinancialAccountsList.EditPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Change the mouse cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Update the mouse cursor.
        Me.Cursor = Cursors.WaitCursor

        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            Dim xmlFinancialAccount As String

            'Check if the user has permission to delete a financial account
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.ADD_EDIT_FIN_ACCOUNTS_FEATURE_ID) Then

                ' Make sure a financial account is selected from the grid
                Me.Verify()

                ' No is the default button (DefaultButton2), so pressing Enter on the Yes/No
                ' question does not confirm the delete.
                If MsgBox(mResourceManager.GetString(10365), MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    'Check if the financial account is in use
                    If WIC.ServiceAgents.ServiceInstance.FinancialServices().IsFinancialAccountInUse(Me.mSelectedFinancialAccount.FinancialAccountCode) Then
                        MsgBox(mResourceManager.GetString(10364), MsgBoxStyle.Exclamation, Me.Text)
                        ' Exit Sub inside the Try still runs the Finally block, so the cursor is
                        ' restored.
                        Exit Sub
                    End If
                    ' Delete the selected account
                    xmlFinancialAccount = String.Empty
                    translator.toXML(Me.mSelectedFinancialAccount, xmlFinancialAccount)
                    ' The service delete comes before the local Remove. If the service call
                    ' throws, the list and grid stay as they were.
                    WIC.ServiceAgents.ServiceInstance.FinancialServices().DeleteFinancialAccount(xmlFinancialAccount)


                    ' Remove from list and rebind the data grid
                    Me.mFinancialAccounts.Remove(Me.mSelectedFinancialAccount)


                    ' Select the previous item, or the first item if the 
                    ' deleted itemn was the first in the list
                    Me.DisplayGridData(IIf(Me.dgFinancialAccountsList.CurrentCell.RowNumber > 0, Me.dgFinancialAccountsList.CurrentCell.RowNumber - 1, 0))
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", frmFinancialAccountsList.DeletePermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing

            'Change the mouse cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        'Update the mouse cursor.
        Me.Cursor = Cursors.WaitCursor

        Try
            'Check if the user has permission to view a financial account
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadOnly, WIC.Security.FeatureTypeEnum.ADD_EDIT_FIN_ACCOUNTS_FEATURE_ID) Then
                ' Make sure an account is selected from the grid
                Me.Verify()

                ' Display the detail dialog 
                Dim newFinancialAccount As New frmFinancialAccount
                With newFinancialAccount
                    .FormMode = WIC.Windows.Common.FormModeTypeEnum.View
                    .SelectedFinancialAccount = Me.mSelectedFinancialAccount
                    .ShowDialog()
                End With
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", frmFinancialAccountsList.ViewPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Change the mouse cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmFinancialAccountsList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the form's references to the list, the resource manager and the selected
        ' account when the form closes.
        mFinancialAccounts = Nothing
        mResourceManager = Nothing
        mSelectedFinancialAccount = Nothing
    End Sub

    Private Sub dgFinancialAccountsList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFinancialAccountsList.DoubleClick
        'Update the mouse cursor.
        Me.Cursor = Cursors.WaitCursor

        Try
            'Check if the user has permission to edit a financial account
            If Not Me.dgFinancialAccountsList.DataSource Is Nothing Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.ADD_EDIT_FIN_ACCOUNTS_FEATURE_ID) = True Then
                    'Get the selected financial account from the grid
                    Me.mSelectedFinancialAccount = Me.mFinancialAccounts.Item(Me.dgFinancialAccountsList.CurrentCell.RowNumber)
                    Me.ShowFinancialAccountDialog()
                Else
                    MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", frmFinancialAccountsList.EditPermission), MsgBoxStyle.Exclamation, Me.Text)
                End If

            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Change the mouse cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgFinancialAccountsList_SelectionChanged() Handles dgFinancialAccountsList.SelectionChanged
        ' Indexes mFinancialAccounts by the grid's row number, which relies on the grid rows being
        ' in the same order as the list.
        Me.mSelectedFinancialAccount = Me.mFinancialAccounts.Item(Me.dgFinancialAccountsList.CurrentCell.RowNumber)
    End Sub

#End Region

End Class
