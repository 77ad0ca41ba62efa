' Browses financial statements and their lines. On load, Initialize fetches every statement from
' the financial service once and sorts it into mStatements, LoadGridLayout styles both grids, and
' DisplayStatements fills the upper grid and shows the lines of the first statement. When the
' current cell moves in the upper grid, DisplayStatementLines receives the grid row and looks up
' the statement at the same index in mStatements. It then fetches that statement's lines from the
' service. The lookup stays correct only while the grid rows and mStatements keep the same order.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.Windows.Common

''' <summary>
''' Lists the financial statements (statement id, description and the workbook template each is
''' built from) and, below, the lines of the selected statement. Read only.
''' </summary>
Public Class frmFinancialStatementsList

#Region " Constants "
    Private Const Title As String = "Financial Statements List"

    Private Const StatementTableMappingName As String = "Statements"
    Private Const StatementIdColumnName As String = "StatementId"
    Private Const StatementIdColumnHeading As String = "Statement ID"
    Private Const StatementIdColumnWidth As Integer = 80
    Private Const DescriptionColumnName As String = "StatementDescription"
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 300
    Private Const TemplateColumnName As String = "StatementTemplateName"
    Private Const TemplateColumnHeading As String = "Template"
    Private Const TemplateColumnWidth As Integer = 260

    Private Const LineTableMappingName As String = "StatementLines"
    Private Const PageColumnName As String = "StatementPageNumber"
    Private Const PageColumnHeading As String = "Page"
    Private Const PageColumnWidth As Integer = 60
    Private Const RowColumnName As String = "StatementRowId"
    Private Const RowColumnHeading As String = "Row"
    Private Const RowColumnWidth As Integer = 60
    Private Const RowDescriptionColumnName As String = "StatementRowDescription"
    Private Const RowDescriptionColumnHeading As String = "Line Description"
    Private Const RowDescriptionColumnWidth As Integer = 520
#End Region

#Region " Member Variables "
    ''' <summary>
    ''' Kept for the life of the window. Row N of the statements grid is item N of this collection.
    ''' </summary>
    Private mStatements As Statements
    Private mResourceManager As ResourceManager
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Private Methods "
    Private Sub Initialize()
        Dim translator As New Translator

        mResourceManager = New ResourceManager
        Me.Icon = mResourceManager.GetIcon(4126D)
        Me.Text = Title

        mStatements = New Statements
        ' fromXML fills the new Statements collection in place from the XML the service returns.
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetAllStatements, mStatements)
        ' Sorts by the property named by the grid column constant, so that constant must also
        ' match the Statement property name. DisplayStatements builds its table in this sorted
        ' order.
        mStatements.Sort(StatementIdColumnName, SortDirection.Ascending)
    End Sub

    Private Sub LoadGridLayout()
        Dim statementStyle As New DataGridTableStyle
        Dim lineStyle As New DataGridTableStyle

        statementStyle.RowHeadersVisible = False
        statementStyle.MappingName = StatementTableMappingName
        ' Sorting is disabled so the grid cannot reorder rows away from mStatements, which
        ' DisplayStatementLines indexes by grid row.
        statementStyle.AllowSorting = False
        GuiUtils.AddColumnToTableStyle(statementStyle, StatementIdColumnName, StatementIdColumnHeading, StatementIdColumnWidth, "", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(statementStyle, DescriptionColumnName, DescriptionColumnHeading, DescriptionColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(statementStyle, TemplateColumnName, TemplateColumnHeading, TemplateColumnWidth, "", HorizontalAlignment.Left, False)
        dgStatements.TableStyles.Add(statementStyle)

        lineStyle.RowHeadersVisible = False
        ' Must equal the TableName given to the line table in DisplayStatementLines, or this style
        ' is not applied.
        lineStyle.MappingName = LineTableMappingName
        lineStyle.AllowSorting = False
        GuiUtils.AddColumnToTableStyle(lineStyle, PageColumnName, PageColumnHeading, PageColumnWidth, "", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(lineStyle, RowColumnName, RowColumnHeading, RowColumnWidth, "", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(lineStyle, RowDescriptionColumnName, RowDescriptionColumnHeading, RowDescriptionColumnWidth, "", HorizontalAlignment.Left, False)
        dgStatementLines.TableStyles.Add(lineStyle)
    End Sub

    Private Sub DisplayStatements()
        Dim table As New DataTable
        Dim row As DataRow
        Dim index As Integer

        table.TableName = StatementTableMappingName
        table.Columns.Add(New DataColumn(StatementIdColumnName, GetType(String)))
        table.Columns.Add(New DataColumn(DescriptionColumnName, GetType(String)))
        table.Columns.Add(New DataColumn(TemplateColumnName, GetType(String)))
        For index = 0 To mStatements.Count - 1
            row = table.NewRow()
            ' Values are placed by ordinal, matching the order in which the columns were added
            ' above.
            row(0) = mStatements(index).StatementId
            row(1) = mStatements(index).StatementDescription
            row(2) = mStatements(index).StatementTemplateName
            table.Rows.Add(row)
        Next
        table.DefaultView.AllowNew = False
        dgStatements.DataSource = table

        ' With no statements, nothing is selected and the line grid stays unbound.
        If mStatements.Count > 0 Then
            dgStatements.Select(0)
            ' The lines of the first statement are loaded directly here, so the lower grid is
            ' filled when the form opens.
            DisplayStatementLines(0)
        End If
    End Sub

    ''' <summary>
    ''' Shows the lines of the statement at the given grid row, ordered by page and row.
    ''' </summary>
    Private Sub DisplayStatementLines(ByVal rowIndex As Integer)
        Dim translator As New Translator
        Dim lines As New StatementLines
        Dim table As New DataTable
        Dim row As DataRow
        Dim index As Integer

        ' Cleared before the range check, so an index outside the list, such as -1 when no row is
        ' current, leaves the line grid empty.
        dgStatementLines.DataSource = Nothing
        If rowIndex < 0 OrElse rowIndex >= mStatements.Count Then Exit Sub

        ' Lines are fetched from the service on every call. Nothing is cached between selections.
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetStatementLines(mStatements(rowIndex).StatementId), lines)

        table.TableName = LineTableMappingName
        table.Columns.Add(New DataColumn(PageColumnName, GetType(Integer)))
        table.Columns.Add(New DataColumn(RowColumnName, GetType(Integer)))
        table.Columns.Add(New DataColumn(RowDescriptionColumnName, GetType(String)))
        For index = 0 To lines.Count - 1
            row = table.NewRow()
            row(0) = lines(index).StatementPageNumber
            row(1) = lines(index).StatementRowId
            row(2) = lines(index).StatementRowDescription
            table.Rows.Add(row)
        Next
        ' Orders by page, then by row within a page, so page 1 row 15 comes before page 2 row 1.
        ' Binding the DefaultView rather than the table is what makes this order show in the grid.
        table.DefaultView.Sort = PageColumnName & ", " & RowColumnName
        table.DefaultView.AllowNew = False
        dgStatementLines.DataSource = table.DefaultView
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub frmFinancialStatementsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            Initialize()
            LoadGridLayout()
            DisplayStatements()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' CurrentCellChanged also fires when only the column changes within a row, and each time the
    ''' lines are fetched again.
    ''' </summary>
    Private Sub dgStatements_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgStatements.CurrentCellChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            DisplayStatementLines(dgStatements.CurrentRowIndex)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmFinancialStatementsList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Drops the references to the statements and the resource manager when the window closes.
        mStatements = Nothing
        mResourceManager = Nothing
    End Sub
#End Region

End Class
