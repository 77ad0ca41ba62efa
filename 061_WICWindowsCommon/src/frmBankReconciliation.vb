' A Windows form that fetches bank reconciliation rows for a paid-date range from the financial
' services agent, shows them in a grid and can export the grid to an Excel file. The Run button
' first validates the date range, which throws a verification exception on any broken rule, and
' then reloads the grid. After a run, the export button is enabled only if rows came back. The
' grid's bank exception column is shown as Yes or No while it is drawn, and the dataset field is
' replaced on every run.
Option Strict On
Option Explicit On
Imports System.Windows.Forms
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.FinancialManagement
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DatasetExcelConversion
Imports WIC.ServiceAgents

Public Class frmBankReconciliation
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Private mDS As dsBankReconciliations = New WIC.FinancialManagement.dsBankReconciliations
#Region "                             Contructors"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Icon = WIC.Common.ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.BANK_RECONCILIATION)
    End Sub
#End Region
#Region "                     Enums & Constants"
    ''' <summary>
    ''' These names are looked up in DGV.Columns, so each must match the Name of a grid column or
    ''' the lookup fails.
    ''' </summary>
    Private Class dgvCols
        Public Shared ReportPeriod As String = "ReportPeriod"
        Public Shared BeginMonth As String = "BeginMonth"
        Public Shared PaidAmt As String = "PaidAmt"
        Public Shared CheckCount As String = "CheckCount"
        Public Shared BankException As String = "BankException"
    End Class
#End Region
#Region "                         Event Handlers"
    Private Sub frmBankReconciliation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.AFS_EXE, HelpIntegration.MainExecutableModeEnum.FAC)
        HelpProvider1.SetHelpKeyword(Me, "99500")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
    End Sub

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A failed check surfaces only as the exception thrown here, so the grid is not
            ' reloaded and HandleException reports the broken rules.
            VerifyOKToRun()

            DisplayGridData()

            'enable/disable export to Excel button
            Dim enable As Boolean = DGV.RowCount > 0
            Me.btnExportToExcel.Enabled = enable
            If enable = False Then
                Dim msg As String = WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.SEARCH_CRITERIA_NO_RESULTS)
                MsgBox(msg, MsgBoxStyle.OkOnly, Me.Text)
                ' Return still passes through Finally, so the cursor is restored after the
                ' message.
                Return
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click
        Dim frm As System.Windows.Forms.Form = Nothing
        Try
            If DGV.RowCount = 0 Then
                Exit Sub
            End If

            Dim dSave As New SaveFileDialog
            dSave.Filter = "Excel files (*.xlsx)|*.xlsx"
            If dSave.ShowDialog = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                Dim eFileName As String = dSave.FileName
                Dim type() As Integer
                Dim formatType() As String

                type = New Integer() {1}
                formatType = New String() {String.Empty}
                Dim export As New DatasetExcelConversion
                export.DefaultAllFormatsToText = False
                export.ConvertDgvToFile(Me.DGV, formatType, type, eFileName, False, True)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            If Not frm Is Nothing Then
                frm.Dispose()
            End If
        End Try
    End Sub

    Private Sub DGV_CellFormatting(ByVal sender As Object, _
            ByVal e As DataGridViewCellFormattingEventArgs) Handles DGV.CellFormatting
        Try
            Dim colIndex As Integer = e.ColumnIndex
            ' CellFormatting fires for every cell, so only the bank exception column is rewritten.
            If colIndex = DGV.Columns(dgvCols.BankException).Index Then
                e.FormattingApplied = True
                ' Any value other than "Y" shows No; a DBNull value turns into an empty string and
                ' so also shows No.
                e.Value = IIf(e.Value.ToString() = "Y", "Yes", "No")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region
#Region "                        Methods"
    Private Sub DisplayGridData()
        ' Detaching the old table first keeps the grid from showing stale rows if the query below
        ' throws.
        DGV.DataSource = Nothing
        ' Arguments are the include-exceptions check box, the summary option and the paid date
        ' range.
        mDS = ServiceAgents.Instance.FinancialServicesAgent.GetBankReconciliations(Me.chkIncExceptions.Checked, Me.rbSummary.Checked, _
                Me.drPaidDateRange.GetStartDate(), Me.drPaidDateRange.GetEndDate())
        ' With auto-generation off, only the columns defined on the grid appear, bound by their
        ' data property names.
        Me.DGV.AutoGenerateColumns = False
        DGV.DataSource = mDS.Tables(0)
    End Sub
    Private Function VerifyOKToRun() As Boolean
        Try
            ' The halos and rules from the previous run are cleared first, so old errors do not
            ' pile up.
            ClearHalo()
            mRulesBroken.Clear()

            Me.drPaidDateRange.VerifyDates(mRulesBroken)
            ' Check for Paid Date
        Catch ex As Exception
            ' An unexpected error during verification is recorded as a rule, so it is reported
            ' like any other broken rule.
            mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.S, ex.Message, "", "")
        Finally
            ' This check sits in Finally, so it runs whether or not verification itself threw.
            If mRulesBroken.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
            End If
        End Try

    End Function
#End Region

End Class
