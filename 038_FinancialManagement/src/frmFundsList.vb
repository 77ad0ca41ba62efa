' Lists every fund returned by the financial service in a read-only grid and lets the user add,
' edit, view or delete funds through the frmUpdateFund dialog. On load, Initialize fills the Funds
' collection from the service's XML, LoadGridLayout adds the column style, and DisplayGridData
' copies each fund into a DataTable, turning its codes into descriptions. Grid row numbers are
' used directly as indexes into the Funds collection, so the table must be built in the
' collection's own sorted order and grid sorting stays off. Each action first checks the current
' staff member's access level, and after a successful add, edit or delete the grid is rebuilt from
' the collection.
#Region " Option Statements "
Option Explicit On 
Option Strict On
#End Region
#Region " Imports Statements "
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.LocalCache
Imports WIC.BusinessObjectsRules
Imports WIC.Security.AccessLevelTypeEnum
Imports WIC.Security.FeatureTypeEnum
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports System.Text
Imports System
Imports System.Xml.Serialization
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Security
Imports DRALENIA.BPDS.DataAccess.FilterOperators
#End Region
Public Class frmFundsList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "

    ''' <summary>
    ''' Must equal the DataTable's TableName set in DisplayGridData, because the grid applies a
    ''' table style only to a table whose name matches the style's MappingName.
    ''' </summary>
    Private Const TableMappingName As String = "Funds"

    ''' <summary>
    ''' Column names shared by the table style and the DataTable, so each styled grid column finds
    ''' its data column by name.
    ''' </summary>
    Private Const FundNameMappingColumn As String = "FundName"
    Private Const StatusMappingColumn As String = "FundStatusCode"
    Private Const ProgramMappingColumn As String = "FundProgramCode"
    Private Const ClassMappingColumn As String = "FundClassCode"
    Private Const SubClassMappingColumn As String = "FundSubClassCode"
    Private Const FiscalStartMappingColumn As String = "FiscalYearType"
    Private Const FundTypeMappingColumn As String = "FundTypeCode"
    Private Const FundIdMappingColumn As String = "FundId"

    Private Const FundNameHeaderText As String = "Fund Name"
    Private Const ProgramHeaderText As String = "Program"
    Private Const ClassHeaderText As String = "Class"
    Private Const SubClassHeaderText As String = "Sub-Class"
    Private Const FundTypeHeaderText As String = "Fund Type"
    Private Const FiscalStartHeaderText As String = "Fiscal Start"
    Private Const StatusHeaderText As String = "Status"
    Private Const FundIdHeaderText As String = "Fund ID|"

    ''' <summary>
    ''' Widths passed to GuiUtils.AddColumnToTableStyle; the fund name column is four times the
    ''' width of the others.
    ''' </summary>
    Private Const FundNameColumnWidth As Integer = 400
    Private Const ProgramColumnWidth As Integer = 100
    Private Const ClassColumnWidth As Integer = 100
    Private Const FundTypeColumnWidth As Integer = 100
    Private Const SubClassColumnWidth As Integer = 100
    Private Const FiscalStartColumnWidth As Integer = 100
    Private Const StatusColumnWidth As Integer = 100
    Private Const FundIdColumnWidth As Integer = 100

    Private Const ViewTitle As String = "Fund"
    Private Const AddTitle As String = "Add Fund"

    ''' <summary>
    ''' Phrases put in place of the #MSG# placeholder of resource string 5001 when the user lacks
    ''' the access level for an action.
    ''' </summary>
    Private Const EditPermission As String = "edit fund."
    Private Const AddPermission As String = "add fund."
    Private Const DeletePermission As String = "delete fund."
    Private Const ViewPermission As String = "view fund."

#End Region
#Region " Class Member Declarations "

    ''' <summary>
    ''' Fund handed to the dialog by Edit and Details; kept in step with the grid's current row and
    ''' reset to the first fund, or to Nothing, whenever the grid is rebuilt.
    ''' </summary>
    Private mSelectedFund As New WIC.FinancialManagement.Fund
    ''' <summary>
    ''' Whole fund list held in memory; after sorting by FundName its order is the grid's row order,
    ''' so an index into it equals a grid row number.
    ''' </summary>
    Private mFunds As New WIC.FinancialManagement.Funds
    ''' <summary>
    ''' Converts between the service's XML and the fund business objects, in both directions.
    ''' </summary>
    Private mTranslator As New Translator
    ''' <summary>
    ''' Row number of the grid's current cell, written whenever the current cell or the selection
    ''' changes.
    ''' </summary>
    Private RowIndex As Integer
    ''' <summary>
    ''' Table bound to the grid; built anew on every DisplayGridData call rather than updated in
    ''' place.
    ''' </summary>
    Private mDataTable As DataTable

#End Region
#Region " Property Procedures "

    Public Property SelectedFund() As WIC.FinancialManagement.Fund
        Get
            Return mSelectedFund
        End Get
        Set(ByVal Value As WIC.FinancialManagement.Fund)
            mSelectedFund = Value
        End Set
    End Property

    ''' <summary>
    ''' The delete handler indexes the grid's row number through this property, so it relies on the
    ''' same collection that was copied into the grid.
    ''' </summary>
    Public Property Funds() As WIC.FinancialManagement.Funds
        Get
            Return mFunds
        End Get
        Set(ByVal Value As WIC.FinancialManagement.Funds)
            mFunds = Value
        End Set
    End Property

#End Region
#Region " Private Methods "

    ''' <summary>
    ''' Loads all funds from the service, sets up the grid and binds the data; errors are reported
    ''' here instead of reaching the Load handler.
    ''' </summary>
    Private Sub Initialize()
        Dim filters As New Filters

        Try
            ' get all funds
            Dim xmlResults As String = ServiceInstance.FinancialServices.GetAllFunds
            ' Fills the existing mFunds collection in place from the service XML.
            mTranslator.FromXML(xmlResults, CType(mFunds, DRALENIA.BPDS.BusinessObjectCollection))
            mFunds.Sort(FundNameMappingColumn, SortDirection.Ascending)

            filters = Nothing

            ' The style is added once, before binding; DisplayGridData can then run again after
            ' each change without touching the layout.
            LoadGridLayout()
            DisplayGridData()
            ' DataSource stays Nothing when no funds came back, so this guard keeps mFunds(0) from
            ' being read on an empty collection.
            If Not dgFundsList.DataSource Is Nothing Then
                dgFundsList.Select(0)
                mSelectedFund = mFunds(0)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one read-only table style holding eight columns, fund name first and fund ID last and
    ''' right-aligned, and attaches it to the grid.
    ''' </summary>
    Private Sub LoadGridLayout()

        Dim tableStyle As DataGridTableStyle = New DataGridTableStyle
        Try
            With tableStyle
                .RowHeadersVisible = False
                .MappingName = TableMappingName
                .ReadOnly = True
            End With

            GuiUtils.AddColumnToTableStyle(tableStyle, FundNameMappingColumn, _
                                             FundNameHeaderText, FundNameColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, StatusMappingColumn, _
                                              StatusHeaderText, StatusColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, ProgramMappingColumn, _
                                              ProgramHeaderText, ProgramColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, ClassMappingColumn, _
                                               ClassHeaderText, ClassColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, SubClassMappingColumn, _
                                                SubClassHeaderText, SubClassColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, FiscalStartMappingColumn, _
                                               FiscalStartHeaderText, FiscalStartColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, FundTypeMappingColumn, _
                                                FundTypeHeaderText, FundTypeColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, FundIdMappingColumn, _
                                                FundIdHeaderText, FundIdColumnWidth, "", HorizontalAlignment.Right, False)

            ' Header sorting would reorder grid rows without reordering mFunds, and every handler
            ' maps a row number straight to an mFunds index.
            tableStyle.AllowSorting = False

            Me.dgFundsList.TableStyles.Add(tableStyle)
        Catch ex As Exception
            ' Passes the failure to the caller, whose handler reports it.
            Throw ex
        Finally
            tableStyle = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the bound DataTable from mFunds and resets the selection to the first fund, or
    ''' clears it and disables the row buttons when the list is empty.
    ''' </summary>
    Private Sub DisplayGridData()
        Dim r As DataRow
        Dim _itm As WIC.FinancialManagement.Fund
        Dim ex As Exception

        Try
            ' Unbinds first so the grid drops the old table before the new one is built; on an
            ' empty list it stays unbound.
            dgFundsList.DataSource = Nothing

            ' With three funds, three rows are built and row 0 is selected; with zero funds the
            ' Else branch runs and no row is read.
            If mFunds.Count > 0 Then
                ' Sorted again on every rebuild so funds added since the last sort take their
                ' place by name before rows are copied, keeping row numbers and collection indexes
                ' equal.
                mFunds.Sort(FundNameMappingColumn, SortDirection.Ascending)

                mDataTable = New DataTable
                mDataTable.TableName = TableMappingName

                ' Column order here must match the positional indexes 0 to 7 used when each row is
                ' filled below.
                mDataTable.Columns.Add(New DataColumn(FundNameMappingColumn, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(StatusMappingColumn, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(ProgramMappingColumn, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(ClassMappingColumn, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(SubClassMappingColumn, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(FiscalStartMappingColumn, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(FundTypeMappingColumn, Type.GetType("System.String")))
                mDataTable.Columns.Add(New DataColumn(FundIdMappingColumn, Type.GetType("System.String")))

                If Not mFunds Is Nothing Then
                    For Each _itm In mFunds
                        r = mDataTable.NewRow
                        With _itm
                            r.Item(0) = .FundName
                            ' Each stored code is shown as its description from the matching
                            ' dictionary category rather than as the raw code.
                            r.Item(1) = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FUND01, _itm.FundStatusCode, False)
                            r.Item(2) = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FUND02, _itm.FundProgramCode, False)
                            r.Item(3) = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FUND03, _itm.FundClassCode, False)
                            r.Item(4) = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FUND04, _itm.FundSubClassCode, False)
                            ' The fiscal start column is filled from BeginFiscalPeriod, turned
                            ' into a string for the dictionary lookup.
                            r.Item(5) = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.SELECTED00, CStr(_itm.BeginFiscalPeriod), False)
                            r.Item(6) = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FUND05, _itm.FundTypeCode, False)
                            r.Item(7) = .FundId
                        End With
                        mDataTable.Rows.Add(r)
                    Next
                End If

                ' Stops the grid offering a blank new row at the bottom, which would have no fund
                ' at that index in mFunds.
                mDataTable.DefaultView.AllowNew = False
                dgFundsList.Refresh()
                dgFundsList.DataSource = mDataTable
                ' The first row and mSelectedFund are set together so the buttons act on the row
                ' the user sees highlighted.
                dgFundsList.Select(0)
                mSelectedFund = mFunds(0)
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnDetails.Enabled = True
            Else
                ' Add stays enabled, since it needs no selected fund.
                mSelectedFund = Nothing
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnDetails.Enabled = False
            End If

        Catch ex
            Throw ex
        End Try

    End Sub

#End Region
#Region "Event Handlers"

    ''' <summary>
    ''' The help path is set outside the try block, so a failure there is not caught by this
    ''' handler.
    ''' </summary>
    Private Sub frmFundsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinMgt_GUI, HelpIntegration.MainExecutableModeEnum.Standard)
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the selected fund in the dialog in Edit mode and rebuilds the grid only if the dialog
    ''' returns OK.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager As New WIC.Common.ResourceManager
        Try
            'check Access Level
            If CurrentStaffMember.HasPermission(Edit, WIC.Security.FeatureTypeEnum.FinancialManagement) Then
                Dim frmSingleFund As New frmUpdateFund
                ' The dialog receives the same fund object that is held in mFunds.
                frmSingleFund.SelectedFund = mSelectedFund
                frmSingleFund.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit
                If frmSingleFund.ShowDialog = DialogResult.OK Then
                    DisplayGridData()
                End If
            Else
                ' Resource string 5001 carries a #MSG# placeholder that is filled with the action
                ' phrase.
                MsgBox(resourceManager.GetString(5001D).Replace("#MSG#", EditPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Adding checks the same Edit access level that editing does.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager As New WIC.Common.ResourceManager

        Try
            'check Access Level
            If CurrentStaffMember.HasPermission(Edit, WIC.Security.FeatureTypeEnum.FinancialManagement) Then
                Dim frmSingleFund As New frmUpdateFund
                frmSingleFund.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                frmSingleFund.Text = AddTitle
                If frmSingleFund.ShowDialog = DialogResult.OK Then
                    ' The fund is read from the dialog before it is disposed, then added to
                    ' mFunds; the rebuild sorts it into place.
                    mFunds.Add(frmSingleFund.SelectedFund)
                    frmSingleFund.Dispose()
                    DisplayGridData()
                End If
            Else
                MsgBox(resourceManager.GetString(5001D).Replace("#MSG#", AddPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the fund at the current row after confirmation, but only when the service reports it
    ''' is not in use anywhere.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim xmlResults As String = String.Empty
        Dim resourceManager As New WIC.Common.ResourceManager

        Try
            'check Access Level
            If CurrentStaffMember.HasPermission(Edit, WIC.Security.FeatureTypeEnum.FinancialManagement) Then
                ' The fund is taken from the current cell's row through the Funds property rather
                ' than from mSelectedFund.
                SelectedFund = Funds(dgFundsList.CurrentCell.RowNumber)
                If Not SelectedFund Is Nothing Then
                    ' Confirm with user if they really want to delete
                    If MsgBox(resourceManager.GetString(10381D), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        'First check if fund is used anywhere in the system
                        If Not ServiceInstance.FinancialServices.IsFundInUse(SelectedFund.FundId) Then
                            ' A fresh translator is used to serialize the fund into the XML that
                            ' DeleteFund takes.
                            mTranslator = New Translator
                            'we will hard-delete the fund. 
                            mTranslator.ToXML(SelectedFund, xmlResults)
                            mTranslator = New Translator
                            ' The service delete comes before the local removal, so if the call
                            ' throws the fund is still in mFunds and still listed.
                            ServiceInstance.FinancialServices.DeleteFund(xmlResults)
                            mFunds.Remove(SelectedFund)
                            ' Rebuilding also moves the selection back to the first remaining
                            ' fund, or disables the row buttons if none are left.
                            DisplayGridData()
                        Else
                            ' Shown instead of deleting when the fund is still referenced.
                            MsgBox(resourceManager.GetString(10377D), MsgBoxStyle.Exclamation, Me.Text)
                        End If
                    End If
                End If
            Else
                MsgBox(resourceManager.GetString(5001D).Replace("#MSG#", DeletePermission), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected fund read-only; the grid is not rebuilt afterwards because View mode
    ''' makes no changes.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager As New WIC.Common.ResourceManager

        Try
            'check Access Level
            If CurrentStaffMember.HasPermission(View, WIC.Security.FeatureTypeEnum.FinancialManagement) Then
                Dim frmSingleFund As New frmUpdateFund
                frmSingleFund.SelectedFund = mSelectedFund
                frmSingleFund.FormMode = WIC.Windows.Common.FormModeTypeEnum.View
                frmSingleFund.Text = ViewTitle
                If frmSingleFund.ShowDialog() = DialogResult.OK Then
                    frmSingleFund.Dispose()
                End If
            Else
                MsgBox(resourceManager.GetString(5001D).Replace("#MSG#", ViewPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the whole row highlighted and mSelectedFund pointing at the fund whose index equals
    ''' the new row number.
    ''' </summary>
    Private Sub dgFundsList_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFundsList.CurrentCellChanged
        dgFundsList.Select(dgFundsList.CurrentCell.RowNumber)
        mSelectedFund = mFunds(dgFundsList.CurrentCell.RowNumber)
        RowIndex = dgFundsList.CurrentCell.RowNumber
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing the form closes it.
            Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking a row acts like Edit, with the same access check and the same rebuild on OK.
    ''' </summary>
    Private Sub dgFundsList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFundsList.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager As New WIC.Common.ResourceManager
        Try
            ' No visible rows means no current row to index into mFunds, so nothing happens.
            If dgFundsList.VisibleRowCount > 0 Then
                'Check for permission
                If CurrentStaffMember.HasPermission(Edit, WIC.Security.FeatureTypeEnum.FinancialManagement) Then
                    ' there is a case that the selected fund will be reset on click event
                    ' save selected object to prevent FireNullException
                    mSelectedFund = mFunds(dgFundsList.CurrentCell.RowNumber)

                    Dim addFundForm As New frmUpdateFund
                    addFundForm.SelectedFund = mSelectedFund
                    addFundForm.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit

                    If addFundForm.ShowDialog() = DialogResult.OK Then
                        DisplayGridData()
                    End If
                Else
                    MsgBox(resourceManager.GetString(5001D).Replace("#MSG#", EditPermission), MsgBoxStyle.Exclamation, Me.Text)
                End If
                'End of Permission Check
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Records the current row number whenever the selection changes.
    ''' </summary>
    Private Sub dgFundsList_SelectionChanged() Handles dgFundsList.SelectionChanged
        RowIndex = dgFundsList.CurrentCell.RowNumber
    End Sub
#End Region
End Class
