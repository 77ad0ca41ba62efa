Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Key filter: True for the period '.'.
        ''' </summary>
        Public Shared Function IsDotCharacter(ByVal keyAscii As Integer) As Boolean
            Return keyAscii = 46
        End Function

        ''' <summary>
        ''' A ZIP code with the dash always in place: "123456789" and "12345-6789" both give
        ''' "12345-6789"; a five-digit code stays as it is.
        ''' </summary>
        Public Shared Function FormatZipUniversal(ByVal zip As String) As String
            Dim text As String = ("" & zip).Replace("-", "")
            If text.Length > 5 Then
                Return text.Substring(0, 5) & "-" & text.Substring(5)
            End If
            Return text
        End Function

        ''' <summary>
        ''' Asks for the file to export to with a Save File dialog that starts at defaultFileName
        ''' and shows the given filter. Returns the chosen path, or "" when the dialog is cancelled.
        ''' </summary>
        Public Shared Function GetExportFilepath(ByVal defaultFileName As String, ByVal filter As String) As String
            Using saveFile As New System.Windows.Forms.SaveFileDialog
                With saveFile
                    .CheckPathExists = True
                    .Filter = filter
                    .ValidateNames = True
                    .Title = "Save File As"
                    .OverwritePrompt = True
                    .AddExtension = True
                    .FileName = defaultFileName
                    If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Return .FileName
                    End If
                End With
            End Using
            Return ""
        End Function

        ''' <summary>
        ''' Copies a grid into a data set of one table: the columns and rows that have every state
        ''' of includeStates and none of excludeStates, in display order, the new-row placeholder
        ''' left out. Each table column is named after the grid column's header text (its name when
        ''' the header is empty or already used) and holds the cells' values.
        ''' </summary>
        Public Shared Function DataSetFromDataGridView(ByVal dgv As System.Windows.Forms.DataGridView, _
                                                       ByVal includeStates As System.Windows.Forms.DataGridViewElementStates, _
                                                       Optional ByVal excludeStates As System.Windows.Forms.DataGridViewElementStates = System.Windows.Forms.DataGridViewElementStates.None) As DataSet
            Dim ds As New DataSet
            Dim table As New DataTable(dgv.Name)
            Dim columns As New List(Of System.Windows.Forms.DataGridViewColumn)

            For Each column As System.Windows.Forms.DataGridViewColumn In dgv.Columns
                If (column.State And includeStates) = includeStates AndAlso (column.State And excludeStates) = 0 Then columns.Add(column)
            Next
            columns.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
            For Each column As System.Windows.Forms.DataGridViewColumn In columns
                Dim columnName As String = column.HeaderText
                If String.IsNullOrEmpty(columnName) OrElse table.Columns.Contains(columnName) Then columnName = column.Name
                table.Columns.Add(columnName, GetType(Object))
            Next

            For Each row As System.Windows.Forms.DataGridViewRow In dgv.Rows
                If row.IsNewRow Then Continue For
                If (row.State And includeStates) <> includeStates OrElse (row.State And excludeStates) <> 0 Then Continue For
                Dim values(columns.Count - 1) As Object
                For i As Integer = 0 To columns.Count - 1
                    Dim value As Object = row.Cells(columns(i).Index).Value
                    values(i) = If(value Is Nothing, DBNull.Value, value)
                Next
                table.Rows.Add(values)
            Next

            ds.Tables.Add(table)
            Return ds
        End Function

    End Class

End Namespace
