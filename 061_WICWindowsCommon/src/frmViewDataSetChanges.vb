' Shows a read-only grid summarising the pending row changes of one table in a DataSet, and asks
' the user to confirm or cancel them. The caller sets UpdatedDataSet, TableName, IDColumnName,
' AddDelColumnName and IgnoreColumns before the form loads. On Load, the grid is given its four
' columns and then filled by walking each row and each non-ignored column of the named table. An
' added or deleted row yields at most one line showing its AddDelColumnName value, while a
' modified row yields one line per changed column. The Change Type cells are coloured by their
' text, and both buttons set DialogResult from a Yes/No answer and then dispose the form.
Imports System.Windows.Forms
Imports System.Drawing
Imports WIC.Common

Public Class frmViewDataSetChanges
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Form constants "
    ''' <summary>
    ''' Set as the caption on load and passed to HandleException as the error caption.
    ''' </summary>
    Private Const InitialWindowTitle As String = "Changes Summary"
#End Region

#Region " Form member variables "

    Private mResourceManager As New WIC.Common.ResourceManager()
    ''' <summary>
    ''' Public field behind UpdatedDataSet; what is listed comes from each row's RowState and its
    ''' Original/Current versions, so a table whose changes were already accepted shows an empty
    ''' grid.
    ''' </summary>
    Public mDataSet As DataSet
    Private mTableName As String
    ''' <summary>
    ''' Column whose value fills the Record ID cell of every line.
    ''' </summary>
    Private mIDColName As String
    ''' <summary>
    ''' Column whose value alone represents an added or deleted row, instead of listing every field.
    ''' </summary>
    Private mDelColName As String
    ''' <summary>
    ''' Column names skipped while walking; this must be set, because PopulateData2Grid calls
    ''' Contains on it without a check.
    ''' </summary>
    Private mIgnoreCols As ArrayList

#End Region

#Region " Properites "

    Public Property UpdatedDataSet() As DataSet
        Get
            Return mDataSet
        End Get
        Set(ByVal Value As DataSet)
            mDataSet = Value
        End Set
    End Property

    Public Property TableName() As String
        Get
            Return mTableName
        End Get
        Set(ByVal Value As String)
            mTableName = Value
        End Set
    End Property

    Public Property IDColumnName() As String
        Get
            IDColumnName = mIDColName
        End Get
        Set(ByVal Value As String)
            mIDColName = Value
        End Set
    End Property

    Public Property AddDelColumnName() As String
        Get
            Return mDelColName
        End Get
        Set(ByVal Value As String)
            mDelColName = Value
        End Set
    End Property

    Public Property IgnoreColumns() As ArrayList
        Get
            Return mIgnoreCols
        End Get
        Set(ByVal Value As ArrayList)
            mIgnoreCols = Value
        End Set
    End Property

#End Region

#Region " Form load and unload "

    ''' <summary>
    ''' The wait cursor is restored in Finally even if building the grid fails.
    ''' </summary>
    Private Sub frmViewDataSetChanges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Me.Text = InitialWindowTitle

        Try

            InitializeInterface()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region

#Region " Control events "

    ''' <summary>
    ''' Colours Change Type cells by the strings that GetRowState produces; "Unchanged" matches no
    ''' case and keeps the default colour.
    ''' </summary>
    Private Sub dgvChanges_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvChanges.CellFormatting

        If Not e Is Nothing Then

            ' Matched by the column Name set in InitDataGridView, so renaming that column there
            ' must be mirrored here.
            If dgvChanges.Columns(e.ColumnIndex).Name = "Change Type" Then

                Dim val As String = CStr(e.Value)

                If Not e.Value Is Nothing Then

                    Try

                        Select Case val
                            Case "Added"
                                e.CellStyle.ForeColor = Color.Green
                            Case "Deleted"
                                e.CellStyle.ForeColor = Color.Red
                            Case "Detached"
                                e.CellStyle.ForeColor = Color.Purple
                            Case "Modified"
                                e.CellStyle.ForeColor = Color.RoyalBlue
                            Case "Added"
                                e.CellStyle.ForeColor = Color.Green
                        End Select
                        ' Marks the string value as final, so the grid applies no further
                        ' formatting of its own to it.
                        e.FormattingApplied = True

                    Catch errex As FormatException

                        Throw errex

                    End Try

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Yes maps to OK and No maps to Cancel; the caller reads DialogResult to decide whether to
    ''' keep the changes.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            Dim dlg As DialogResult = MessageBox.Show("Would you like to save all changes listed?", "Save Changes?  Click 'Yes' to Save, 'No' to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dlg = System.Windows.Forms.DialogResult.Yes Then

                Me.DialogResult = DialogResult.OK

            Else

                Me.DialogResult = DialogResult.Cancel

            End If

            Me.Dispose()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' The mapping is the reverse of OK: Yes gives Cancel, while No gives OK, so answering No here
    ''' still means save.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try

            Dim dlg As DialogResult = MessageBox.Show("Would you like to cancel all changes listed?", "Cancel Changes?   Click 'Yes' to Cancel, 'No' to Save.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dlg = System.Windows.Forms.DialogResult.Yes Then

                Me.DialogResult = DialogResult.Cancel

            Else

                Me.DialogResult = DialogResult.OK

            End If

            Me.Dispose()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region

#Region " Helper functions "

    ''' <summary>
    ''' The columns must exist before PopulateData2Grid runs, because rows are added as four-string
    ''' arrays that rely on them.
    ''' </summary>
    Private Sub InitializeInterface()

        Try
            Me.Text = InitialWindowTitle

            Me.Icon = mResourceManager.GetIcon(4127D)

            InitDataGridView()

            PopulateData2Grid()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Fixes the grid layout in code rather than deriving it from the table.
    ''' </summary>
    Sub InitDataGridView()

        ' Sets up the appearance and properties for the given datagridview

        With dgvChanges
            .Width = 405
            ' Off, so only the four columns defined below appear.
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            .ReadOnly = True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            ' Four columns, matching the four-element array built in PopulateGridRow.
            .ColumnCount = 4
            .Columns(0).Name = "Record ID"
            .Columns(1).Name = "Field Name"
            .Columns(2).Name = "Field Value"
            .Columns(3).Name = "Change Type"
            ' The Change Type column uses an italic copy of the grid's default font.
            .Columns(3).DefaultCellStyle.Font = New Font(.DefaultCellStyle.Font, FontStyle.Italic)
        End With

    End Sub

    Private Sub PopulateData2Grid()

        Dim nextRowProcessed, nextRowProcessed2 As Boolean
        Dim nextDataRow As DataRow
        Dim nextDataColumn As DataColumn
        Dim nextAddID, nextDeletedID, nextAddDelID, nextAddDelID2, newNextValue, origNextValue As String

        Try

            ' A name not found in the set gives Nothing, and the loop below then throws; the error
            ' reaches InitializeInterface's handler.
            Dim currentTable As DataTable = UpdatedDataSet.Tables(TableName)

            For Each nextDataRow In currentTable.Rows

                ' Reset for each row, so an added or deleted row emits only one line even though
                ' the column loop visits every column.
                nextRowProcessed = False
                nextRowProcessed2 = False

                For Each nextDataColumn In currentTable.Columns

                    If Not IgnoreColumns.Contains(nextDataColumn.ColumnName) Then

                        ' This check sits inside the column loop, so the line is emitted on the
                        ' first non-ignored column; if every column is ignored, the row is not
                        ' listed at all.
                        If nextDataRow.RowState = DataRowState.Added AndAlso nextRowProcessed = False Then

                            nextAddID = nextDataRow.Item(IDColumnName, DataRowVersion.Current).ToString
                            nextAddDelID = nextDataRow.Item(AddDelColumnName, DataRowVersion.Current).ToString
                            PopulateGridRow(nextAddID, AddDelColumnName, nextAddDelID, GetRowState(nextDataRow.RowState))
                            nextRowProcessed = True

                        End If

                        If nextDataRow.RowState = DataRowState.Deleted AndAlso nextRowProcessed2 = False Then

                            ' Deleted rows have no Current version, so their values are read from
                            ' Original.
                            nextDeletedID = nextDataRow.Item(IDColumnName, DataRowVersion.Original).ToString
                            nextAddDelID2 = nextDataRow.Item(AddDelColumnName, DataRowVersion.Original).ToString
                            If nextRowProcessed2 = False Then
                                PopulateGridRow(nextDeletedID, AddDelColumnName, nextAddDelID2, GetRowState(nextDataRow.RowState))
                                nextRowProcessed2 = True
                            End If

                        End If

                        ' For example, if column Qty went from "5 " to "5", the trimmed values
                        ' match and nothing is listed; if it went from "5" to "6", the line (ID,
                        ' "Qty", "6", "Modified") is added, and only the new value is shown.
                        If nextDataRow.RowState = DataRowState.Modified Then

                            origNextValue = nextDataRow.Item(nextDataColumn.ColumnName, DataRowVersion.Original).ToString
                            newNextValue = nextDataRow.Item(nextDataColumn.ColumnName, DataRowVersion.Current).ToString

                            If Not origNextValue.ToString.Trim.Equals(newNextValue.ToString.Trim) Then

                                ' Reading the ID without a version gives its Current value.
                                PopulateGridRow(nextDataRow.Item(IDColumnName), nextDataColumn.ColumnName, newNextValue, GetRowState(nextDataRow.RowState))

                            End If

                        End If

                    End If

                Next

            Next

            currentTable = Nothing
            ' Clears the selection so no line appears highlighted when the form opens.
            dgvChanges.ClearSelection()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Produces the text that dgvChanges_CellFormatting matches on; any state not named here
    ''' becomes "Unchanged".
    ''' </summary>
    Private Function GetRowState(ByVal RowState As DataRowState) As String

        Try

            Select Case RowState
                Case DataRowState.Added
                    GetRowState = "Added"
                Case DataRowState.Deleted
                    GetRowState = "Deleted"
                Case DataRowState.Detached
                    GetRowState = "Detached"
                Case DataRowState.Modified
                    GetRowState = "Modified"
                Case Else
                    GetRowState = "Unchanged"
            End Select

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Adds one grid line with its values in column order: Record ID, Field Name, Field Value,
    ''' Change Type.
    ''' </summary>
    Private Sub PopulateGridRow(ByVal ID As String, ByVal Name As String, ByVal Value As String, ByVal Change As String)


        Dim NewValues(3) As String

        NewValues(0) = ID
        NewValues(1) = Name
        NewValues(2) = Value
        NewValues(3) = Change

        dgvChanges.Rows.Add(NewValues)

    End Sub

#End Region

End Class
